' Drives the pallet tree grid of the print project form. It handles keys and double-clicks that
' open the serial-number cell for editing, adds bultos to a selected palet, deletes selected
' palets, and colours a palet from the state of its children. The tree runs Palet, Bulto,
' Articulo, Elemento, and the grid is the source of the ArticulosCajasPalet table. A deletion
' gives units back to Pendiente in ElementosArticulosPedido and removes the matching table rows.
' RenumerarPalets then rebuilds the whole table from the tree, and CargarTablaArticulosPedido
' reloads the articles afterwards.
Imports System.Math
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions
Partial Public Class frmProyectoImpresion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns typing on a serial-number cell into editing it, so the user does not need to press F2.
    ''' On any other cell, Space expands the current node instead.
    ''' </summary>
    Private Sub dgPalets_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgPalets.KeyDown
        Dim KeyCode As System.Windows.Forms.Keys
        Dim Shift As Boolean

        ' F2 is left to the grid, which opens the editor itself.
        If e.KeyCode <> Keys.F2 Then
            With dgPalets
                If .SelectedCells.Count > 0 Then


                    ' VB evaluates And before Or, so this is true for key codes from 41 to 125
                    ' inclusive, or for Space.
                    If e.KeyCode >= 41 And e.KeyCode <= 125 Or e.KeyCode = Keys.Space Then
                        ' Editing is allowed only on the serial column, on a row whose ID cell is
                        ' non-empty and whose ConNSerie flag is True. Because And does not
                        ' short-circuit, all three cells are read every time.
                        If .CurrentCell.ColumnIndex = cNSerieArticuloPalets.Index And .Item(cIDPalets.Name, .CurrentCell.RowIndex).Value <> "" And .Item(cConNSeriePalets.Name, .CurrentCell.RowIndex).Value = True Then
                            If Not .CurrentCell.IsInEditMode Then
                                ' F2 opens the editor first, and the key is then sent again below.
                                ' Without this, the pressed key would not reach the cell.
                                ' Under Mono SendKeys sends F2 as Q, and the grid itself passes the
                                ' pressed key on to the open editor.
                                .BeginEdit(True) : Exit Sub
                                If e.KeyCode = Keys.Delete Then
                                    SendKeys.SendWait("{Delete}")
                                Else
                                    KeyCode = e.KeyCode
                                    Shift = e.Shift

                                    Select Case e.KeyCode - Keys.NumPad0
                                        Case 0 : KeyCode = Keys.D0
                                        Case 1 : KeyCode = Keys.D1
                                        Case 2 : KeyCode = Keys.D2
                                        Case 3 : KeyCode = Keys.D3
                                        Case 4 : KeyCode = Keys.D4
                                        Case 5 : KeyCode = Keys.D5
                                        Case 6 : KeyCode = Keys.D6
                                        Case 7 : KeyCode = Keys.D7
                                        Case 8 : KeyCode = Keys.D8
                                        Case 9 : KeyCode = Keys.D9
                                    End Select


                                    If Shift Then
                                        SendKeys.SendWait(Chr(KeyCode).ToString.ToUpper)
                                    Else
                                        If e.Alt Then
                                            SendKeys.SendWait(Chr(e.Alt + KeyCode))
                                        Else
                                            SendKeys.SendWait(Chr(KeyCode).ToString.ToLower)
                                        End If
                                    End If
                                End If

                            End If
                        Else
                            ' A printable key pressed outside an editable serial cell expands the
                            ' current node.
                            If e.KeyCode = Keys.Space Then dgPalets.CurrentNode.Expand()
                        End If
                    End If
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Gives double-click the same rule as typing: it opens the serial cell for editing only on
    ''' rows with an ID that are flagged as taking a serial number.
    ''' </summary>
    Private Sub dgPalets_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgPalets.CellDoubleClick
        If e.ColumnIndex = cNSerieArticuloPalets.Index Then
            Try
                With dgPalets
                    If .SelectedCells.Count > 0 Then


                        If .Item(cIDPalets.Name, e.RowIndex).Value <> "" And .Item(cConNSeriePalets.Name, e.RowIndex).Value = True Then
                            .BeginEdit(True)
                        End If
                    End If
                End With

            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Routes the context menu through the button, so both paths share the confirmation and the
    ''' clean-up.
    ''' </summary>
    Private Sub mnuEliminarPalet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEliminarPalet.Click
        btnEliminarPalets.PerformClick()
    End Sub

    ''' <summary>
    ''' Walks down from any node to its Elemento leaves and adds one back to Pendiente for each
    ''' leaf. It is called before the palet's table rows and nodes are removed, while the tree still
    ''' holds the data. A node whose type is none of the four is ignored, and its children are not
    ''' visited.
    ''' </summary>
    Private Sub DevolverArticulosPendientes(ByRef Nodo As AdvancedDataGridView.TreeGridNode)
        If Nodo.Cells(cTipoElementoPalets.Index).Value = "Palet" Then
            For Each Subnodo As AdvancedDataGridView.TreeGridNode In Nodo.Nodes
                DevolverArticulosPendientes(Subnodo)
            Next
        Else
            If Nodo.Cells(cTipoElementoPalets.Index).Value = "Bulto" Then
                For Each Subnodo As AdvancedDataGridView.TreeGridNode In Nodo.Nodes
                    DevolverArticulosPendientes(Subnodo)
                Next
            Else
                If Nodo.Cells(cTipoElementoPalets.Index).Value = "Articulo" Then
                    For Each Subnodo As AdvancedDataGridView.TreeGridNode In Nodo.Nodes
                        DevolverArticulosPendientes(Subnodo)
                    Next
                Else
                    If Nodo.Cells(cTipoElementoPalets.Index).Value = "Elemento" Then
                        ' RowNoSerie is reset to "-1" on every call, so the check below skips the
                        ' increment only when the node's ID is "-1".
                        Dim RowNoSerie As String = "-1"
                        Dim RowArticuloPedido As DataRow = Nothing
                        For Each RowElementoEncajado As DataRow In Aplicacion.dsProyecto.ElementosArticulosPedido.Rows
                            ' A leaf matches on the four keys NAdjudicacion, NLote, NArticulo and
                            ' NElemento, all compared as strings. Only the first matching row is
                            ' updated.
                            If CStr(Nodo.Cells(cNAdjudicacionPalets.Index).Value) = CStr(ExtraeCampo(RowElementoEncajado("NAdjudicacion"), "", True)) And CStr(Nodo.Cells(cNLotePalets.Index).Value) = CStr(ExtraeCampo(RowElementoEncajado("NLote"), "", True)) And CStr(Nodo.Cells(cNArticuloPalets.Index).Value) = CStr(ExtraeCampo(RowElementoEncajado("NArticulo"), "", True)) And CStr(Nodo.Cells(cNElementoPalets.Index).Value) = CStr(ExtraeCampo(RowElementoEncajado("NElemento"), "", True)) Then
                                RowArticuloPedido = RowElementoEncajado
                                Exit For
                            End If
                        Next
                        ' A leaf with no matching row changes nothing.
                        If Not IsNothing(RowArticuloPedido) Then
                            If CStr(Nodo.Cells(cIDPalets.Index).Value) <> RowNoSerie Then
                                RowNoSerie = Nodo.Cells(cIDPalets.Index).Value
                                RowArticuloPedido("Pendiente") = ExtraeCampo(RowArticuloPedido("Pendiente"), 0, True) + 1
                            End If
                        End If
                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like the leaf case above, but takes a data row instead of a tree node. It adds one to
    ''' Pendiente of the first row that matches on the same four keys.
    ''' </summary>
    Private Sub DevolverArticulosPendientesBultos(ByRef RowEliminar As DataRow)
        For Each Rowpendiente As DataRow In Aplicacion.dsProyecto.ElementosArticulosPedido.Rows
            If CStr(ExtraeCampo(RowEliminar("NAdjudicacion"), "", True)) = CStr(ExtraeCampo(Rowpendiente("NAdjudicacion"), "", True)) And CStr(ExtraeCampo(RowEliminar("NLote"), "", True)) = CStr(ExtraeCampo(Rowpendiente("NLote"), "", True)) And CStr(ExtraeCampo(RowEliminar("NArticulo"), "", True)) = CStr(ExtraeCampo(Rowpendiente("NArticulo"), "", True)) And CStr(ExtraeCampo(RowEliminar("NElemento"), "", True)) = CStr(ExtraeCampo(Rowpendiente("NElemento"), "", True)) Then
                Rowpendiente("Pendiente") = ExtraeCampo(Rowpendiente("Pendiente"), 0, True) + 1
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Removes every ArticulosCajasPalet row for a Palet node, or for a single Bulto when given a
    ''' Bulto node. Any other node type leaves the filter empty, and nothing is removed.
    ''' </summary>
    Private Sub EliminarDatosTablaPalets(ByRef Nodo As AdvancedDataGridView.TreeGridNode)
        Dim ViewArticulosCaja As New DataView(Aplicacion.dsProyecto.ArticulosCajasPalet)
        Dim Filtro As String = ""
        If Nodo.Cells(cTipoElementoPalets.Name).Value = "Palet" Then
            Filtro = "NPalet='" & CStr(Nodo.Cells(cNPaletPalets.Name).Value) & "'"
        ElseIf Nodo.Cells(cTipoElementoPalets.Name).Value = "Bulto" Then
            Filtro = "NPalet='" & CStr(Nodo.Cells(cNPaletPalets.Name).Value) & "' AND NBulto='" & CStr(Nodo.Cells(cNCajaPalets.Name).Value) & "'"
        End If
        If Filtro <> "" Then
            ViewArticulosCaja.RowFilter = Filtro
            ' Removing a row drops it from the filtered view, so taking index 0 until the count
            ' reaches zero clears every match.
            While ViewArticulosCaja.Count > 0
                Aplicacion.dsProyecto.ArticulosCajasPalet.Rows.Remove(ViewArticulosCaja(0).Row)
            End While
            ' AcceptChanges commits the removals, so they are not kept as pending changes.
            Aplicacion.dsProyecto.ArticulosCajasPalet.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' Clears the table rows whose NBultoGeneral equals the bulto number in the given row of the
    ''' bultos grid.
    ''' </summary>
    Private Sub EliminarDatosTablaBultos(ByRef Fila As DataGridViewRow)
        Dim ViewArticulosCaja As New DataView(Aplicacion.dsProyecto.ArticulosCajasPalet, "NBultoGeneral='" & CStr(Fila.Cells(cNBultoBultos.Name).Value) & "'", "", DataViewRowState.CurrentRows)
        While ViewArticulosCaja.Count > 0
            Aplicacion.dsProyecto.ArticulosCajasPalet.Rows.Remove(ViewArticulosCaja(0).Row)
        End While
        Aplicacion.dsProyecto.ArticulosCajasPalet.AcceptChanges()
    End Sub

    Private Sub mnuAñadirCajasPalet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAñadirCajasPalet.Click
        For Each Fila As AdvancedDataGridView.TreeGridNode In dgPalets.Nodes
            ' Only the first selected top-level node is handled, because the loop exits after it
            ' whatever the dialog result.
            If Fila.Selected Then
                ' A fresh dsTiposBultos gives each dialog session an empty data set.
                Aplicacion.dsTiposBultos = New dsTiposBultosPalet
                Dim añadirBultos As New dlgAñadirBultos
                añadirBultos.Owner = Me
                añadirBultos.Text = "Añadir Bultos a Palé"
                If añadirBultos.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' These are the highest bulto number inside this palet and the highest
                    ' NBultoGeneral across all palets, with 0 passed as the fallback when there
                    ' are no rows. New bultos go after them.
                    Dim MaxNbulto As Integer = ExtraeCampo(Aplicacion.dsProyecto.ArticulosCajasPalet.Compute("max(NBulto)", "NPalet='" & ExtraeCampo(Fila.Cells(cNPaletPalets.Name).Value, 0, True) & "'"), 0, True)
                    Dim MaxNBultoGeneral As Integer = ExtraeCampo(Aplicacion.dsProyecto.ArticulosCajasPalet.Compute("max(NBultoGeneral)", ""), 0, True)
                    AñadirBultosPalet(ExtraeCampo(Fila.Cells(cNPaletPalets.Name).Value, 0, True), MaxNbulto, MaxNBultoGeneral, False, 10000000)
                    ' Copies Pendiente back from the dialog's ArticulosBultos to each element that
                    ' matches on the four keys. Elements the dialog does not list keep their
                    ' value.
                    For Each Elemento As DataRow In Aplicacion.dsProyecto.ElementosArticulosPedido
                        Dim VArticulo As New DataView(Aplicacion.dsTiposBultos.ArticulosBultos, "NAdjudicacion='" & SQLstr(ExtraeCampo(Elemento("NAdjudicacion"), "", True)) & "' AND NLote='" & SQLstr(ExtraeCampo(Elemento("NLote"), "", True)) & "' AND NArticulo='" & SQLstr(ExtraeCampo(Elemento("NArticulo"), "", True)) & "' AND NElemento='" & SQLstr(ExtraeCampo(Elemento("NElemento"), "", True)) & "'", "", DataViewRowState.CurrentRows)
                        Dim Tabla As DataTable = VArticulo.ToTable
                        If Tabla.Rows.Count > 0 Then
                            Elemento("Pendiente") = CInt(ExtraeCampo(Tabla.Rows(0).Item("Pendiente"), 0, True))
                        End If
                    Next
                    CargarTablaArticulosPedido()

                    CargarTablaPalets()
                End If
                ' The dialog is disposed whether it was confirmed or cancelled.
                añadirBultos.Dispose()
                Exit Sub
            End If
        Next

    End Sub

    Private Sub dgPalets_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgPalets.CellContentClick

    End Sub

    ''' <summary>
    ''' Rebuilds ArticulosCajasPalet from scratch out of the tree, renumbering as it goes. For
    ''' example, if the first palet has 2 bultos and the second has 3, the second palet's bultos get
    ''' Caja 1 to 3 and CajaGeneral 3 to 5.
    ''' </summary>
    Private Sub RenumerarPalets()
        Dim numero As Integer = 1
        Dim CajaGeneral As Integer = 1
        ' The table is cleared first, so after this call the tree is its only source.
        Aplicacion.dsProyecto.ArticulosCajasPalet.Rows.Clear()
        For Each NodoPalet As AdvancedDataGridView.TreeGridNode In dgPalets.Nodes
            ' Palets whose number is 0 or not numeric are skipped. They are not renumbered, and
            ' their elements are not written back to the table.
            If CInt(TextoNumerico(NodoPalet.Cells(cNPaletPalets.Index).Value, "0")) > 0 Then
                NodoPalet.Cells(cNodo.Index).Value = "Palet " & CStr(numero)
                NodoPalet.Cells(cNPaletPalets.Index).Value = CStr(numero)
                ' Caja restarts at 1 for each palet, while CajaGeneral keeps counting across all
                ' palets.
                Dim Caja As Integer = 1
                For Each NodoCajas As AdvancedDataGridView.TreeGridNode In NodoPalet.Nodes
                    NodoCajas.Cells(cNodo.Index).Value = "Bulto " & CStr(Caja)
                    NodoCajas.Cells(cNPaletPalets.Index).Value = CStr(numero)
                    NodoCajas.Cells(cNCajaPalets.Index).Value = CStr(Caja)
                    For Each Articulo As AdvancedDataGridView.TreeGridNode In NodoCajas.Nodes
                        Articulo.Cells(cNPaletPalets.Index).Value = CStr(numero)
                        Articulo.Cells(cNCajaPalets.Index).Value = CStr(Caja)
                        For Each Elemento As AdvancedDataGridView.TreeGridNode In Articulo.Nodes
                            Elemento.Cells(cNPaletPalets.Index).Value = CStr(numero)
                            Elemento.Cells(cNCajaPalets.Index).Value = CStr(Caja)
                            ' One row is added for each Elemento node, carrying the new palet and
                            ' bulto numbers and the running CajaGeneral.
                            Aplicacion.dsProyecto.ArticulosCajasPalet.AddArticulosCajasPaletRow(numero, Caja, Elemento.Cells(cNAdjudicacionPalets.Index).Value, Elemento.Cells(cNLotePalets.Index).Value, Elemento.Cells(cNArticuloPalets.Index).Value, Elemento.Cells(cNomArticuloPalets.Index).Value, Elemento.Cells(cNBultoLotePalets.Index).Value, Elemento.Cells(cTotalBultosLotePalets.Index).Value, Elemento.Cells(cIDPalets.Index).Value, Elemento.Cells(cNElementoPalets.Index).Value, Elemento.Cells(cNSerieArticuloPalets.Index).Value, Elemento.Cells(cConNSeriePalets.Index).Value, CajaGeneral, Elemento.Cells(CTipoArticuloPalets.Index).Value)
                        Next
                    Next
                    Caja += 1
                    CajaGeneral += 1
                Next
                numero += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Asks once for confirmation, then deletes every selected top-level palet.
    ''' </summary>
    Private Sub btnEliminarPalets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEliminarPalets.Click
        Dim NodoEliminar() As AdvancedDataGridView.TreeGridNode
        If MsgBox("¿Está seguro de eliminar todos los palés seleccionados?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Selected nodes are first collected into an array, because removing them inside this
            ' For Each would change the collection being enumerated.
            For Each Fila As AdvancedDataGridView.TreeGridNode In dgPalets.Nodes
                If Fila.Selected Then
                    ' Pending counts must be returned before the nodes are removed, since they are
                    ' read from the nodes' cells.
                    DevolverArticulosPendientes(Fila)
                    EliminarDatosTablaPalets(Fila)
                    If Not IsNothing(NodoEliminar) Then
                        ' Using the current length as the new upper bound grows the array by one
                        ' slot, which the next line fills.
                        ReDim Preserve NodoEliminar(NodoEliminar.GetLength(0))
                    Else
                        ReDim NodoEliminar(0)
                    End If
                    NodoEliminar(NodoEliminar.GetLength(0) - 1) = Fila
                End If
            Next

            If Not IsNothing(NodoEliminar) Then
                For Inicio = 0 To NodoEliminar.GetLength(0) - 1
                    dgPalets.Nodes.Remove(NodoEliminar(Inicio))
                Next
            End If

            ' Renumbering closes the gaps left by the deleted palets and rewrites the table from
            ' the remaining tree.
            RenumerarPalets()

            CargarTablaArticulosPedido()

        End If
    End Sub

    ''' <summary>
    ''' Sets a palet's colour from its children's colours. Each green child counts 1 and each yellow
    ''' child counts 0.5.
    ''' </summary>
    Private Sub ColorNumsSeriePalet(ByVal Palet As AdvancedDataGridView.TreeGridNode)
        Dim BuenosNumSerie As Double = 0
        For Each registro As AdvancedDataGridView.TreeGridNode In Palet.Nodes
            ' Colours are compared by Name, so only the named LightGreen and LightYellow values
            ' count.
            If registro.DefaultCellStyle.BackColor.Name = Color.LightGreen.Name Then
                BuenosNumSerie += 1
            ElseIf registro.DefaultCellStyle.BackColor.Name = Color.LightYellow.Name Then
                BuenosNumSerie += 0.5
            End If
        Next

        ' For example, 4 children with 3 green and 1 yellow give 3.5, which is below 4, so the
        ' palet turns yellow. A palet with no children gives 0 >= 0 and turns green.
        If BuenosNumSerie >= Palet.Nodes.Count Then
            Palet.DefaultCellStyle.BackColor = Color.LightGreen
        Else
            ' A palet with no green or yellow children is marked LightCoral.
            If BuenosNumSerie <= 0 Then
                Palet.DefaultCellStyle.BackColor = Color.LightCoral
            Else
                Palet.DefaultCellStyle.BackColor = Color.LightYellow
            End If
        End If


    End Sub
End Class
