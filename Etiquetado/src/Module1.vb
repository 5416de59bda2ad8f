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
        ' The screens opened by name read the app-wide datasets, which frmProyectoImpresion would create.
        Aplicacion.dsProyecto = New dsProyectoImpresion
        Aplicacion.dsTiposBultos = New dsTiposBultosPalet
        Application.Run(CType(Activator.CreateInstance(Type.GetType("Etiquetado." & If(args.Length > 0, args(0), "frmProyectoImpresion"), True)), Form))
    End Sub

End Module
