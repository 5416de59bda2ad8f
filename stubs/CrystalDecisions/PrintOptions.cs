// Stand-in for the report engine's CrystalDecisions.CrystalReports.Engine.PrintOptions: the
// printer a report prints to. Margins are accepted; with no layout rendered they change nothing.
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class PrintOptions
    {
        public string PrinterName { get; set; }

        public void ApplyPageMargins(PageMargins margins)
        {
        }
    }
}
