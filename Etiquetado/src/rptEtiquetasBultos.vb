''' <summary>
''' The report class the report designer generates for rptEtiquetasBultos.rpt; the layout itself is not written.
''' </summary>
Public Class rptEtiquetasBultos
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
