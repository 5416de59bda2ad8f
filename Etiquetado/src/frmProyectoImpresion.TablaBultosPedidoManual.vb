' Fills and edits a grid of packages from the project dataset's ArticulosCajasPalet table, and
' keeps a manual order list in step with the ElementosArticulosPedido table. CargarTablaBultos
' rebuilds dgBultos with palletised rows first and the rest after, shading consecutive package
' groups in alternating colours. Finishing an edit in the serial-number column calls
' ComprobarNumSerieBultos, which rejects '|', checks for duplicates and writes the value back to
' the matching dataset row. The order buttons open dlgAñadirElementoPedido and apply each add,
' change or removal to the lstArticulosPedido ListView and to the dataset table, which are matched
' on award, lot, article and element text. The remaining handlers switch between the manual-order
' and serial-file panels, forward menu clicks, and copy company details to and from
' dlgModificarEmpresa.
Partial Public Class frmProyectoImpresion
    Inherits System.Windows.Forms.Form

#Region "Funciones Tabla Bultos"

    ''' <summary>
    ''' Rebuilds the grid from scratch on every call. The Rows.Add calls pass fifteen values by
    ''' position, so their order must follow the grid's column order.
    ''' </summary>
    Private Sub CargarTablaBultos()
        Dim cont As Integer = -1
        Dim indice As Integer

        dgBultos.Rows.Clear()

        ' NBultoAnt starts at -1, so the first row normally counts as a new package and flips the
        ' colour. For NBultoGeneral values 1,1,2,3 the rows come out Lavender, Lavender,
        ' LightSteelBlue, Lavender.
        Dim NBultoAnt As Integer = -1
        Dim colorfondo As Color = Color.LightSteelBlue

        ' With an empty table the grid is simply left cleared.
        If Aplicacion.dsProyecto.ArticulosCajasPalet.Rows.Count > 0 Then
            'Primero cargamos los que estan paletizados
            Dim vista As New DataView(Aplicacion.dsProyecto.ArticulosCajasPalet, "NPalet > 0", "NPalet,NBulto,NBultoGeneral,NAdjudicacion,NLote,NomArticulo,NArticulo,ID,NElemento", DataViewRowState.CurrentRows)
            ' The view is sorted by NPalet first, so packages are grouped per pallet. The colour
            ' only flips when NBultoGeneral differs from the row just before it.
            Dim tabla As DataTable = vista.ToTable()
            For Each r As DataRow In tabla.Rows
                If NBultoAnt <> ExtraeCampo(r.Item("NBultoGeneral"), 0, True) Then
                    NBultoAnt = ExtraeCampo(r.Item("NBultoGeneral"), 0, True)
                    ' Colours are compared by Name so that the two-colour toggle does not depend
                    ' on Color structure equality.
                    If colorfondo.Name = Color.LightSteelBlue.Name Then
                        colorfondo = Color.Lavender
                    Else
                        colorfondo = Color.LightSteelBlue
                    End If
                End If
                ' The pallet number is added as text because the same column gets "-" for
                ' unpalletised rows in the second pass. The tenth value joins award, lot, article
                ' and name into one description, for example "Adj. A1 Lote. 2 Art. 15 - Caja".
                indice = dgBultos.Rows.Add(ExtraeCampo(r.Item("NBultoGeneral"), 0, True), ExtraeCampo(r.Item("NBultoLote"), 0, True), ExtraeCampo(r.Item("TotalBultosLote"), 0, True), CStr(ExtraeCampo(r.Item("NPalet"), 0, True)), ExtraeCampo(r.Item("NBulto"), 0, True), ExtraeCampo(r.Item("NAdjudicacion"), "", True), ExtraeCampo(r.Item("NLote"), "", True), ExtraeCampo(r.Item("NArticulo"), "", True), ExtraeCampo(r.Item("NomArticulo"), "", True), "Adj. " & ExtraeCampo(r.Item("NAdjudicacion"), "", True) & " Lote. " & ExtraeCampo(r.Item("NLote"), "", True) & " Art. " & ExtraeCampo(r.Item("NArticulo"), "", True) & " - " & ExtraeCampo(r.Item("NomArticulo"), "", True), ExtraeCampo(r.Item("NElemento"), "", True), ExtraeCampo(r.Item("NSerie"), "", True), ExtraeCampo(r.Item("ID"), "", True), CBool(ExtraeCampo(r.Item("ConNSerie"), True, True)), ExtraeCampo(r.Item("TipoArticulo"), "", True))
                dgBultos.Rows(indice).DefaultCellStyle.BackColor = colorfondo
                ' On this pass the serial cell is never made read-only, so an empty serial always
                ' shows red and any filled one green.
                dgBultos.Rows(indice).Cells(cNSerieBultos.Name).Style.BackColor = IIf(CStr(ExtraeCampo(r.Item("NSerie"), "", True)) = "", Color.LightCoral, Color.LightGreen)
            Next

            'Ahora los que no
            vista = New DataView(Aplicacion.dsProyecto.ArticulosCajasPalet, "NPalet <= 0", "NPalet,NBultoGeneral,NAdjudicacion,NLote,NomArticulo,NArticulo,ID,NElemento", DataViewRowState.CurrentRows)
            ' The second pass covers rows with NPalet <= 0 and is sorted without NBulto. NBultoAnt
            ' and colorfondo carry over from the first pass, so the alternation continues across
            ' the boundary.
            tabla = vista.ToTable()
            For Each r As DataRow In tabla.Rows
                If NBultoAnt <> ExtraeCampo(r.Item("NBultoGeneral"), 0, True) Then
                    NBultoAnt = ExtraeCampo(r.Item("NBultoGeneral"), 0, True)
                    If colorfondo.Name = Color.LightSteelBlue.Name Then
                        colorfondo = Color.Lavender
                    Else
                        colorfondo = Color.LightSteelBlue
                    End If
                End If
                indice = dgBultos.Rows.Add(ExtraeCampo(r.Item("NBultoGeneral"), 0, True), ExtraeCampo(r.Item("NBultoLote"), 0, True), ExtraeCampo(r.Item("TotalBultosLote"), 0, True), "-", ExtraeCampo(r.Item("NBulto"), 0, True), ExtraeCampo(r.Item("NAdjudicacion"), "", True), ExtraeCampo(r.Item("NLote"), "", True), ExtraeCampo(r.Item("NArticulo"), "", True), ExtraeCampo(r.Item("NomArticulo"), "", True), "Adj. " & ExtraeCampo(r.Item("NAdjudicacion"), "", True) & " Lote. " & ExtraeCampo(r.Item("NLote"), "", True) & " Art. " & ExtraeCampo(r.Item("NArticulo"), "", True) & " - " & ExtraeCampo(r.Item("NomArticulo"), "", True), ExtraeCampo(r.Item("NElemento"), "", True), ExtraeCampo(r.Item("NSerie"), "", True), ExtraeCampo(r.Item("ID"), "", True), CBool(ExtraeCampo(r.Item("ConNSerie"), True, True)), ExtraeCampo(r.Item("TipoArticulo"), "", True))
                ' The serial cell is locked only on this pass, for rows whose ConNSerie is false.
                If Not CBool(ExtraeCampo(r.Item("ConNSerie"), True, True)) Then dgBultos.Rows(indice).Cells(cNSerieBultos.Name).ReadOnly = True
                dgBultos.Rows(indice).DefaultCellStyle.BackColor = colorfondo
                ' A locked empty cell shows green rather than red, because only editable empty
                ' cells count as missing a serial.
                dgBultos.Rows(indice).Cells(cNSerieBultos.Name).Style.BackColor = IIf(CStr(ExtraeCampo(r.Item("NSerie"), "", True)) = "" And dgBultos.Rows(indice).Cells(cNSerieBultos.Name).ReadOnly = False, Color.LightCoral, Color.LightGreen)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Negative indexes are excluded, and only the serial-number column triggers the check.
    ''' </summary>
    Private Sub dgBultos_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgBultos.CellEndEdit
        If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then
            If dgBultos.Columns(e.ColumnIndex).Name = cNSerieBultos.Name Then
                ComprobarNumSerieBultos(e.ColumnIndex, e.RowIndex)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The order of steps matters. The duplicate check runs first, and a rejected value is cleared
    ''' before the same cell value is written to this row's dataset entry. As a result, a duplicate
    ''' ends up stored as an empty serial.
    ''' </summary>
    Private Sub ComprobarNumSerieBultos(ByVal NColumna As Integer, ByVal NFila As Integer)
        ' The text keys are escaped for the row filters below. The lot stays the text stored, so
        ' "007", "" or "L1" still match themselves.
        Dim NBulto, IDArtBulto As Integer
        Dim Adjudicacion, NLote, NArticulo, NElemento As String
        ' The grid values are converted implicitly to Integer here and to String after SQLstr.
        ' They are concatenated into the filters below as quoted text.
        NBulto = dgBultos.Item(cNBultoBultos.Name, NFila).Value
        Adjudicacion = SQLstr(dgBultos.Item(cNAdjudicacionBultos.Name, NFila).Value)
        NLote = SQLstr(dgBultos.Item(cNLoteBultos.Name, NFila).Value)
        NArticulo = SQLstr(dgBultos.Item(cNArticuloBultos.Name, NFila).Value)
        NElemento = SQLstr(dgBultos.Item(cElementoBultos.Name, NFila).Value)
        IDArtBulto = dgBultos.Item(cIDBultos.Name, NFila).Value
        ' InStr returns 0 when '|' is absent, so a value containing it skips both the check and
        ' the write.
        If InStr(dgBultos.Item(NColumna, NFila).Value, "|") <= 0 Then
            ' Trimming before the duplicate check makes " S1 " and "S1" compare as the same
            ' serial.
            dgBultos.Item(NColumna, NFila).Value = Trim(dgBultos.Item(NColumna, NFila).Value)
            ' The filter finds any other row (a different package or a different ID) with the same
            ' award, lot, article and element and the same non-empty serial. For example, if
            ' package 5 already holds "S1" for these keys, entering "S1" on package 3 matches one
            ' row. The NSerie<>'' term stops blank serials from counting as duplicates of each
            ' other.
            Dim vistaComprobar As New DataView(Aplicacion.dsProyecto.ArticulosCajasPalet, "(NBultoGeneral<>'" & NBulto & "' OR  ID<>'" & IDArtBulto & "') AND NAdjudicacion='" & Adjudicacion & "' AND NLote='" & NLote & "' AND NArticulo='" & NArticulo & "' AND  NElemento='" & NElemento & "' AND  NSerie='" & SQLstr(dgBultos.Item(cNSerieBultos.Name, NFila).Value) & "' AND NSerie <>''", "", DataViewRowState.CurrentRows)
            If vistaComprobar.Count > 0 Then
                MsgBox("El nº de serie especificado ya ha sido introducido", MsgBoxStyle.Exclamation)
                ' Clearing the cell here, rather than returning, lets the code below store the
                ' empty value and turn the cell red.
                dgBultos.Item(NColumna, NFila).Value = ""
            End If

            ' Finds this grid row's own record by package, keys and ID. Only the first match is
            ' updated.
            Dim vista As New DataView(Aplicacion.dsProyecto.ArticulosCajasPalet, "NBultoGeneral='" & NBulto & "' AND NAdjudicacion='" & Adjudicacion & "' AND NLote='" & NLote & "' AND NArticulo='" & NArticulo & "' AND  NElemento='" & NElemento & "' AND  ID='" & IDArtBulto & "'", "", DataViewRowState.CurrentRows)
            If vista.Count > 0 Then
                vista.Item(0).Item("NSerie") = dgBultos.Item(cNSerieBultos.Name, NFila).Value
                If dgBultos.Item(NColumna, NFila).Value = "" Then dgBultos.Rows(NFila).Cells(cNSerieBultos.Name).Style.BackColor = Color.LightCoral Else dgBultos.Rows(NFila).Cells(cNSerieBultos.Name).Style.BackColor = Color.LightGreen
            End If
        Else
            MsgBox("El nº de serie no puede contener caracteres especiales como el caracter '|'", MsgBoxStyle.Exclamation)
            ' On this path the cell is cleared but the dataset row and the cell colour are left as
            ' they were.
            dgBultos.Item(NColumna, NFila).Value = ""
        End If
    End Sub

    Private Sub mnuEliminarBultosVista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEliminarBultosVista.Click
        ' Goes through the button so that deleting from the context menu runs the same handler.
        btnEliminarBultos.PerformClick()
    End Sub

    Private Sub mnuImprimirEtiquetasBultosVista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImprimirEtiquetasBultosVista.Click
        ' The arguments False and TiposDatosEtiquetas.ImagenEtiqueta are passed through unchanged
        ' to ImprimirEtiquetasVistaBultos.
        ImprimirEtiquetasVistaBultos(False, TiposDatosEtiquetas.ImagenEtiqueta)
    End Sub

    Private Sub mnuSeleccionarTodosBultos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSeleccionarTodosBultos.Click
        dgBultos.SelectAll()
    End Sub

    Private Sub opModoManual_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opModoManual.CheckedChanged
        ' Exactly one of the two group boxes is visible at any time: the order box in manual mode,
        ' the serial-file box otherwise.
        If opModoManual.Checked Then
            gbArchivoNumSerie.Visible = False
            gbPedido.Visible = True
        Else
            gbPedido.Visible = False
            gbArchivoNumSerie.Visible = True
        End If
    End Sub

    Private Sub btnAñadirElementoPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAñadirElementoPedido.Click
        Dim añadirElemento As New dlgAñadirElementoPedido
        Dim lista As ListViewItem
        añadirElemento.Owner = Me
        If añadirElemento.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The subitems are added in the ListView column order that the cAdjudicacion, cNLote
            ' and related column indexes used elsewhere rely on.
            lista = lstArticulosPedido.Items.Add(añadirElemento.txtAdjudicacion.Text)
            lista.SubItems.Add(añadirElemento.txtLote.Text)
            ' The article is stored as "number/type", for example "123/A". The modify handler
            ' splits it back on "/", and the delete and modify filters compare NArticulo against
            ' this combined text.
            lista.SubItems.Add(añadirElemento.txtNArticulo.Text & "/" & añadirElemento.txtTipoArticulo.Text)
            lista.SubItems.Add(añadirElemento.txtNomArticulo.Text)
            lista.SubItems.Add(añadirElemento.txtElemento.Text)
            lista.SubItems.Add(añadirElemento.txtCantidad.Text)
            lista.SubItems.Add(añadirElemento.txtPendiente.Text)
            ' Colour rule: pending 0 or less is green; pending at or above the quantity is coral;
            ' anything in between is yellow. With quantity 10, pending 0 gives green, 10 gives
            ' coral and 4 gives yellow.
            If CDbl(añadirElemento.txtPendiente.Text) <= 0 Then
                lista.BackColor = Color.LightGreen
            ElseIf CDbl(añadirElemento.txtPendiente.Text) >= CDbl(añadirElemento.txtCantidad.Text) Then
                lista.BackColor = Color.LightCoral
            Else
                lista.BackColor = Color.LightYellow
            End If
            lista = Nothing
            ' The dataset row takes the combined "number/type" article and the type again on its
            ' own. Quantity and pending are converted with CDbl.
            Aplicacion.dsProyecto.ElementosArticulosPedido.AddElementosArticulosPedidoRow(añadirElemento.txtAdjudicacion.Text, añadirElemento.txtLote.Text, añadirElemento.txtNArticulo.Text & "/" & añadirElemento.txtTipoArticulo.Text, añadirElemento.txtTipoArticulo.Text, añadirElemento.txtNomArticulo.Text, añadirElemento.txtElemento.Text, CDbl(añadirElemento.txtCantidad.Text), CDbl(añadirElemento.txtPendiente.Text))
        End If
    End Sub

    Private Sub btnEliminarElementoPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminarElementoPedido.Click
        If lstArticulosPedido.SelectedItems.Count > 0 Then
            If MsgBox("¿Está seguro de eliminar el elemento del pedido?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The loop always takes SelectedItems(0), because removing an item also drops it
                ' from the selection. It ends when nothing is left selected.
                Do While lstArticulosPedido.SelectedItems.Count > 0
                    ' The match uses the ListView texts, so the combined "number/type" article
                    ' text must equal the stored NArticulo.
                    Dim vista As New DataView(Aplicacion.dsProyecto.ElementosArticulosPedido, "NAdjudicacion='" & SQLstr(lstArticulosPedido.SelectedItems(0).SubItems(cAdjudicacion.Index).Text) & "' AND NLote='" & SQLstr(lstArticulosPedido.SelectedItems(0).SubItems(cNLote.Index).Text) & "' AND NArticulo='" & SQLstr(lstArticulosPedido.SelectedItems(0).SubItems(cNArticulo.Index).Text) & "' AND NElemento='" & SQLstr(lstArticulosPedido.SelectedItems(0).SubItems(cNElementoPedido.Index).Text) & "'", "", DataViewRowState.CurrentRows)
                    If vista.Count > 0 Then
                        ' Each removal also drops the row from the live view, so vista(0) steps
                        ' through every match, duplicates included.
                        Do While vista.Count > 0
                            Aplicacion.dsProyecto.ElementosArticulosPedido.Rows.Remove(vista(0).Row)
                        Loop
                    End If
                    lstArticulosPedido.Items.Remove(lstArticulosPedido.SelectedItems(0))
                Loop
            End If
        Else
            MsgBox("Seleccione uno o mas elemento para eliminarlos", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Runs only when exactly one item is selected; with zero or several selected, nothing happens.
    ''' </summary>
    Private Sub btnModificarElementoPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificarElementoPedido.Click
        If lstArticulosPedido.SelectedItems.Count = 1 Then
            Dim añadirElemento As New dlgAñadirElementoPedido
            añadirElemento.txtAdjudicacion.Text = lstArticulosPedido.SelectedItems(0).SubItems(cAdjudicacion.Index).Text
            añadirElemento.txtLote.Text = lstArticulosPedido.SelectedItems(0).SubItems(cNLote.Index).Text
            ' The article text is split on "/". For "12/A/B", trozos(0) is "12" and trozos(1) is
            ' "A", and the rest is not used.
            Dim trozos() As String = lstArticulosPedido.SelectedItems(0).SubItems(cNArticulo.Index).Text.Split("/")
            añadirElemento.txtNArticulo.Text = trozos(0)
            añadirElemento.txtTipoArticulo.Text = trozos(1)
            añadirElemento.txtNomArticulo.Text = lstArticulosPedido.SelectedItems(0).SubItems(cNomArticuloPedido.Index).Text
            añadirElemento.txtElemento.Text = lstArticulosPedido.SelectedItems(0).SubItems(cNElementoPedido.Index).Text
            añadirElemento.txtCantidad.Text = lstArticulosPedido.SelectedItems(0).SubItems(cCantidad.Index).Text
            añadirElemento.txtPendiente.Text = lstArticulosPedido.SelectedItems(0).SubItems(cPendiente.Index).Text
            ' The dialog is put in modify mode with Modificar = True before it is shown.
            añadirElemento.Modificar = True
            añadirElemento.Owner = Me
            If añadirElemento.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' This lookup must run before the ListView is updated below, because it finds the
                ' dataset row by the item's old key texts.
                Dim vista As New DataView(Aplicacion.dsProyecto.ElementosArticulosPedido, "NAdjudicacion='" & SQLstr(lstArticulosPedido.SelectedItems(0).SubItems(cAdjudicacion.Index).Text) & "' AND NLote='" & SQLstr(lstArticulosPedido.SelectedItems(0).SubItems(cNLote.Index).Text) & "' AND NArticulo='" & SQLstr(lstArticulosPedido.SelectedItems(0).SubItems(cNArticulo.Index).Text) & "' AND NElemento='" & SQLstr(lstArticulosPedido.SelectedItems(0).SubItems(cNElementoPedido.Index).Text) & "'", "", DataViewRowState.CurrentRows)
                If vista.Count > 0 Then
                    Dim fila As DataRow = vista.Item(0).Row
                    fila.Item("NAdjudicacion") = añadirElemento.txtAdjudicacion.Text
                    fila.Item("NLote") = añadirElemento.txtLote.Text
                    fila.Item("NArticulo") = añadirElemento.txtNArticulo.Text & "/" & añadirElemento.txtTipoArticulo.Text
                    fila.Item("TipoArticulo") = añadirElemento.txtTipoArticulo.Text
                    fila.Item("NomArticulo") = añadirElemento.txtNomArticulo.Text
                    fila.Item("NElemento") = añadirElemento.txtElemento.Text
                    ' Quantity and pending are assigned here as dialog text, whereas the add path
                    ' converts them with CDbl.
                    fila.Item("Cantidad") = añadirElemento.txtCantidad.Text
                    fila.Item("Pendiente") = añadirElemento.txtPendiente.Text
                End If
                ' The ListView item is updated even when no matching dataset row was found above.
                Dim lista As ListViewItem = lstArticulosPedido.SelectedItems(0)
                'ListView 
                lista.SubItems(cAdjudicacion.Index).Text = añadirElemento.txtAdjudicacion.Text
                lista.SubItems(cNLote.Index).Text = añadirElemento.txtLote.Text
                lista.SubItems(cNArticulo.Index).Text = añadirElemento.txtNArticulo.Text & "/" & añadirElemento.txtTipoArticulo.Text
                lista.SubItems(cNomArticuloPedido.Index).Text = añadirElemento.txtNomArticulo.Text
                lista.SubItems(cNElementoPedido.Index).Text = añadirElemento.txtElemento.Text
                lista.SubItems(cCantidad.Index).Text = añadirElemento.txtCantidad.Text
                lista.SubItems(cPendiente.Index).Text = añadirElemento.txtPendiente.Text
                ' Same colour rule as when adding: pending 0 or less is green, pending at or above
                ' quantity is coral, otherwise yellow.
                If CDbl(añadirElemento.txtPendiente.Text) <= 0 Then
                    lista.BackColor = Color.LightGreen
                ElseIf CDbl(añadirElemento.txtPendiente.Text) >= CDbl(añadirElemento.txtCantidad.Text) Then
                    lista.BackColor = Color.LightCoral
                Else
                    lista.BackColor = Color.LightYellow
                End If
                lista = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' The form's labels are the only store for these company fields here. They are copied into the
    ''' dialog and copied back only on OK, so Cancel leaves them unchanged.
    ''' </summary>
    Private Sub btnModEmpresa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModEmpresa.Click
        Dim modEmpresa As New dlgModificarEmpresa
        modEmpresa.Owner = Me
        modEmpresa.txtNEmpresa.Text = lblNEmpresa.Text
        modEmpresa.txtNomEmpresa.Text = lblNomEmpresa.Text
        modEmpresa.txtTipoProveedor.Text = lblTipoProveedor.Text
        modEmpresa.txtDestino.Text = lblDestino.Text
        modEmpresa.txtExpediente.Text = lblExpediente.Text
        modEmpresa.txtIDExpediente.Text = lbIDExpediente.Text
        If modEmpresa.ShowDialog = Windows.Forms.DialogResult.OK Then
            lblNEmpresa.Text = modEmpresa.txtNEmpresa.Text
            lblNomEmpresa.Text = modEmpresa.txtNomEmpresa.Text
            lblTipoProveedor.Text = modEmpresa.txtTipoProveedor.Text
            lblDestino.Text = modEmpresa.txtDestino.Text
            lblExpediente.Text = modEmpresa.txtExpediente.Text
            lbIDExpediente.Text = modEmpresa.txtIDExpediente.Text
        End If
    End Sub

#End Region

    Private Sub btnSeleccionarTodoBultos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeleccionarTodoBultos.Click
        ' Does the same as the context-menu Select All handler.
        dgBultos.SelectAll()
    End Sub

End Class
