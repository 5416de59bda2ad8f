Public Class PaletsTests
    Private Shared ReadOnly Pedido As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Datos", "pedido.xml")

    ''' <summary>Works dlgAñadirBultos: the order article at Indice, Bultos boxes a pallet, Unidades units a box.</summary>
    Friend Shared Function TipoBulto(ByVal Indice As Integer, ByVal Bultos As String, ByVal Unidades As String) As Action(Of Form)
        Return Sub(d)
                   Dim b As Etiquetado.dlgAñadirBultos = CType(d, Etiquetado.dlgAñadirBultos)
                   b.lstArticulos.Items(Indice).Selected = True
                   b.txtNBultosPalet.Text = Bultos
                   b.txtCantidadArticulos.Text = Unidades
                   b.btnAceptar.PerformClick()
               End Sub
    End Function

    ''' <summary>Works dlgAñadirElementoPedido: award Adjudicacion, lot 3, article 0056/C Raton, element E3, 4 units, Pendiente pending.</summary>
    Friend Shared Function ElementoPedido(ByVal Adjudicacion As String, ByVal Pendiente As String) As Action(Of Form)
        Return Sub(d)
                   Dim e As Etiquetado.dlgAñadirElementoPedido = CType(d, Etiquetado.dlgAñadirElementoPedido)
                   e.txtAdjudicacion.Text = Adjudicacion : e.txtLote.Text = "3" : e.txtNArticulo.Text = "0056" : e.txtTipoArticulo.Text = "C"
                   e.txtNomArticulo.Text = "Raton" : e.txtElemento.Text = "E3" : e.txtCantidad.Text = "4" : e.txtPendiente.Text = Pendiente
                   e.btnAceptar.PerformClick()
               End Sub
    End Function

    ''' <summary>A new project in the given view with the test order (Monitor x3, Teclado x1) loaded.</summary>
    Friend Shared Function ConPedido(ByVal VistaPalets As Boolean) As Etiquetado.frmProyectoImpresion
        Dim f As Etiquetado.frmProyectoImpresion = Abrir("frmProyectoImpresion")
        f.btnNuevo.PerformClick()
        f.opVistaPalets.Checked = VistaPalets
        Responder(Pedido)
        f.btnBuscarPedido.PerformClick()
        Return f
    End Function

    ''' <summary>Pallets of 2 boxes of 1 Monitor each: pallet 1 with boxes 1 and 2, pallet 2 with box 1.</summary>
    Friend Shared Function ConPalets() As Etiquetado.frmProyectoImpresion
        Dim f As Etiquetado.frmProyectoImpresion = ConPedido(True)
        Responder(TipoBulto(0, "2", "1"))
        f.btnAñadirPalets.PerformClick()
        Return f
    End Function

    ''' <summary>Runs Prueba on the UI thread and closes the form (not saving) even if it fails.</summary>
    Friend Shared Sub Con(ByVal Abre As Func(Of Etiquetado.frmProyectoImpresion), ByVal Prueba As Action(Of Etiquetado.frmProyectoImpresion))
        EnUI(Sub()
                 Dim f As Etiquetado.frmProyectoImpresion = Abre()
                 Try
                     Prueba(f)
                 Finally
                     Cerrar(f)
                 End Try
             End Sub)
    End Sub

    Friend Shared Function Pendiente(ByVal f As Etiquetado.frmProyectoImpresion, ByVal Fila As Integer) As String
        Return f.lstArticulosPedido.Items(Fila).SubItems(f.cPendiente.Index).Text
    End Function

    <DllImport("libX11")> Private Shared Function XOpenDisplay(ByVal Nombre As IntPtr) As IntPtr
    End Function
    <DllImport("libX11")> Private Shared Function XSetInputFocus(ByVal Display As IntPtr, ByVal Ventana As IntPtr, ByVal Revertir As Integer, ByVal Tiempo As IntPtr) As Integer
    End Function
    <DllImport("libX11")> Private Shared Function XCloseDisplay(ByVal Display As IntPtr) As Integer
    End Function

    ''' <summary>Focuses the grid, its form holding the X input focus as a window manager gives it
    ''' (xvfb-run has none): Mono's SendKeys sends to that window.</summary>
    Friend Shared Sub Enfocar(ByVal g As DataGridView)
        Dim d As IntPtr = XOpenDisplay(IntPtr.Zero)
        XSetInputFocus(d, g.FindForm().Handle, 2, IntPtr.Zero)
        XCloseDisplay(d)
        g.Focus()
    End Sub

    ''' <summary>Types Texto into a cell as a user does: a first key on the cell (in dgPalets the
    ''' program's KeyDown opens the editor; dgBultos opens it itself, here as F2 does), the rest as
    ''' pasted (Mono's SendKeys has no key for '|'), then Enter through PreProcessMessage, as the
    ''' program's message loop sends it (this test thread pumps with DoEvents only, which skips that).</summary>
    Friend Shared Sub Escribir(ByVal g As DataGridView, ByVal Fila As Integer, ByVal Columna As Integer, ByVal Texto As String)
        Enfocar(g)
        g.CurrentCell = g.Rows(Fila).Cells(Columna)
        If g.EditMode = DataGridViewEditMode.EditProgrammatically Then SendKeys.SendWait(Texto.Substring(0, 1)) Else g.BeginEdit(False)
        If g.EditMode = DataGridViewEditMode.EditProgrammatically Then Assert.Equal(Texto.Substring(0, 1), g.EditingControl.Text)
        g.EditingControl.Text = Texto
        g.EditingControl.PreProcessMessage(Message.Create(g.EditingControl.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero))
    End Sub

    ''' <summary>Makes the node's row the current (and selected) row, as a click on it does.</summary>
    Private Shared Sub Seleccionar(ByVal Nodo As DataGridViewRow)
        Nodo.DataGridView.CurrentCell = Nodo.Cells(0)
    End Sub

    Private Shared Function Colores(ByVal f As Etiquetado.frmProyectoImpresion, ByVal ParamArray Filas() As Integer) As String()
        Return Filas.Select(Function(i) f.dgPalets.Rows(i).DefaultCellStyle.BackColor.Name).ToArray()
    End Function

    <Fact>
    Public Sub AñadePaletsLosDespliegaYColoreaUnNumSerie()
        Con(AddressOf ConPalets, Sub(f)
                                     Assert.Equal(0, Pendientes)
                                     Assert.Equal("0", Pendiente(f, 0))
                                     Assert.Equal(New String() {"Palé 1", "Palé 2"}, f.dgPalets.Nodes.Select(Function(n) CStr(n.Cells(0).Value)).ToArray())
                                     Assert.Equal(2, f.dgPalets.Rows.GetRowCount(DataGridViewElementStates.Visible))
                                     Enfocar(f.dgPalets)
                                     f.dgPalets.CurrentCell = f.dgPalets.Rows(0).Cells(0)
                                     SendKeys.SendWait(" ")
                                     Assert.Equal(4, f.dgPalets.Rows.GetRowCount(DataGridViewElementStates.Visible))
                                     f.btnDesplegarPalets.PerformClick()
                                     Assert.Equal(8, f.dgPalets.Rows.GetRowCount(DataGridViewElementStates.Visible))
                                     Escribir(f.dgPalets, 3, f.cNSerieArticuloPalets.Index, "sn1")
                                     Assert.Equal("sn1", Etiquetado.Aplicacion.dsProyecto.ArticulosCajasPalet.Select("NSerie<>''").Single()("NSerie"))
                                     ' Pallet 1, box 1, its article and unit, box 2: only one of the pallet's two boxes is complete.
                                     Assert.Equal(New String() {"LightYellow", "LightGreen", "LightGreen", "LightGreen", "LightCoral"}, Colores(f, 0, 1, 2, 3, 4))
                                 End Sub)
    End Sub

    <Fact>
    Public Sub AñadeCajasAUnPaletYAlEliminarDevuelvePendientesYRenumera()
        Con(AddressOf ConPalets, Sub(f)
                                     Seleccionar(f.dgPalets.Nodes(1))
                                     Responder(TipoBulto(1, "1", "1"))
                                     f.mnuAñadirCajasPalet.PerformClick()
                                     Assert.Equal("0", Pendiente(f, 1))
                                     Assert.Equal(New String() {"1", "2"}, f.dgPalets.Nodes(1).Nodes.Select(Function(n) CStr(n.Cells(f.cNCajaPalets.Index).Value)).ToArray())
                                     ' Deleting box 1 of pallet 1 gives its unit back; box 2 becomes box 1.
                                     f.btnDesplegarPalets.PerformClick()
                                     Seleccionar(f.dgPalets.Nodes(0).Nodes(0))
                                     Responder(DialogResult.Yes)
                                     f.mnuEliminarBultos.PerformClick()
                                     Assert.Equal("1", Pendiente(f, 0))
                                     Assert.Equal("Bulto 1", f.dgPalets.Nodes(0).Nodes.Single().Cells(0).Value)
                                     ' Deleting pallet 1 gives the rest back and pallet 2 becomes pallet 1.
                                     Seleccionar(f.dgPalets.Nodes(0))
                                     Responder(DialogResult.Yes)
                                     f.btnEliminarPalets.PerformClick()
                                     Assert.Equal("2", Pendiente(f, 0))
                                     Assert.Equal("1", f.dgPalets.Nodes.Single().Cells(f.cNPaletPalets.Index).Value)
                                     Assert.Equal(New Integer() {1, 1}, Etiquetado.Aplicacion.dsProyecto.ArticulosCajasPalet.Select().Select(Function(r) CInt(r("NPalet"))).ToArray())
                                     ' Select all and delete: the whole order is pending again.
                                     f.mnuSeleccionarTodosPalets.PerformClick()
                                     Responder(DialogResult.Yes)
                                     f.btnEliminarPalets.PerformClick()
                                     Assert.Equal(New String() {"3", "1"}, {Pendiente(f, 0), Pendiente(f, 1)})
                                     Assert.Equal(0, f.dgPalets.Rows.Count)
                                 End Sub)
    End Sub

    ''' <summary>Pallets of one box of one unit from a manual order element: a pending 0.25 fills no box, so adding stops
    ''' with none; an apostrophe in the award reaches the dialog's list and the serials.</summary>
    <Theory>
    <InlineData("ADJ9", "0.25", 0)>
    <InlineData("O'ADJ9", "2", 2)>
    Public Sub AñadePaletsDeUnElementoManual(ByVal Adjudicacion As String, ByVal Pendiente As String, ByVal Palets As Integer)
        Con(Function() Abrir("frmProyectoImpresion"), Sub(f)
                                                          f.btnNuevo.PerformClick()
                                                          f.opModoManual.PerformClick()
                                                          f.opVistaPalets.Checked = True
                                                          Responder(ElementoPedido(Adjudicacion, Pendiente))
                                                          f.btnAñadirElementoPedido.PerformClick()
                                                          Responder(TipoBulto(0, "1", "1"))
                                                          f.btnAñadirPalets.PerformClick()
                                                          Assert.Equal(Palets, f.dgPalets.Nodes.Count)
                                                          If Palets = 0 Then Exit Sub
                                                          f.btnDesplegarPalets.PerformClick()
                                                          Escribir(f.dgPalets, 3, f.cNSerieArticuloPalets.Index, "sn1")
                                                          Assert.Equal(Adjudicacion, Etiquetado.Aplicacion.dsProyecto.ArticulosCajasPalet.Select("NSerie='sn1'").Single()("NAdjudicacion"))
                                                      End Sub)
    End Sub

    <Theory>
    <InlineData("sn1", "El nº de serie especificado ya ha sido introducido")>
    <InlineData("s|2", "El nº de serie no puede contener caracteres especiales como el caracter '|'")>
    Public Sub RechazaNumSerieRepetidoOConBarra(ByVal Serie As String, ByVal Aviso As String)
        Con(AddressOf ConPalets, Sub(f)
                                     f.btnDesplegarPalets.PerformClick()
                                     Escribir(f.dgPalets, 3, f.cNSerieArticuloPalets.Index, "sn1")
                                     Responder(DialogResult.OK)
                                     Escribir(f.dgPalets, 6, f.cNSerieArticuloPalets.Index, Serie)
                                     Assert.Equal(New String() {Aviso}, Avisos.ToArray())
                                     Assert.Equal("", f.dgPalets.Rows(6).Cells(f.cNSerieArticuloPalets.Index).Value)
                                     Assert.Equal(New String() {"LightCoral", "LightCoral"}, Colores(f, 4, 6))
                                 End Sub)
    End Sub
End Class
