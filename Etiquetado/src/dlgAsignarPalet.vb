' Dialog where the user picks whether to assign a pallet and, if so, whether to use an existing
' pallet number. The option buttons show or hide the assignment panel and the number box.
' Accepting checks an existing number against the ArticulosCajasPalet table of the shared project
' dataset before returning OK. Cancelling closes without OK.
Imports Etiquetado.ModuloComun

Public Class dlgAsignarPalet
    Private Sub opAsignarPalet_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opAsignarPalet.CheckedChanged
        If opAsignarPalet.Checked Then
            PanelAsignar.Visible = True
        Else
            PanelAsignar.Visible = False
        End If
    End Sub

    Private Sub opPaletExistente_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opPaletExistente.CheckedChanged
        If opPaletExistente.Checked Then
            txtNPalet.Visible = True
        Else
            txtNPalet.Visible = False
        End If
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' Checks run only when both options are checked; any other combination returns OK
        ' unchecked.
        If opAsignarPalet.Checked And opPaletExistente.Checked Then
            If Not IsNumeric(txtNPalet.Text) Then
                MsgBox("El nº de palé indicado no es un número válido", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Filters current rows whose NPalet matches the typed number; an empty result rejects
            ' it.
            Dim dv As New DataView(Aplicacion.dsProyecto.ArticulosCajasPalet, "NPalet='" & txtNPalet.Text & "'", "", DataViewRowState.CurrentRows)
            Dim dt As DataTable = dv.ToTable
            If dt.Rows.Count <= 0 Then
                MsgBox("El nº de palé indicado no se encuentra en la tabla", MsgBoxStyle.Information)
                Exit Sub
            End If
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' A modal dialog closed this way reports Cancel to its caller.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    Private Sub txtNPalet_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNPalet.TextChanged
        FormatoTextBox(sender, 1)
    End Sub
End Class
