''' <summary>
''' Confirms or dismisses the dialog; only accepting reports OK to the caller.
''' </summary>
Public Class dlgImpresionEtiquetas
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Under ShowDialog, closing without a result reports Cancel.
        Me.Close()
    End Sub
End Class
