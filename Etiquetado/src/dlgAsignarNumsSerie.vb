''' <summary>
''' Dialog that, when the pallet option is selected, accepts a pallet number only if it is numeric
''' and matches at least one ArticulosCajasPalet row of the project, then closes with OK.
''' </summary>
Public Class dlgAsignarNumsSerie

    Private Sub txtNPalet_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNPalet.TextChanged
        FormatoTextBox(sender, Etiquetado.TextBoxFormat.Uppercase)
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If opNPalet.Checked Then
            If Not IsNumeric(txtNPalet.Text) Then
                MsgBox("Indique un nº de palet válido", MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim dvCajasPalet As DataView
            Dim dtCajasPalet As DataTable
            ' The row filter compares NPalet as quoted text, so "7" and "07" are different values.
            dvCajasPalet = New DataView(Aplicacion.dsProyecto.ArticulosCajasPalet, "NPalet='" & txtNPalet.Text & "'", "", DataViewRowState.CurrentRows)
            dtCajasPalet = dvCajasPalet.ToTable
            ' No matching rows means the dialog stays open so the number can be corrected.
            If dtCajasPalet.Rows.Count <= 0 Then
                MsgBox("El nº de palet indicado no existe en el proyecto", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If
        ' Without the pallet option, OK is returned with no validation.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' DialogResult is never set to OK here, so the caller does not treat this as acceptance.
        Me.Close()
    End Sub

    Private Sub opNPalet_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opNPalet.CheckedChanged
        ' The pallet box is shown only while its option is selected.
        If opNPalet.Checked Then
            txtNPalet.Visible = True
        Else
            txtNPalet.Visible = False
        End If
    End Sub


End Class
