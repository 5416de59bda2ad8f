''' <summary>
''' The report class the report designer generates for rptEtiquetaPalet.rpt; the layout itself is not written.
''' </summary>
Public Class rptEtiquetaPalet
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
