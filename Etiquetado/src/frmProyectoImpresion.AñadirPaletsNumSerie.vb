' Distributes the articles still pending in Aplicacion.dsTiposBultos into numbered pallets and
' boxes, adding one Aplicacion.dsProyecto.ArticulosCajasPalet row per unit, and checks the serial
' numbers typed into the pallet tree grid. After the dialog closes with OK, AñadirPalets builds
' one pallet per pass through AñadirBultosPalet. That method fills the boxes of each box type and
' lowers Pendiente through RestarPendienteElementoArticulo. The final Pendiente values are then
' copied back to the order elements. Editing a serial cell runs ComprobarNumSeriePalets, which
' validates and stores the value, and then RevisarNumerosSerie, which recolours the affected
' branch of the tree from element up to pallet.
Imports AdvancedDataGridView


Partial Public Class frmProyectoImpresion
    Inherits System.Windows.Forms.Form

    Private Sub btnAñadirPalets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAñadirPalets.Click

        ' The shared box-type dataset is replaced with a new instance before the dialog opens, so
        ' AñadirPalets, which reads Aplicacion.dsTiposBultos, works on this instance and not on
        ' rows from an earlier run.
        Aplicacion.dsTiposBultos = New dsTiposBultosPalet()
        Dim f As New dlgAñadirBultos
        f.Owner = Me

        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            AñadirPalets(f)

        End If
    End Sub

    Private Sub AñadirPalets(ByRef dialogo As dlgAñadirBultos)
        Dim UltimoNpalet As Integer, vlContadorPalet As Integer, dt As DataTable, dv As DataView

        ' Pallet numbering continues after the highest existing NPalet, so existing pallets 1 to 3
        ' make this run start at 4. Compute gives DBNull on an empty table, and for that case
        ' ExtraeCampo is given 0.
        UltimoNpalet = ExtraeCampo(Aplicacion.dsProyecto.ArticulosCajasPalet.Compute("max(NPalet)", ""), 0, True) + 1
        vlContadorPalet = 0

        dv = New DataView(Aplicacion.dsTiposBultos.ArticulosBultos, "", "NTipoBulto", DataViewRowState.CurrentRows)
        dt = dv.ToTable

        'Creamos los bultos de cada palet mientras queden artículos pendientes
        Do While ArticulosBultosPendientes()

            ' The loop ends when a pallet limit is reached, when any box-type row reaches
            ' Pendiente 0 or less, or when a pass adds nothing. With opCrearBultos checked and
            ' txtCrearBultos set to 3, pallets are built on passes 1 to 3, and pass 4 exits here.
            ' CInt fails on text that is not numeric.
            If dialogo.opCrearBultos.Checked = True AndAlso vlContadorPalet >= CInt(dialogo.txtCrearBultos.Text) Then
                Exit Do
            End If

            vlContadorPalet += 1

            'Obtener el último número de bulto asignado
            Dim UltimoBulto As Integer = ExtraeCampo(Aplicacion.dsProyecto.ArticulosCajasPalet.Compute("max(NBultoGeneral)", ""), 0, True)


            ' Box numbers inside the pallet restart at 1 because the second argument is 0.
            ' UltimoBulto carries on the numbering of boxes across all pallets.
            AñadirBultosPalet(UltimoNpalet, 0, UltimoBulto)
            ' A pass that adds no box lowers no Pendiente (a pending 0.25 makes a box of 0 units),
            ' so every later pass would add none either.
            If ExtraeCampo(Aplicacion.dsProyecto.ArticulosCajasPalet.Compute("max(NBultoGeneral)", ""), 0, True) = UltimoBulto Then Exit Do
            ' The pallet number only advances after a pass that added at least one box, so pallet
            ' numbers have no gaps.
            UltimoNpalet += 1
        Loop


        For Each drArticulosPedido As DataRow In Aplicacion.dsProyecto.ElementosArticulosPedido

            ' Each order element takes Pendiente from the first box-type row with the same
            ' adjudication, lot, article and element. The key values go through SQLstr before they
            ' are placed in the filter.
            Dim dv2 As New DataView(Aplicacion.dsTiposBultos.ArticulosBultos, "NAdjudicacion='" & SQLstr(ExtraeCampo(drArticulosPedido.Item("NAdjudicacion"), "", True)) _
            & "' AND NLote='" & SQLstr(ExtraeCampo(drArticulosPedido.Item("NLote"), "", True)) & "' AND NArticulo='" _
            & SQLstr(ExtraeCampo(drArticulosPedido.Item("NArticulo"), "", True)) & "' AND NElemento='" & SQLstr(ExtraeCampo(drArticulosPedido.Item("NElemento"), "", True)) & "'", "", DataViewRowState.CurrentRows)

            Dim dt2 As DataTable = dv2.ToTable

            ' An element with no matching box-type row keeps its Pendiente. CInt rounds a
            ' fractional value to a whole number.
            If dt2.Rows.Count > 0 Then
                drArticulosPedido.Item("Pendiente") = CInt(ExtraeCampo(dt2.Rows(0).Item("Pendiente"), 0, True))
            End If
        Next

        ' Both grids are reloaded so they show the new pending quantities and pallet rows.
        CargarTablaArticulosPedido()
        CargarTablaPalets()
    End Sub

    ''' <summary>
    ''' Fills one pallet: for each box type it creates BultosPalet boxes, or TotalBultosSinPalet
    ''' boxes when SinPalet is set. Each box takes the per-box Cantidad of every article of that
    ''' type. Box numbers inside the pallet run on across types, starting after UltimoBultoPalet.
    ''' </summary>
    Private Sub AñadirBultosPalet(ByVal NPalet As Integer, Optional ByVal UltimoBultoPalet As Integer = 0, Optional ByVal UltimoBulto As Integer = 0, _
                                  Optional ByVal SinPalet As Boolean = False, Optional ByVal TotalBultosSinPalet As Integer = 10000000)
        Dim NumBultosPalet As Integer, vlTipoBultoActual As Integer = 0, dr As DataRow, dt As DataTable, dv As DataView
        Dim ID As Integer = 1

        dv = New DataView(Aplicacion.dsTiposBultos.ArticulosBultos, "", "NTipoBulto", DataViewRowState.CurrentRows)
        dt = dv.ToTable
        For Each dr In dt.Rows

            ' Rows are sorted by NTipoBulto, so a change of value starts each type exactly once.
            ' Because the tracker starts at 0, rows whose type reads as 0 never start a group.
            If vlTipoBultoActual <> ExtraeCampo(dr.Item("NTipoBulto"), 0, True) Then

                vlTipoBultoActual = ExtraeCampo(dr.Item("NTipoBulto"), 0, True)

                ' The number of boxes comes from the first row of the type. IIf evaluates both
                ' branches, which is harmless here because both are plain reads.
                NumBultosPalet = CInt(IIf(SinPalet, TotalBultosSinPalet, CInt(ExtraeCampo(dr.Item("BultosPalet"), 0, True))))

                ' Example: a type with BultosPalet 4 after UltimoBultoPalet 0 makes boxes 1 to 4.
                ' A following type with 3 makes boxes 5 to 7.
                For ID = UltimoBultoPalet + 1 To NumBultosPalet + UltimoBultoPalet

                    UltimoBulto += 1

                    Dim dt2 As DataTable
                    ' The filtered copy is rebuilt for every box because
                    ' RestarPendienteElementoArticulo changes the live table. A copy taken once
                    ' would show Pendiente values that are out of date.
                    Dim dv2 As New DataView(Aplicacion.dsTiposBultos.ArticulosBultos, "NTipoBulto='" & vlTipoBultoActual & "'", "NAdjudicacion,NLote,NomArticulo,NElemento", DataViewRowState.CurrentRows)
                    dt2 = dv2.ToTable
                    If dt2.Rows.Count > 0 Then
                        Dim NAdjudicacion As String, NLote As String, NArticulo As String
                        NAdjudicacion = ""
                        NLote = ""
                        NArticulo = ""

                        For Each dr2 As DataRow In dt2.Rows

                            Dim Cantidad As Integer = ExtraeCampo(dr2.Item("Cantidad"), "", True)

                            ' The quantity is capped by what is still pending. With Cantidad 5 and
                            ' Pendiente 12, boxes get 5, 5 and 2 units, and the fourth box gets 0.
                            If CInt(ExtraeCampo(dr2.Item("Pendiente"), 0, True)) < Cantidad Then
                                Cantidad = ExtraeCampo(dr2.Item("Pendiente"), 0, True)
                            End If

                            ' The article type is the text between the first and second '/' of
                            ' NArticulo, so "A/B/C" gives "B". An NArticulo without '/' makes the
                            ' index fail.
                            Dim TipoArticulo As String = CStr(ExtraeCampo(dr2.Item("NArticulo"), "", True)).Split("/"c)(1)

                            ' Exit Sub ends the whole method, not just this article. The remaining
                            ' articles, boxes and types of this pallet are left unfilled, and
                            ' UltimoBultoPalet is not updated.
                            If Cantidad <= 0 Then Exit Sub
                            For vlContadorElemento As Integer = 1 To Cantidad
                                ' One row is added per unit, and vlContadorElemento numbers the
                                ' units 1 to Cantidad inside the box.
                                Aplicacion.dsProyecto.ArticulosCajasPalet.AddArticulosCajasPaletRow(NPalet, ID, ExtraeCampo(dr2.Item("NAdjudicacion"), "", True), CInt(ExtraeCampo(dr2.Item("NLote"), 0, True)), _
                                                                                                ExtraeCampo(dr2.Item("NArticulo"), "", True), ExtraeCampo(dr2.Item("NomArticulo"), "", True), _
                                                                                                ExtraeCampo(dr2.Item("NBultoLote"), 0, True), ExtraeCampo(dr2.Item("TotalBultosLote"), 0, True), vlContadorElemento, ExtraeCampo(dr2.Item("NElemento"), "", True), _
                                                                                                "", ExtraeCampo(dr2.Item("NSerie"), False, True), UltimoBulto, _
                                                                                                TipoArticulo)
                            Next

                            ' The units just placed are subtracted from every box-type row with
                            ' the same four keys, so the next box and ArticulosBultosPendientes
                            ' see the reduced amount.
                            RestarPendienteElementoArticulo(Cantidad, ExtraeCampo(dr2.Item("NAdjudicacion"), "", True), ExtraeCampo(dr2.Item("NLote"), 0, True), _
                                                                      ExtraeCampo(dr2.Item("NArticulo"), 0, True), ExtraeCampo(dr2.Item("NElemento"), 0, True))
                        Next
                    End If
                Next
                ' When the For loop ends, ID is one past the last box number used, so ID - 1 is
                ' that last box. If no box was made, ID - 1 equals the previous UltimoBultoPalet.
                UltimoBultoPalet = ID - 1
            End If

        Next

    End Sub

    ''' <summary>
    ''' Returns False as soon as any row has Pendiente 0 or less, and True otherwise, including for
    ''' an empty table. The NBulto argument is not read.
    ''' </summary>
    Private Function ArticulosBultosPendientes(Optional ByVal NBulto As Integer = 0) As Boolean
        Dim dv As New DataView(Aplicacion.dsTiposBultos.ArticulosBultos, "Pendiente<=0", "", DataViewRowState.CurrentRows)
        Dim dt As DataTable = dv.ToTable
        If dt.Rows.Count > 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Subtracts Cantidad from every row whose four keys match, whatever its box type. Returns the
    ''' new Pendiente of the last matching row, or 0 when no row matches.
    ''' </summary>
    Private Function RestarPendienteElementoArticulo(ByVal Cantidad As Integer, ByVal NAdjudicacion As String, ByVal NLote As Integer, _
                                                     ByVal NArticulo As String, ByVal NElemento As String) As Integer
        Dim vlPendiente As Integer = 0
        For Each dr3 As DataRow In Aplicacion.dsTiposBultos.ArticulosBultos.Rows

            If ExtraeCampo(dr3.Item("NAdjudicacion"), "", True) = NAdjudicacion _
            And ExtraeCampo(dr3.Item("NLote"), 0, True) = NLote _
            And ExtraeCampo(dr3.Item("NArticulo"), "", True) = NArticulo _
            And ExtraeCampo(dr3.Item("NElemento"), "", True) = NElemento Then

                dr3.Item("Pendiente") = CInt(ExtraeCampo(dr3.Item("Pendiente"), 0, True)) - Cantidad
                vlPendiente = CInt(dr3.Item("Pendiente"))
            End If
        Next
        Return vlPendiente
    End Function

    Private Sub dgPalets_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgPalets.CellEndEdit
        ' Header cells carry index -1, so only real cells in the serial-number column are checked.
        If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then
            If dgPalets.Columns(e.ColumnIndex).Name = cNSerieArticuloPalets.Name Then
                ComprobarNumSeriePalets(e.ColumnIndex, e.RowIndex)
            End If
        End If
    End Sub

    Private Sub ComprobarNumSeriePalets(ByVal NColumna As Integer, ByVal NFila As Integer)
        ' The text keys are escaped for the row filters below. The lot stays the text stored, so
        ' "007" still matches "007".
        Dim NPalet As Integer, NCaja As Integer, NAdjudicacion As String, NLote As String, NArticulo As String, NElemento As String
        NPalet = dgPalets.Item(cNPaletPalets.Name, NFila).Value
        NCaja = dgPalets.Item(cNCajaPalets.Name, NFila).Value
        NAdjudicacion = SQLstr(dgPalets.Item(cNAdjudicacionPalets.Name, NFila).Value)
        NLote = SQLstr(dgPalets.Item(cNLotePalets.Name, NFila).Value)
        NArticulo = SQLstr(dgPalets.Item(cNArticuloPalets.Name, NFila).Value)
        NElemento = SQLstr(dgPalets.Item(cNElementoPalets.Name, NFila).Value)
        Dim nid As Integer
        ' The row's position (pallet, box, ID) and its article keys identify the single
        ' ArticulosCajasPalet row that this grid row shows.
        nid = dgPalets.Item(cIDPalets.Name, NFila).Value

        'Si todavía no existe el número de serie lo creamos, sino añadimos el valor

        If InStr(dgPalets.Item(NColumna, NFila).Value, "|") <= 0 Then

            'Trim a la cadena
            dgPalets.Item(NColumna, NFila).Value = Trim(dgPalets.Item(NColumna, NFila).Value)

            'Comprobar que el nº de serie no existe ya en otro elemento
            Dim dv1 As New DataView(Aplicacion.dsProyecto.ArticulosCajasPalet, "(NPalet<>'" & NPalet & "' OR NBulto<>'" & _
                                    NCaja & "' OR  ID<>'" & nid & "') AND NAdjudicacion='" & NAdjudicacion & "' AND NLote='" & _
                                    NLote & "' AND NArticulo='" & _
                                    NArticulo & "' AND  NElemento='" & _
                                    NElemento & "' AND  NSerie='" & _
                                    SQLstr(dgPalets.Item(cNSerieArticuloPalets.Name, NFila).Value) & "' AND NSerie <>''", "", DataViewRowState.CurrentRows)
            ' The same non-empty serial on another position of the same adjudication, lot, article
            ' and element counts as a duplicate. The same serial on a different article is
            ' allowed. A duplicate clears the cell, and the empty value is then stored below.
            If dv1.Count > 0 Then
                MsgBox("El nº de serie especificado ya ha sido introducido", MsgBoxStyle.Exclamation)
                dgPalets.Item(NColumna, NFila).Value = ""
            End If

            ' The position and the keys select the backing row. The cell value, after trimming or
            ' clearing, is written to NSerie, and the tree colours are then brought up to date.
            Dim dv As New DataView(Aplicacion.dsProyecto.ArticulosCajasPalet, "NPalet='" & NPalet & "' AND NBulto='" & _
                                   NCaja & "' AND NAdjudicacion='" & NAdjudicacion & "' AND NLote='" & _
                                   NLote & "' AND NArticulo='" & _
                                   NArticulo & "' AND  NElemento='" & _
                                   NElemento & "' AND  ID='" & nid & "'", "", DataViewRowState.CurrentRows)
            If dv.Count > 0 Then
                dv.Item(0).Item("NSerie") = dgPalets.Item(cNSerieArticuloPalets.Name, NFila).Value


                'Revisar los números de serie

                RevisarNumerosSerie(NFila)
            End If
        Else
            ' Values that contain '|' are cleared in the grid only, so the stored NSerie keeps its
            ' previous value.
            MsgBox("El nº de serie no puede contener caracteres especiales como el caracter '|'", MsgBoxStyle.Exclamation)
            dgPalets.Item(NColumna, NFila).Value = ""
        End If

    End Sub

    ''' <summary>
    ''' Finds the edited element node through the pallet, box and article levels, marks it green
    ''' when it has a serial number and coral when it does not, and works out each parent's colour
    ''' from its children.
    ''' </summary>
    Private Sub RevisarNumerosSerie(ByVal NFila As Integer)

        Dim NPalet As Integer, NCaja As Integer, NAdjudicacion As String, NLote As Integer, NArticulo As String, NElemento As String
        NPalet = dgPalets.Item(cNPaletPalets.Name, NFila).Value
        NCaja = dgPalets.Item(cNCajaPalets.Name, NFila).Value
        NAdjudicacion = dgPalets.Item(cNAdjudicacionPalets.Name, NFila).Value
        NLote = dgPalets.Item(cNLotePalets.Name, NFila).Value
        NArticulo = dgPalets.Item(cNArticuloPalets.Name, NFila).Value
        NElemento = dgPalets.Item(cNElementoPalets.Name, NFila).Value
        Dim nid As Integer
        nid = dgPalets.Item(cIDPalets.Name, NFila).Value
        ' The cell is read after ComprobarNumSeriePalets has trimmed it or cleared it, so a
        ' rejected serial counts as missing.
        Dim TieneNSerie As Boolean = IIf(ExtraeCampo(dgPalets.Item(cNSerieArticuloPalets.Name, NFila).Value, "", True) = "", False, True)

        Dim node1 As TreeGridNode
        'Variable de suma de cajas
        Dim ContCaja As Double

        Dim node2 As TreeGridNode
        Dim ContArticulo As Double

        Dim node3 As TreeGridNode


        For Each node1 In Me.dgPalets.Nodes
            If node1.Cells(cNPaletPalets.Name).Value = NPalet Then
                ContCaja = 0
                For Each node2 In node1.Nodes
                    If node2.Cells(cNCajaPalets.Name).Value = NCaja Then
                        ContArticulo = 0
                        For Each node3 In node2.Nodes
                            If node3.Cells(cNAdjudicacionPalets.Name).Value = NAdjudicacion And node3.Cells(cNLotePalets.Name).Value = NLote _
                            And node3.Cells(cNArticuloPalets.Name).Value = NArticulo Then

                                Dim ContElemento As Integer = 0

                                For Each node4 As TreeGridNode In node3.Nodes

                                    If node4.Cells(cNElementoPalets.Name).Value = NElemento And node4.Cells(cIDPalets.Name).Value = nid Then

                                        If TieneNSerie Then
                                            node4.DefaultCellStyle.BackColor = Color.LightGreen
                                        Else
                                            node4.DefaultCellStyle.BackColor = Color.LightCoral
                                        End If
                                    End If
                                    ' Every child is counted by its current colour, including
                                    ' siblings that were not edited, so the totals depend on
                                    ' colours set by earlier edits or loads.
                                    If node4.DefaultCellStyle.BackColor.Name = Color.LightGreen.Name Then ContElemento += 1
                                Next


                                ' No green children gives coral, all green gives green, and
                                ' anything in between gives yellow.
                                If ContElemento = 0 Then
                                    node3.DefaultCellStyle.BackColor = Color.LightCoral
                                Else
                                    If ContElemento >= node3.Nodes.Count Then
                                        node3.DefaultCellStyle.BackColor = Color.LightGreen
                                    Else
                                        node3.DefaultCellStyle.BackColor = Color.LightYellow
                                    End If
                                End If
                            End If

                            ' At the box level a green article counts 1 and a yellow one counts
                            ' 0.5. A box with green, yellow and coral articles sums to 1.5 of 3,
                            ' so it turns yellow.
                            If node3.DefaultCellStyle.BackColor.Name = Color.LightGreen.Name Then
                                ContArticulo += 1
                            ElseIf node3.DefaultCellStyle.BackColor.Name = Color.LightYellow.Name Then
                                ContArticulo += 0.5
                            End If

                        Next
                        If ContArticulo = 0 Then
                            node2.DefaultCellStyle.BackColor = Color.LightCoral
                        Else
                            ' Because yellow adds only 0.5, the sum reaches the child count only
                            ' when every child is green.
                            If ContArticulo >= node2.Nodes.Count Then
                                node2.DefaultCellStyle.BackColor = Color.LightGreen
                            Else
                                node2.DefaultCellStyle.BackColor = Color.LightYellow
                            End If
                        End If
                    End If


                    If node2.DefaultCellStyle.BackColor.Name = Color.LightGreen.Name Then
                        ContCaja += 1
                    ElseIf node2.DefaultCellStyle.BackColor.Name = Color.LightYellow.Name Then
                        ContCaja += 0.5
                    End If

                Next

                If ContCaja = 0 Then
                    node1.DefaultCellStyle.BackColor = Color.LightCoral
                Else
                    ' The pallet colour follows the same rule applied to its boxes.
                    If ContCaja >= node1.Nodes.Count Then
                        node1.DefaultCellStyle.BackColor = Color.LightGreen
                    Else
                        node1.DefaultCellStyle.BackColor = Color.LightYellow
                    End If
                End If

                ' Only the first pallet node with a matching NPalet is processed.
                Exit For
            End If
        Next


    End Sub

End Class
