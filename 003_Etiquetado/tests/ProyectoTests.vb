Imports System.IO

Public Class ProyectoTests
    <Fact>
    Public Sub GuardaYAbreUnProyecto()
        Dim ruta As String = Path.Combine(Path.GetTempPath(), "proyecto_prueba.xml")
        If File.Exists(ruta) Then File.Delete(ruta)
        EnUI(Sub()
                 Dim f As Etiquetado.frmProyectoImpresion = Abrir("frmProyectoImpresion")
                 f.btnNuevo.PerformClick()
                 Responder(DialogResult.OK)
                 f.btnGuardar.PerformClick()
                 Assert.Equal(New String() {"Debe introducir un nombre para el proyecto"}, Avisos.ToArray())
                 f.txtNombre.Text = "Prueba"
                 f.txtReferencia.Text = "REF1"
                 Responder(ruta)
                 f.btnGuardar.PerformClick()
                 Assert.Equal(0, Pendientes)
                 Assert.True(File.Exists(ruta))
                 f.Close()
             End Sub)
    End Sub
End Class
