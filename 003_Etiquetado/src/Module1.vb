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

End Module
