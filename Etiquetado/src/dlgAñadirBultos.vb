''' <summary>
''' Defines one package type (bulto) by pairing an article with its order elements, and stores the
''' result as one row per element in dsTiposBultos.ArticulosBultos. On load, the article list is
''' filled with adjudicación/lote/artículo groups from dsProyecto.ElementosArticulosPedido. When
''' NTipoBulto is non-zero, the header fields, selected article and elements are then restored from
''' that type's stored rows. Picking an article reloads the element list from the order rows of that
''' group. Accept validates every field, replaces or numbers the type, writes its rows and closes
''' with OK; callers set NTipoBulto and BultosSinPalets before the form loads.
''' </summary>
Public Class dlgAñadirBultos

    ''' <summary>
    ''' Zero means a new type is being created; any other value edits the rows stored under that
    ''' number. After a successful accept it holds the number that was written, including a newly
    ''' assigned one.
    ''' </summary>
    Public NTipoBulto As Integer = 0
    ''' <summary>
    ''' When True the per-pallet count is hidden and the no-pallet panel is shown, and Accept checks
    ''' txtCrearBultos instead of txtNBultosPalet.
    ''' </summary>
    Public BultosSinPalets As Boolean = False
    Private Sub txtNBultosPalet_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNBultosPalet.TextChanged

        ModuloComun.FormatoTextBox(sender, 1)

    End Sub

    Private Sub dlgAñadirBultos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Read in Load, so the flag must be set before the form is shown.
        If BultosSinPalets Then
            lblBultosPalet.Visible = False
            txtNBultosPalet.Visible = False
            PanelBultosSinPalet.Visible = True
        Else
            PanelBultosSinPalet.Visible = False
        End If

        'Cargamos el ListView de Articulos
        Dim lstItem As ListViewItem
        Dim lstSubItem As ListViewItem.ListViewSubItemCollection
        Dim dr As DataRow
        Dim nAdjudicacion As String
        Dim NLote As String
        Dim NArticulo As String
        nAdjudicacion = ""
        NLote = ""
        NArticulo = ""
        ' A row is compared only with the previous row, so an article is listed once per run of
        ' consecutive rows sharing the three keys; keys ordered A, A, B, A give three entries.
        For Each dr In Aplicacion.dsProyecto.ElementosArticulosPedido.Rows
            If ExtraeCampo(dr("NAdjudicacion"), "", True) <> nAdjudicacion Or ExtraeCampo(dr("NLote"), "", True) <> NLote Or ExtraeCampo(dr("NArticulo"), "", True) <> NArticulo Then
                nAdjudicacion = ExtraeCampo(dr("NAdjudicacion"), "", True)
                NLote = ExtraeCampo(dr("NLote"), "", True)
                NArticulo = ExtraeCampo(dr("NArticulo"), "", True)
                ' Subitems are added in the order the cNAdjudicacion, cNLote, cNArticulo and
                ' cNomArticulo columns are read elsewhere, so the order must match those columns.
                lstSubItem = lstArticulos.Items.Add(ExtraeCampo(dr("NAdjudicacion"), "", True)).SubItems
                lstSubItem.Add(ExtraeCampo(dr("NLote"), "", True))
                lstSubItem.Add(ExtraeCampo(dr("NArticulo"), "", True))
                lstSubItem.Add(ExtraeCampo(dr("NomArticulo"), "", True))
            End If
        Next

        If NTipoBulto <> 0 Then
            ' The type number is quoted in the filter, for example NTipoBulto='3'.
            Dim dv As New DataView(Aplicacion.dsTiposBultos.ArticulosBultos, "NTipoBulto='" & NTipoBulto & "'", "", DataViewRowState.CurrentRows)
            Dim dt As DataTable = dv.ToTable
            If dt.Rows.Count > 0 Then
                ' Header values come from the first row only; Accept writes the same header values
                ' on every row of a type, so any row would do.
                txtNBultosPalet.Text = ExtraeCampo(dt.Rows(0)("BultosPalet"), 0, True)
                txtNBultoLote.Text = ExtraeCampo(dt.Rows(0)("NBultoLote"), 1, True)
                txtTotalBultosLote.Text = ExtraeCampo(dt.Rows(0)("TotalBultosLote"), 1, True)
                txtCantidadArticulos.Text = ExtraeCampo(dt.Rows(0)("Cantidad"), 0, True)
                ' Selecting the matching article raises SelectedIndexChanged, which loads the
                ' group's order elements; the list is cleared afterwards so that only the stored
                ' elements remain.
                For Each lstItem In lstArticulos.Items
                    If lstItem.SubItems.Item(cNAdjudicacion.Index).Text = ExtraeCampo(dt.Rows(0)("NAdjudicacion"), "", True) And lstItem.SubItems.Item(cNLote.Index).Text = ExtraeCampo(dt.Rows(0)("NLote"), "", True) And lstItem.SubItems.Item(cNArticulo.Index).Text = ExtraeCampo(dt.Rows(0)("NArticulo"), "", True) Then
                        lstItem.Selected = True
                        Exit For
                    End If
                Next
                lstElementos.Items.Clear()
                Dim dr2 As DataRow
                For Each dr2 In dt.Rows
                    ' Subitem order NElemento, Pendiente, NAdjudicacion, NLote, NArticulo must
                    ' match the element columns used by Accept and by the article selection check.
                    lstItem = lstElementos.Items.Add(CStr(ExtraeCampo(dr2("NElemento"), "", True)))
                    lstItem.SubItems.Add(CStr(ExtraeCampo(dr2("Pendiente"), 0, True)))
                    lstItem.SubItems.Add(ExtraeCampo(dr2("NAdjudicacion"), "", True))
                    lstItem.SubItems.Add(ExtraeCampo(dr2("NLote"), "", True))
                    lstItem.SubItems.Add(ExtraeCampo(dr2("NArticulo"), "", True))
                    ' Restores the stored NSerie flag as the check state, defaulting to checked
                    ' when the field is null.
                    lstItem.Checked = ExtraeCampo(dr2("NSerie"), True, True)
                Next
            End If
        End If


    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        If BultosSinPalets Then
            If opCrearBultos.Checked Then
                If IsNumeric(txtCrearBultos.Text) = False Then
                    MsgBox("Indique la cantidad de bultos a crear.", MsgBoxStyle.Information)
                    SetFocus2(txtCrearBultos)
                    Exit Sub
                End If
            End If
        Else
            If IsNumeric(txtNBultosPalet.Text) = False Then
                MsgBox("Indique la cantidad de bultos en palé.", MsgBoxStyle.Information)
                SetFocus2(txtNBultosPalet)
                Exit Sub
            End If
            ' The text is converted to a number for the comparison; the IsNumeric check above
            ' guarantees the conversion succeeds.
            If txtNBultosPalet.Text <= 0 Then
                MsgBox("la cantidad de bultos en palé debe ser mayor de 0.", MsgBoxStyle.Information)
                SetFocus2(txtNBultosPalet)
                Exit Sub
            End If
        End If

        If IsNumeric(txtNBultoLote.Text) = False Then
            MsgBox("Indique el nº de bulto en lote.", MsgBoxStyle.Information)
            SetFocus2(txtNBultoLote)
            Exit Sub
        End If
        If txtNBultoLote.Text <= 0 Then
            MsgBox("El nº de bulto en el lote debe ser mayor de 0.", MsgBoxStyle.Information)
            SetFocus2(txtNBultoLote)
            Exit Sub
        End If
        If IsNumeric(txtTotalBultosLote.Text) = False Then
            MsgBox("Indique el total de bultos por lote.", MsgBoxStyle.Information)
            SetFocus2(txtTotalBultosLote)
            Exit Sub
        End If
        ' The package index cannot exceed the lot total; index 3 with total 2 is rejected, while 2
        ' of 2 passes.
        If CDbl(txtTotalBultosLote.Text) < CDbl(txtNBultoLote.Text) Then
            MsgBox("El total de bultos por lote debe ser mayor o igual al nº de bulto en el lote indicado.", MsgBoxStyle.Information)
            SetFocus2(txtNBultoLote)
            Exit Sub
        End If


        If lstArticulos.SelectedItems.Count <= 0 Then
            MsgBox("Seleccione un artículo.", MsgBoxStyle.Information)
            SetFocus2(lstArticulos)
            Exit Sub
        End If
        If lstElementos.Items.Count <= 0 Then
            MsgBox("No hay ningún elemento a añadir en el bulto.", MsgBoxStyle.Information)
            SetFocus2(lstElementos)
            Exit Sub
        End If

        'Comprobamos que los elementos tengan pendiente de unidades
        Dim lstItemElem As ListViewItem
        ' The first element with no pending units stops the accept, and the user must remove it
        ' with btnQuitar before retrying.
        For Each lstItemElem In lstElementos.Items
            If lstItemElem.SubItems.Item(cPendienteElemento.Index).Text <= 0 Then
                MsgBox("El elemento indicado no tiene unidades pendientes de asignar." & vbNewLine & "No se pueden crear bultos con este elemento. Quítelo de la lista.", MsgBoxStyle.Information)
                SetFocus2(lstElementos)
                Exit Sub
            End If
        Next

        'Comprobamos la cantidad
        If IsNumeric(txtCantidadArticulos.Text) = False Then
            MsgBox("Indique una cantidad de artículos por bulto válida", MsgBoxStyle.Information)
            SetFocus2(txtCantidadArticulos)
            Exit Sub
        End If
        If txtCantidadArticulos.Text <= 0 Then
            MsgBox("la cantidad de artículos por bulto debe ser mayor de 0", MsgBoxStyle.Information)
            SetFocus2(txtCantidadArticulos)
            Exit Sub
        End If
        Dim lstItem As ListViewItem = lstArticulos.SelectedItems(0)
        ' At most five element units fit in one package: 2 elements × 3 units = 6 is rejected, 1
        ' element × 5 units passes.
        If lstElementos.Items.Count * txtCantidadArticulos.Text > 5 Then
            MsgBox("No se pueden crear los artículos indicados por bulto." & vbNewLine & "Como máximo se pueden introducir 5 elementos por bulto y se han especificado '" & txtCantidadArticulos.Text & " unidades' X '" & lstElementos.Items.Count & " Elementos' = '" & CInt(txtCantidadArticulos.Text) * lstElementos.Items.Count & " Elementos'.", MsgBoxStyle.Information)
            SetFocus2(txtCantidadArticulos)
            Exit Sub
        End If
        lstItem = Nothing

        ' Editing rewrites the type: all of its old rows are removed before the new ones are
        ' added, so elements dropped from the list disappear from the table.
        If NTipoBulto <> 0 Then
            Dim dv As New DataView(Aplicacion.dsTiposBultos.ArticulosBultos, "NTipoBulto='" & NTipoBulto & "'", "", DataViewRowState.CurrentRows)
            If dv.Count > 0 Then
                ' The view shrinks as its rows leave the table, so item 0 is removed repeatedly
                ' until the view is empty.
                While dv.Count > 0
                    Aplicacion.dsTiposBultos.ArticulosBultos.Rows.Remove(dv.Item(0).Row)
                End While
            End If
            ' AcceptChanges commits pending changes on every row of the table, not only on this
            ' type's rows.
            Aplicacion.dsTiposBultos.ArticulosBultos.AcceptChanges()
        Else
            ' A new type takes the highest existing number plus one: a maximum of 7 gives 8. With
            ' an empty table, Compute returns a null that ExtraeCampo turns into 0, giving 1.
            NTipoBulto = ExtraeCampo(Aplicacion.dsTiposBultos.ArticulosBultos.Compute("max(NTipoBulto)", ""), 0, True) + 1
        End If

        lstItem = lstArticulos.SelectedItems(0)
        Dim lstItemElem2 As ListViewItem
        For Each lstItemElem2 In lstElementos.Items
            ' One row per listed element, all sharing the header values and the selected article.
            ' The pallet count goes through TextoNumerico with "0" because in no-pallet mode that
            ' field is hidden and never validated.
            Aplicacion.dsTiposBultos.ArticulosBultos.AddArticulosBultosRow(NTipoBulto, TextoNumerico(txtNBultosPalet.Text, "0"), txtNBultoLote.Text, txtTotalBultosLote.Text, lstItem.SubItems.Item(cNAdjudicacion.Index).Text, lstItem.SubItems.Item(cNLote.Index).Text, lstItem.SubItems.Item(cNArticulo.Index).Text, lstItem.SubItems.Item(cNomArticulo.Index).Text, lstItemElem2.SubItems.Item(cNElementoElemento.Index).Text, lstItemElem2.Checked, CDbl(txtCantidadArticulos.Text), lstItemElem2.SubItems.Item(cPendienteElemento.Index).Text)
        Next
        lstItem = Nothing


        ' An OK result tells the caller the table was changed; Cancel closes without setting it.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub txtCantidadArticulos_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCantidadArticulos.TextChanged

        ModuloComun.FormatoTextBox(sender, 1)

    End Sub

    ''' <summary>
    ''' Removes every selected element. The loop always takes SelectedItems(0) because the
    ''' collection shrinks with each removal.
    ''' </summary>
    Private Sub btnQuitar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQuitar.Click

        If lstElementos.SelectedItems.Count > 0 Then
            While lstElementos.SelectedItems.Count > 0
                lstElementos.Items.Remove(lstElementos.SelectedItems(0))
            End While
        Else
            MsgBox("Seleccione un elemento para quitarlo de la lista", MsgBoxStyle.Information)
        End If

    End Sub

    Private Sub lstArticulos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstArticulos.SelectedIndexChanged

        ' Zero or several selected articles leave no single group, so the element list is cleared
        ' instead.
        If lstArticulos.SelectedItems.Count = 1 Then

            'Comprobamos si los elementos de la lista son de esta adjudicación, lote y artículo
            Dim b As Boolean = False
            ' Elements belonging to a different adjudicación, lote or artículo would mix groups in
            ' one package, so in that case the whole list is discarded.
            If lstElementos.Items.Count > 0 Then
                Dim item As ListViewItem
                For Each item In lstElementos.Items
                    If item.SubItems.Item(cNAdjudicacionElemento.Index).Text <> lstArticulos.SelectedItems(0).SubItems.Item(cNAdjudicacion.Index).Text Or item.SubItems.Item(cNLoteElemento.Index).Text <> lstArticulos.SelectedItems(0).SubItems.Item(cNLote.Index).Text Or item.SubItems.Item(cNArticuloElemento.Index).Text <> lstArticulos.SelectedItems(0).SubItems.Item(cNArticulo.Index).Text Then
                        b = True
                        Exit For
                    End If
                Next
            End If
            If b Then
                lstElementos.Items.Clear()
            End If

            Dim dt As DataTable
            ' Each key passes through SQLstr before being quoted in the filter, so all three
            ' values must match the selected article exactly.
            Dim dv As New DataView(Aplicacion.dsProyecto.ElementosArticulosPedido, "NAdjudicacion='" & SQLstr(lstArticulos.SelectedItems(0).SubItems.Item(cNAdjudicacion.Index).Text) & "' AND NLote='" & SQLstr(lstArticulos.SelectedItems(0).SubItems.Item(cNLote.Index).Text) & "' AND NArticulo='" & SQLstr(lstArticulos.SelectedItems(0).SubItems.Item(cNArticulo.Index).Text) & "'", "", DataViewRowState.CurrentRows)
            dt = dv.ToTable
            If dt.Rows.Count > 0 Then
                Dim lstItem As ListViewItem
                Dim dr As DataRow
                For Each dr In dt.Rows
                    lstItem = lstElementos.Items.Add(CStr(ExtraeCampo(dr("NElemento"), "", True)))
                    lstItem.SubItems.Add(CStr(ExtraeCampo(dr("Pendiente"), 0, True)))
                    lstItem.SubItems.Add(ExtraeCampo(dr("NAdjudicacion"), "", True))
                    lstItem.SubItems.Add(ExtraeCampo(dr("NLote"), "", True))
                    lstItem.SubItems.Add(ExtraeCampo(dr("NArticulo"), "", True))
                    ' Newly loaded elements start checked, which Accept stores as the NSerie
                    ' value.
                    lstItem.Checked = True
                Next
            End If
        Else
            lstElementos.Items.Clear()
        End If

    End Sub

    Private Sub txtCrearBultos_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCrearBultos.TextChanged
        ModuloComun.FormatoTextBox(sender, 1)
    End Sub

    ''' <summary>
    ''' Only shows or hides the count box; Accept requires a numeric count only while this option is
    ''' checked.
    ''' </summary>
    Private Sub opCrearBultos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opCrearBultos.CheckedChanged
        If opCrearBultos.Checked Then
            txtCrearBultos.Visible = True
        Else
            txtCrearBultos.Visible = False
        End If
    End Sub
End Class
