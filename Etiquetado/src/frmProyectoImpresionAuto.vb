''' <summary>
''' Declares a public class that adds no fields, methods or behavior here.
''' </summary>
Public Class frmProyectoImpresionAuto

End Class
