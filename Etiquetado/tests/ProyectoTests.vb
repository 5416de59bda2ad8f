''' <summary>
''' Drives the project form through its buttons and checks the warnings, list contents and files
''' that result. GuardaYAbreUnProyecto runs one whole cycle on a single form: a save refused for
''' lack of a name, an order loaded, a save to a temp file, a cleared screen, a file without project
''' data refused, the saved project reopened and edits undone by Cancelar. CerrarPreguntaSiGuardar
''' checks each answer to the save prompt shown on closing. Every step runs inside EnUI. The answers
''' given to Responder are set before the click that raises the matching dialogs, in the order those
''' dialogs appear.
''' </summary>
Public Class ProyectoTests
    ''' <summary>
    ''' Order file in the Datos folder beside the test binaries; loading it fills the order list
    ''' with two articles. It is also offered as a project file to check that a file without project
    ''' data is refused.
    ''' </summary>
    Private Shared ReadOnly Pedido As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Datos", "pedido.xml")

    <Fact>
    Public Sub GuardaYAbreUnProyecto()
        Dim ruta As String = Path.Combine(Path.GetTempPath(), "proyecto_prueba.xml")
        ' Removes any file left by an earlier run, so File.Exists after the save shows that this
        ' save wrote it.
        If File.Exists(ruta) Then File.Delete(ruta)
        EnUI(Sub()
                 Dim f As Etiquetado.frmProyectoImpresion = Abrir("frmProyectoImpresion")
                 f.btnNuevo.PerformClick()
                 ' Saving with an empty name is refused with one warning, which this OK
                 ' acknowledges.
                 Responder(DialogResult.OK)
                 f.btnGuardar.PerformClick()
                 Assert.Equal(New String() {"Debe introducir un nombre para el proyecto"}, Avisos.ToArray())
                 f.txtNombre.Text = "Prueba"
                 f.txtReferencia.Text = "REF1"
                 ' The path answers the file dialog that btnBuscarPedido opens.
                 Responder(Pedido)
                 f.btnBuscarPedido.PerformClick()
                 ' Opening another project over the unsaved order asks first; No keeps it.
                 Responder(DialogResult.No)
                 f.btnBuscar.PerformClick()
                 Assert.Equal(New String() {"¿Quiere abrir otro proyecto y cerrar el actual? (Los cambios no guardados se perderan)"}, Avisos.ToArray())
                 Assert.Equal(2, f.lstArticulosPedido.Items.Count)
                 ' With the name now set, the save asks for a path; Pendientes at zero shows every
                 ' prepared answer was used.
                 Responder(ruta)
                 f.btnGuardar.PerformClick()
                 Assert.Equal(0, Pendientes)
                 Assert.True(File.Exists(ruta))
                 ' A new project empties the screen (asking first, as an order is loaded); a file
                 ' without a ProyectoImpresion row is refused; the saved one opens.
                 Responder(DialogResult.Yes)
                 f.btnNuevo.PerformClick()
                 Assert.Equal(0, f.lstArticulosPedido.Items.Count)
                 ' The order file goes to the open dialog and OK acknowledges the refusal, after
                 ' which lblRutaProyecto is still empty.
                 Responder(Pedido, DialogResult.OK)
                 f.btnBuscar.PerformClick()
                 Assert.Equal(New String() {"El proyecto cargado no contiene informacion. No se ha podido cargar"}, Avisos.ToArray())
                 Assert.Equal("", f.lblRutaProyecto.Text)
                 Responder(ruta)
                 f.btnBuscar.PerformClick()
                 ' The expedient code and id come from the order file and must survive the save
                 ' and reopen.
                 Assert.Equal(New String() {ruta, "Prueba", "REF1", "EXP-1", "77"}, New String() {f.lblRutaProyecto.Text, f.txtNombre.Text, f.txtReferencia.Text, f.lblExpediente.Text, f.lbIDExpediente.Text})
                 Assert.Equal(2, f.lstArticulosPedido.Items.Count)
                 ' Cancelar reloads the saved file.
                 f.txtNombre.Text = "Cambiado"
                 f.lstArticulosPedido.Items(0).Selected = True
                 ' The first Yes confirms removing the selected article; the second confirms the
                 ' cancel.
                 Responder(DialogResult.Yes)
                 f.btnEliminarElementoPedido.PerformClick()
                 Assert.Equal(1, f.lstArticulosPedido.Items.Count)
                 Responder(DialogResult.Yes)
                 f.btnCancelar.PerformClick()
                 Assert.Equal("Prueba", f.txtNombre.Text)
                 Assert.Equal(2, f.lstArticulosPedido.Items.Count)
                 ' Cancelar restores the shared dataset's rows as well as the list shown.
                 Assert.Equal(2, Etiquetado.Module1.Aplicacion.dsProyecto.ElementosArticulosPedido.Rows.Count)
                 Cerrar(f)
             End Sub)
    End Sub

    ''' <summary>Closing a project with an order asks to save: Cancel keeps the screen open, No
    ''' closes it, Yes saves (asking for the file) and closes; Yes with the file dialog cancelled
    ''' saves nothing and keeps the screen open.</summary>
    <Theory>
    <InlineData(DialogResult.Cancel, False, False)>
    <InlineData(DialogResult.No, True, False)>
    <InlineData(DialogResult.Yes, True, True)>
    <InlineData(DialogResult.Yes, False, False)>
    Public Sub CerrarPreguntaSiGuardar(ByVal Respuesta As DialogResult, ByVal Cierra As Boolean, ByVal Guarda As Boolean)
        Dim ruta As String = Path.Combine(Path.GetTempPath(), "proyecto_cerrar.xml")
        ' Removes any earlier file, so File.Exists after closing reflects only this run's answer.
        If File.Exists(ruta) Then File.Delete(ruta)
        EnUI(Sub()
                 Dim f As Etiquetado.frmProyectoImpresion = Abrir("frmProyectoImpresion")
                 f.btnNuevo.PerformClick()
                 f.txtNombre.Text = "Cerrar"
                 Responder(Pedido)
                 f.btnBuscarPedido.PerformClick()
                 ' The second answer is for the file dialog: the path when a save is expected,
                 ' Cancel otherwise.
                 Responder(Respuesta, If(Guarda, CObj(ruta), DialogResult.Cancel))
                 f.btnCerrar.PerformClick()
                 Assert.Equal("¿Quiere guardar el proyecto actual?", Avisos(0))
                 Assert.Equal(Cierra, f.IsDisposed)
                 Assert.Equal(Guarda, File.Exists(ruta))
                 ' A form still open is closed with No so the prompt neither saves nor blocks the
                 ' test.
                 If Not Cierra Then
                     Responder(DialogResult.No)
                     f.Close()
                 End If
             End Sub)
    End Sub
End Class
