// Stand-in for the report engine's CrystalDecisions.Shared.PageMargins and ExportFormatType.
namespace CrystalDecisions.Shared
{
    public struct PageMargins
    {
        public int leftMargin;
        public int topMargin;
        public int rightMargin;
        public int bottomMargin;

        public PageMargins(int leftMargin, int topMargin, int rightMargin, int bottomMargin)
        {
            this.leftMargin = leftMargin;
            this.topMargin = topMargin;
            this.rightMargin = rightMargin;
            this.bottomMargin = bottomMargin;
        }
    }

    /// <summary>
    /// Unlike the library's enum, which lists many export formats, this stub holds only
    /// PortableDocFormat.
    /// </summary>
    public enum ExportFormatType
    {
        PortableDocFormat
    }
}
