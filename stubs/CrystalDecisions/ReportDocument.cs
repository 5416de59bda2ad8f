// Stand-in for the report engine's CrystalDecisions.CrystalReports.Engine.ReportDocument and
// ReportClass (the base of designer-generated reports). No layout is rendered: the data given
// to the report is written as XML with its schema, to the export file or, for printing, to a
// file in the folder named by ETIQUETADO_PRINT_DIR.
using System;
using System.Data;
using System.Drawing.Printing;
using System.IO;
using System.Threading;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ReportDocument
    {
        private static int printCount;
        private readonly PrintOptions printOptions = new PrintOptions();
        private DataSet dataSet;
        private DataTable dataTable;

        public PrintOptions PrintOptions
        {
            get { return printOptions; }
        }

        /// <summary>Discards the data given so far, as the engine does before it queries again.</summary>
        public void Refresh()
        {
            dataSet = null;
            dataTable = null;
        }

        public void SetDataSource(DataSet dataSet)
        {
            this.dataSet = dataSet;
            dataTable = null;
        }

        public void SetDataSource(DataTable dataTable)
        {
            this.dataTable = dataTable;
            dataSet = null;
        }

        /// <summary>Writes the report's data as XML with its schema to fileName (in place of the PDF).</summary>
        public void ExportToDisk(ExportFormatType formatType, string fileName)
        {
            WriteData(fileName);
        }

        /// <summary>
        /// Writes the report's data, one file a call, into ETIQUETADO_PRINT_DIR; the file name holds
        /// the printer's name (the default printer when none was set) and the report's.
        /// </summary>
        public void PrintToPrinter(int nCopies, bool collated, int startPageN, int endPageN)
        {
            string folder = Environment.GetEnvironmentVariable("ETIQUETADO_PRINT_DIR");
            if (string.IsNullOrEmpty(folder))
                throw new InvalidOperationException("ETIQUETADO_PRINT_DIR is not set.");
            Directory.CreateDirectory(folder);
            string printer = printOptions.PrinterName;
            if (string.IsNullOrEmpty(printer))
                printer = new PrinterSettings().PrinterName;
            foreach (char c in Path.GetInvalidFileNameChars())
                printer = printer.Replace(c, '_');
            string name = string.Format("{0}_{1}_{2:yyyyMMdd-HHmmss-fff}_{3}.xml",
                printer, GetType().Name, DateTime.Now, Interlocked.Increment(ref printCount));
            WriteData(Path.Combine(folder, name));
        }

        private void WriteData(string fileName)
        {
            if (dataSet != null)
                dataSet.WriteXml(fileName, XmlWriteMode.WriteSchema);
            else if (dataTable != null)
                dataTable.WriteXml(fileName, XmlWriteMode.WriteSchema);
            else
                throw new InvalidOperationException("The report has no data source.");
        }
    }

    public class ReportClass : ReportDocument
    {
    }
}
