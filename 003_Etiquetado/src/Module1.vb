Module Module1
    Structure VarApli
        Const TamañoDatamatrix As Integer = 1043
        Const TamañoPDF417 As Integer = 350

        Public dsProyecto As dsProyectoImpresion
        Public dsTiposBultos As dsTiposBultosPalet

    End Structure
    ''' <summary>
    ''' Single app-wide value; copying it shares the same datasets.
    ''' </summary>
    Public Aplicacion As VarApli

    Sub Main(ByVal args() As String)
        ' The dialogs opened by name read the project DataSet, which frmProyectoImpresion creates on load.
        Aplicacion.dsProyecto = New dsProyectoImpresion
        Application.Run(CType(Activator.CreateInstance(Type.GetType("Etiquetado." & If(args.Length > 0, args(0), "frmProyectoImpresion"), True)), Form))
    End Sub

End Module
