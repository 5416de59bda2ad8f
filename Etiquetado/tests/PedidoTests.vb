''' <summary>
''' Drives the print project screen through its order functions. It loads an order XML with its
''' supplier header, edits the supplier, and adds, modifies and deletes manual order elements. It
''' also checks the element dialog's validation and loads a serial-number CSV. Each test runs inside
''' EnUI, starts an empty project with Nuevo, queues with Responder the answers for the windows the
''' next click opens, then checks labels, list rows, colours, dataset rows and the texts collected
''' in Avisos. Input files come from the Datos folder beside the test binaries or are written to the
''' temp folder first.
''' </summary>
Public Class PedidoTests
    Private Shared Function Datos(ByVal Nombre As String) As String
        ' The order files sit in a Datos folder under the test binaries' base directory.
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Datos", Nombre)
    End Function

    Private Shared Function Nuevo() As Etiquetado.frmProyectoImpresion
        Dim f As Etiquetado.frmProyectoImpresion = Abrir("frmProyectoImpresion")
        ' The New button gives each test an empty project before it loads an order or adds
        ' elements.
        f.btnNuevo.PerformClick()
        Return f
    End Function

    ''' <summary>Loads the order; then the supplier dialog shows the labels and writes back what
    ''' it accepts.</summary>
    <Fact>
    Public Sub CargaUnPedidoYModificaLaEmpresa()
        EnUI(Sub()
                 Dim f As Etiquetado.frmProyectoImpresion = Nuevo()
                 ' A String answer is typed into the open-file dialog's name box and accepted.
                 Responder(Datos("pedido.xml"))
                 f.btnBuscarPedido.PerformClick()
                 Assert.Equal(0, Avisos.Count)
                 Assert.Equal(New String() {"EXP-1", "77", "P01", "Proveedor Uno", "A", "Almacen Central"},
                              New String() {f.lblExpediente.Text, f.lbIDExpediente.Text, f.lblNEmpresa.Text, f.lblNomEmpresa.Text, f.lblTipoProveedor.Text, f.lblDestino.Text})
                 Dim it As ListViewItem = f.lstArticulosPedido.Items(0)
                 ' The sub-items are award, lot, article number and type joined by "/", name,
                 ' element, quantity and pending.
                 Assert.Equal(New String() {"ADJ1", "1", "0012/A", "Monitor", "E1", "3", "3"}, (From s As ListViewItem.ListViewSubItem In it.SubItems Select s.Text).ToArray())
                 ' Pending equals the quantity (3 of 3), which shows as LightCoral. Compare
                 ' LightYellow for 2 of 4 pending and LightGreen for 0 later in this class.
                 Assert.Equal(Color.LightCoral, it.BackColor)
                 Assert.Equal(2, f.lstArticulosPedido.Items.Count)
                 Dim visto As String = ""
                 ' The Action records what the supplier dialog was given before changing two
                 ' fields. This lets one test check both the values passed in and those written
                 ' back.
                 Responder(New Action(Of Form)(Sub(d)
                                                   Dim e As Etiquetado.dlgModificarEmpresa = CType(d, Etiquetado.dlgModificarEmpresa)
                                                   visto = e.txtNomEmpresa.Text & e.txtDestino.Text
                                                   e.txtNomEmpresa.Text = "Otro"
                                                   e.txtIDExpediente.Text = "78"
                                                   e.btnAceptar.PerformClick()
                                               End Sub))
                 f.btnModEmpresa.PerformClick()
                 Assert.Equal("Proveedor UnoAlmacen Central", visto)
                 Assert.Equal("Otro", f.lblNomEmpresa.Text)
                 Assert.Equal("78", f.lbIDExpediente.Text)
                 Cerrar(f)
             End Sub)
    End Sub

    ''' <summary>idexp is optional; rows come sorted by award, lot and code; commas leave lot and
    ''' quantity; a pending count of 0 is green. A missing column is reported.</summary>
    <Theory>
    <InlineData("<lote>1</lote><codigo_art>5</codigo_art><cant_adjudica>1,200</cant_adjudica>", "", "1200")>
    <InlineData("<codigo_art>5</codigo_art><cant_adjudica>2</cant_adjudica>", "Error cargando archivo de pedido: ", "")>
    Public Sub LeeLasColumnasDelPedido(ByVal Fila As String, ByVal Aviso As String, ByVal Cantidad As String)
        Dim ruta As String = Path.Combine(Path.GetTempPath(), "pedido_columnas.xml")
        Dim comun As String = "<expediente>E9</expediente><codigo_empresa>C</codigo_empresa><nombre_empresa>N</nombre_empresa><tipo_provee>T</tipo_provee><descrip_destino>D</descrip_destino><adjudica>B</adjudica><tipo_art>X</tipo_art><nombre_art>Z</nombre_art><descriptor_aparato>E</descriptor_aparato>"
        ' The file holds two rows that differ only in award, B first and A second. A first row
        ' with award A on screen therefore proves the rows were sorted. Neither row has an idexp
        ' element.
        File.WriteAllText(ruta, "<P><A>" & comun & Fila & "</A><A>" & comun.Replace(">B<", ">A<") & Fila & "</A></P>")
        EnUI(Sub()
                 Dim f As Etiquetado.frmProyectoImpresion = Nuevo()
                 ' Pre-setting the label shows that a load without idexp clears it instead of
                 ' keeping the old value.
                 f.lbIDExpediente.Text = "viejo"
                 Responder(ruta)
                 f.btnBuscarPedido.PerformClick()
                 If Aviso <> "" Then
                     ' Only the fixed prefix is checked; the text after it is not compared.
                     Assert.StartsWith(Aviso, Avisos(0))
                 Else
                     Assert.Equal(0, Avisos.Count)
                     Assert.Equal("", f.lbIDExpediente.Text)
                     Assert.Equal("E9", f.lblExpediente.Text)
                     Assert.Equal("A", f.lstArticulosPedido.Items(0).Text)
                     ' codigo_art "5" is padded to four digits and joined with tipo_art "X",
                     ' giving "0005/X".
                     Assert.Equal("0005/X", f.lstArticulosPedido.Items(0).SubItems(f.cNArticulo.Index).Text)
                     ' Item 1 is the B row; its "1,200" loses the comma and reads "1200".
                     Assert.Equal(Cantidad, f.lstArticulosPedido.Items(1).SubItems(f.cCantidad.Index).Text)
                 End If
                 Cerrar(f)
             End Sub)
    End Sub

    ''' <summary>The element dialog refuses an empty or non-numeric quantity or pending count and
    ''' stays open. (Opened by itself: the harness cannot answer a message box over a dialog.)</summary>
    <Theory>
    <InlineData("", "2", "La cantidad indicada no es un número válido")>
    <InlineData("abc", "2", "La cantidad indicada no es un número válido")>
    <InlineData("4", "", "La cantidad pendiente indicada no es un número válido")>
    <InlineData("4", "2", "")>
    Public Sub ElementoPedidoRechazaCantidades(ByVal Cantidad As String, ByVal Pendiente As String, ByVal Aviso As String)
        ' The dialog is opened on its own, so a rejection's message box has no other dialog
        ' beneath it.
        EnUI(Sub()
                 Dim d As Etiquetado.dlgAñadirElementoPedido = Abrir("dlgAñadirElementoPedido")
                 d.txtCantidad.Text = Cantidad
                 d.txtPendiente.Text = Pendiente
                 Responder(DialogResult.OK)
                 d.btnAceptar.PerformClick()
                 Assert.Equal(If(Aviso = "", New String() {}, New String() {Aviso}), Avisos.ToArray())
                 ' None shows the dialog stayed open after the message; only the valid case ("4",
                 ' "2") returns OK.
                 Assert.Equal(If(Aviso = "", DialogResult.OK, DialogResult.None), d.DialogResult)
                 d.Close()
             End Sub)
    End Sub

    ''' <summary>What the element dialog accepts reaches the list, the project table and the
    ''' colour; modify and delete act on the selected element, an apostrophe in its text too.</summary>
    <Theory>
    <InlineData("ADJ2")>
    <InlineData("O'ADJ2")>
    Public Sub AñadeModificaYEliminaElementosDelPedido(ByVal Adjudicacion As String)
        EnUI(Sub()
                 Dim f As Etiquetado.frmProyectoImpresion = Nuevo()
                 f.opModoManual.PerformClick()
                 ' The helper enters lot 3, article "0056" type "C", 4 units and 2 pending for the
                 ' given award.
                 Responder(ElementoPedido(Adjudicacion, "2"))
                 f.btnAñadirElementoPedido.PerformClick()
                 Dim it As ListViewItem = f.lstArticulosPedido.Items(0)
                 Assert.Equal(New String() {Adjudicacion, "3", "0056/C", "Raton", "E3", "4", "2"}, (From s As ListViewItem.ListViewSubItem In it.SubItems Select s.Text).ToArray())
                 ' 2 of 4 pending gives LightYellow.
                 Assert.Equal(Color.LightYellow, it.BackColor)
                 ' Modify and delete act on the selected item, so it must be selected first.
                 it.Selected = True
                 Dim visto As String = ""
                 Responder(New Action(Of Form)(Sub(d)
                                                   Dim e As Etiquetado.dlgAñadirElementoPedido = CType(d, Etiquetado.dlgAñadirElementoPedido)
                                                   ' The modify dialog gets "0056/C" split back into
                                                   ' number and type, which "0056|C" confirms.
                                                   visto = e.txtNArticulo.Text & "|" & e.txtTipoArticulo.Text
                                                   e.txtPendiente.Text = "0"
                                                   e.btnAceptar.PerformClick()
                                               End Sub))
                 f.btnModificarElementoPedido.PerformClick()
                 Assert.Equal("0056|C", visto)
                 ' The same ListViewItem turns green, so modifying updates the existing item in
                 ' place and keeps its position.
                 Assert.Equal(Color.LightGreen, it.BackColor)
                 Dim fila As DataRow = Etiquetado.Module1.Aplicacion.dsProyecto.ElementosArticulosPedido.Rows(0)
                 Assert.Equal("0056/C", fila("NArticulo"))
                 Assert.Equal(0.0, CDbl(fila("Pendiente")))
                 ' Yes answers the delete confirmation.
                 Responder(DialogResult.Yes)
                 f.btnEliminarElementoPedido.PerformClick()
                 Assert.Equal(0, f.lstArticulosPedido.Items.Count)
                 Assert.Equal(0, Etiquetado.Module1.Aplicacion.dsProyecto.ElementosArticulosPedido.Rows.Count)
                 f.Close()
             End Sub)
    End Sub

    ''' <summary>Loads serial numbers: each header is checked; several '|' give one notice. ("#" ends a line here.)</summary>
    <Theory>
    <InlineData("Expediente;NProveedor", "Error cargando archivo de Números de serie: La cabecera de datos generales no existe o es incorrecta.", 0)>
    <InlineData("Expediente;NProveedor;NombreProveedor;TipoProveedor;Destino#E;P;N;T;D#NBultoGeneral;NPalet", "Error cargando archivo de Números de serie: La cabecera de datos de palés, bultos y artículos no existe o es incorrecta.", 0)>
    <InlineData("Expediente;NProveedor;NombreProveedor;TipoProveedor;Destino#E;P;N;T;D#NBultoGeneral;NPalet;NBultoPalet;NBultoLote;TotalBultosLote;NAdjudicacion;NLote;NArticulo;TipoArticulo;NombreArticulo;UnidadEnBulto;Elemento;NSerie#1;1;1;1;1;A;1;0001/A;A;M;1;E;|S|1#2;1;1;1;1;A;1;0001/A;A;M;2;E;S|2", "Se han encontrado caracteres especiales como el caracter '|' en alguno de los números de serie y han sido eliminados", 2)>
    Public Sub CompruebaElArchivoDeNumerosDeSerie(ByVal Lineas As String, ByVal Aviso As String, ByVal Filas As Integer)
        ' The name is built from the row count and message length, so each case writes its own
        ' file.
        Dim ruta As String = Path.Combine(Path.GetTempPath(), "numserie_" & Filas & Aviso.Length & ".csv")
        ' "#" becomes a line break. The file is written in the system default encoding, as the
        ' serial loader reads it.
        File.WriteAllText(ruta, Lineas.Replace("#", vbCrLf), System.Text.Encoding.Default)
        EnUI(Sub()
                 Dim f As Etiquetado.frmProyectoImpresion = Nuevo()
                 f.opModoAutomatico.PerformClick()
                 ' The path answers the file dialog; the two OKs close up to two message boxes
                 ' that follow.
                 Responder(ruta, DialogResult.OK, DialogResult.OK)
                 f.btnBuscarNumSerie.PerformClick()
                 Assert.Equal(Aviso, Avisos(0))
                 ' A load that keeps its rows adds a second notice after the '|' one. A header
                 ' error stops after its one message and leaves the second OK unused.
                 Assert.Equal(If(Filas > 0, 2, 1), Avisos.Count)
                 Assert.Equal(Filas, f.dgBultos.Rows.Count)
                 ' "|S|1" loses both bars to become "S1", and the supplier name "N" comes from the
                 ' file's general data line.
                 If Filas > 0 Then Assert.Equal("S1 N", f.dgBultos.Rows(0).Cells(f.cNSerieBultos.Name).Value & " " & f.lblNomEmpresa.Text)
                 Cerrar(f)
             End Sub)
    End Sub
End Class
