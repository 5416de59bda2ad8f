''' <summary>
''' Dialog for choosing one order article and a quantity. On load it fills lstArticulos from
''' Aplicacion.dsProyecto.ElementosArticulosPedido and, if the public NArticulo and NLote fields
''' were set before showing, preselects the matching row and copies Cantidad into txtCantidad.
''' Accepting runs checks in order and sets DialogResult to OK only when all pass.
''' </summary>
Public Class dlgAñadirArticulo
    Public NArticulo As String = ""
    Public NLote As String = ""
    Public NAdjudicacion As String = ""
    Public Cantidad As String = ""
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Each failed check shows a message, moves focus back to the offending control and leaves
        ' the dialog open.
        If (Me.lstArticulos.SelectedItems.Count <= 0) Then
            MsgBox("Seleccione un artículo", MsgBoxStyle.Information)
            SetFocus2(Me.lstArticulos)
            Exit Sub
        End If

        ' The pending amount is read from the column at cPendiente.Index, so a row showing 0 or a
        ' negative value is rejected.
        If (CDbl(Me.lstArticulos.SelectedItems(0).SubItems(Me.cPendiente.Index).Text) <= 0) Then
            MsgBox("El articulo indicado no tiene unidades pendientes de asignar. No se puede añadir.", MsgBoxStyle.Information)
            SetFocus2(Me.lstArticulos)
            Exit Sub
        End If

        If (Not IsNumeric(Me.txtCantidad.Text)) Then
            MsgBox("Indique una cantidad válida", MsgBoxStyle.Information)
            SetFocus2(Me.txtCantidad)
            Exit Sub
        End If

        ' Setting DialogResult on a modally shown form closes it.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub txtCantidad_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCantidad.TextChanged
        FormatoTextBox(sender, 5)
    End Sub
    Private Sub dlgAñadirArticulo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            SendEnter(Me)
            Exit Sub
        End If

        If (e.KeyCode = Keys.Escape) Then
            Me.btnCancelar.PerformClick()
            Exit Sub
        End If
    End Sub

    Private Sub dlgAñadirArticulo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dregd As DataRow
        Dim NAdjudicacionAnterior As String = ""
        Dim NLoteAnterior As String = ""
        Dim NArticuloAnterior As String = ""

        For Each dregd In Aplicacion.dsProyecto.ElementosArticulosPedido.Rows
            ' Only consecutive repeats are collapsed: for key rows A, A, B, A the list gets A, B,
            ' A. The first row of each run supplies NomArticulo and Pendiente.
            If (ExtraeCampo(dregd.Item("NAdjudicacion"), "", True) <> NAdjudicacionAnterior Or _
                ExtraeCampo(dregd.Item("NLote"), "", True) <> NLoteAnterior Or _
                ExtraeCampo(dregd.Item("NArticulo"), "", True) <> NArticuloAnterior) Then

                NAdjudicacionAnterior = ExtraeCampo(dregd.Item("NAdjudicacion"), "", True)
                NLoteAnterior = ExtraeCampo(dregd.Item("NLote"), "", True)
                NArticuloAnterior = ExtraeCampo(dregd.Item("NArticulo"), "", True)

                With Me.lstArticulos.Items.Add(ExtraeCampo(dregd.Item("NAdjudicacion"), "", True))
                    .SubItems.Add(ExtraeCampo(dregd.Item("NLote"), "", True))
                    .SubItems.Add(ExtraeCampo(dregd.Item("NArticulo"), "", True))
                    .SubItems.Add(ExtraeCampo(dregd.Item("NomArticulo"), "", True))
                    ' A missing Pendiente value is shown as 0, which the accept check then
                    ' refuses.
                    .SubItems.Add(CStr(ExtraeCampo(dregd.Item("Pendiente"), 0, True)))
                End With
            End If
        Next

        'Vamos a revisar si han indicado un lote y articulo.
        If (NArticulo <> "" And NLote <> "") Then
            Dim item As ListViewItem
            For Each item In Me.lstArticulos.Items
                ' Matching uses only lote and article, not adjudicación, and stops at the first
                ' hit.
                If (item.SubItems(Me.cNLote.Index).Text = NLote And item.SubItems(Me.cNArticulo.Index).Text = NArticulo) Then
                    item.Selected = True
                    Exit For
                End If
            Next
            ' The quantity is filled even when no row matched.
            Me.txtCantidad.Text = Cantidad
        End If
    End Sub
End Class
