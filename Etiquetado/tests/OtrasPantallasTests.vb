''' <summary>
''' Checks one screen, one shared routine and two dialogs. It confirms that the automatic print
''' project screen opens, and that ItemCheck counts checked nodes at every depth of a tree. It also
''' confirms that the Accept buttons of the add-article and serial-number dialogs turn away bad
''' input with a single message and stay open. Each dialog test puts a fresh dataset in
''' Aplicacion.dsProyecto before opening, because the dialog reads it while opening. It sets the
''' dataset back to Nothing afterwards, so no rows carry over into the next test.
''' </summary>
Public Class OtrasPantallasTests
    <Fact>
    Public Sub AbreProyectoImpresionAuto()
        EnUI(Sub()
                 Dim f As Form = Abrir("frmProyectoImpresionAuto")
                 Assert.True(f.Visible)
                 f.Close()
             End Sub)
    End Sub

    ''' <summary>ItemCheck counts the checked nodes of the whole tree, children included.</summary>
    <Fact>
    Public Sub ItemCheckCuentaLosNodosMarcadosDeTodoElArbol()
        Dim t As New TreeView
        ' A stays unchecked while its child A1 is checked, so counting only root nodes would give
        ' 1 (B) instead of the expected 2.
        t.Nodes.Add("A").Nodes.Add("A1").Checked = True
        t.Nodes.Add("B").Checked = True
        Assert.Equal(2, Etiquetado.ModuloComun.ItemCheck(t))
    End Sub

    ''' <summary>dlgAñadirArticulo lists the order (one entry per award, lot and article) and
    ''' refuses no selection, an article with nothing pending and a missing quantity.</summary>
    <Theory>
    <InlineData(-1, "", "Seleccione un artículo")>
    <InlineData(1, "2", "El articulo indicado no tiene unidades pendientes de asignar. No se puede añadir.")>
    <InlineData(0, "", "Indique una cantidad válida")>
    <InlineData(0, "2", "")>
    Public Sub AñadirArticuloValida(ByVal Articulo As Integer, ByVal Cantidad As String, ByVal Aviso As String)
        EnUI(Sub()
                 Etiquetado.Module1.Aplicacion.dsProyecto = New Etiquetado.dsProyectoImpresion
                 With Etiquetado.Module1.Aplicacion.dsProyecto.ElementosArticulosPedido
                     ' These two Monitor rows differ only in element (E1, E2), so they make one
                     ' list entry and the list shows 2 entries. Teclado's last value is 0, which
                     ' makes entry 1 the article with nothing pending.
                     .AddElementosArticulosPedidoRow("ADJ1", "1", "0012/A", "A", "Monitor", "E1", 3, 3)
                     .AddElementosArticulosPedidoRow("ADJ1", "1", "0012/A", "A", "Monitor", "E2", 3, 3)
                     .AddElementosArticulosPedidoRow("ADJ1", "2", "0034/B", "B", "Teclado", "E1", 1, 0)
                 End With
                 Dim d As Etiquetado.dlgAñadirArticulo = Abrir("dlgAñadirArticulo")
                 Assert.Equal(2, d.lstArticulos.Items.Count)
                 ' An index of -1 leaves the list with nothing selected, which is the first
                 ' rejection case.
                 If Articulo >= 0 Then d.lstArticulos.Items(Articulo).Selected = True
                 d.txtCantidad.Text = Cantidad
                 ' Responder also clears Avisos, so only messages from this click are compared.
                 ' The single OK closes the message box of a rejection and is left unused when the
                 ' input is accepted.
                 Responder(DialogResult.OK)
                 d.btnAceptar.PerformClick()
                 Assert.Equal(If(Aviso = "", New String() {}, New String() {Aviso}), Avisos.ToArray())
                 ' None means the dialog was kept open after the message; OK means it accepted and
                 ' would close.
                 Assert.Equal(If(Aviso = "", DialogResult.OK, DialogResult.None), d.DialogResult)
                 d.Close()
                 ' The dataset is shared through Aplicacion, so it is cleared for the tests that
                 ' follow.
                 Etiquetado.Module1.Aplicacion.dsProyecto = Nothing
             End Sub)
    End Sub

    ''' <summary>dlgAsignarNumsSerie: automatic needs nothing; from a pallet, the number must be
    ''' numeric and be a pallet of the project.</summary>
    <Theory>
    <InlineData(False, "x", "")>
    <InlineData(True, "x", "Indique un nº de palet válido")>
    <InlineData(True, "5", "El nº de palet indicado no existe en el proyecto")>
    <InlineData(True, "1", "")>
    Public Sub AsignarNumsSerieValida(ByVal DesdePalet As Boolean, ByVal Palet As String, ByVal Aviso As String)
        EnUI(Sub()
                 Etiquetado.Module1.Aplicacion.dsProyecto = New Etiquetado.dsProyectoImpresion
                 ' This single row makes pallet 1 exist in the project, so "1" passes and "5" is
                 ' reported as missing.
                 Etiquetado.Module1.Aplicacion.dsProyecto.ArticulosCajasPalet.AddArticulosCajasPaletRow(1, 1, "ADJ1", "1", "0012/A", "Monitor", 1, 1, 1, "E1", "", False, 1, "A")
                 Dim d As Etiquetado.dlgAsignarNumsSerie = Abrir("dlgAsignarNumsSerie")
                 ' Without this click the dialog stays in automatic mode, where the pallet text
                 ' "x" is ignored and accepted.
                 If DesdePalet Then d.opNPalet.PerformClick()
                 d.txtNPalet.Text = Palet
                 Responder(DialogResult.OK)
                 d.btnAceptar.PerformClick()
                 Assert.Equal(If(Aviso = "", New String() {}, New String() {Aviso}), Avisos.ToArray())
                 Assert.Equal(If(Aviso = "", DialogResult.OK, DialogResult.None), d.DialogResult)
                 d.Close()
                 Etiquetado.Module1.Aplicacion.dsProyecto = Nothing
             End Sub)
    End Sub
End Class
