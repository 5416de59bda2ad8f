Public Class dlgAñadirElementoPedido
    ''' <summary>
    ''' Set by the caller when the dialog edits an existing element instead of adding one.
    ''' </summary>
    Public Modificar As Boolean = False

    Private Sub dlgAñadirElementoPedido_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Modificar Then Me.Text = "Modificar elemento del pedido"
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' The caller converts both quantities with CDbl.
        If Not IsNumeric(txtCantidad.Text) Then
            MsgBox("La cantidad indicada no es un número válido", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Not IsNumeric(txtPendiente.Text) Then
            MsgBox("La cantidad pendiente indicada no es un número válido", MsgBoxStyle.Information)
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
End Class
