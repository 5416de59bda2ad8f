''' <summary>
''' The report class the report designer generates for rptEtiquetasPalets.rpt; the layout itself is not written.
''' </summary>
Public Class rptEtiquetasPalets
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
