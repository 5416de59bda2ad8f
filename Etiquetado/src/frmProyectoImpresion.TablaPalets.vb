' Builds the dgPalets tree grid from the project's ArticulosCajasPalet table as four nested
' levels: palet, bulto, article line (adjudication, lot and article) and individual element. The
' rows are sorted so that each group is contiguous, then walked once. A group node is added only
' when its key differs from the previous row's, and the Index of the current palet, bulto and
' article nodes is kept so children can be appended and the group colored later. Each element is
' colored by whether its serial-number requirement is met, and per-level counters decide each
' group's color when it closes, plus once more after the loop for the last groups.
Imports AdvancedDataGridView

Partial Public Class frmProyectoImpresion
    Inherits System.Windows.Forms.Form

#Region "Codigo añadido"
    ''' <summary>
    ''' Clears and rebuilds the whole tree on each call. A group is colored LightCoral when none of
    ''' its elements is satisfied, LightGreen when all are, and LightYellow otherwise. For example,
    ''' a bulto with 4 elements of which 3 have their serial gives TotalBultoExtra 3 and TotalBulto
    ''' 4, which is yellow.
    ''' </summary>
    Private Sub CargarTablaPalets()
        ' The -2 start makes the first row take the new-palet branch unless a row's NPalet equals
        ' -2.
        Dim LastNPalet As Integer = -2
        Dim LastNBulto As Integer = -1
        Dim LastNAdju As String = ""
        Dim LastNLote As Integer = -1
        Dim LastNArticulo As String = ""
        ' LastPalet, LastBulto and LastRow hold node Index values returned by Nodes.Add, not data
        ' keys. Their negative start values let the ">= 0" guards skip coloring before any node
        ' exists.
        Dim LastPalet As Integer = -2
        Dim LastBulto As Integer = -1
        Dim LastRow As Integer = -1
        ' TotalPalet, TotalBulto and ContPaletLote count every element under the current palet,
        ' bulto and article node. The three *Extra counters count only the satisfied ones. Each
        ' pair is zeroed when its group closes.
        Dim TotalPalet As Integer = 0
        Dim TotalBulto As Integer = 0
        Dim ContPaletLote As Integer = 0
        Dim TotalPaletExtra As Integer = 0
        Dim TotalBultoExtra As Integer = 0
        Dim ContPaletLoteExtra As Integer = 0


        ' Clearing first keeps repeated calls from stacking duplicates, and it restarts node
        ' indices at 0.
        dgPalets.Nodes.Clear()

        ' With an empty table the grid is left empty and no coloring runs.
        If Aplicacion.dsProyecto.ArticulosCajasPalet.Rows.Count > 0 Then
            ' The sort order puts rows of the same palet, then bulto, then adjudication, lot and
            ' article next to each other. The change detection below depends on that, or the same
            ' group would be opened as several nodes.
            Dim dvPaletsOrigen As New DataView(Aplicacion.dsProyecto.ArticulosCajasPalet, "",
                                    "NPalet,NBulto,NAdjudicacion,NLote,NomArticulo,NArticulo,ID,NElemento", DataViewRowState.CurrentRows)
            ' ToTable materializes the sorted view, so the loop sees rows in sort order.
            Dim dtPaletsDestino As DataTable = dvPaletsOrigen.ToTable()

            For Each rowDestino As DataRow In dtPaletsDestino.Rows
                ' A palet change also ends the previous palet's last bulto and last article line,
                ' so all three are colored before new nodes are added.
                If LastNPalet <> ExtraeCampo(rowDestino("NPalet"), 0, True) Then
                    'Si el palet cambia,

                    If LastPalet >= 0 Then
                        If TotalPaletExtra <= 0 Then
                            dgPalets.Nodes(LastPalet).DefaultCellStyle.BackColor = Color.LightCoral
                        Else
                            If TotalPaletExtra >= TotalPalet Then
                                dgPalets.Nodes(LastPalet).DefaultCellStyle.BackColor = Color.LightGreen
                            Else
                                dgPalets.Nodes(LastPalet).DefaultCellStyle.BackColor = Color.LightYellow
                            End If
                        End If
                        '-------------------------------------------------------------------------------
                        If TotalBultoExtra <= 0 Then
                            dgPalets.Nodes(LastPalet).Nodes(LastBulto).DefaultCellStyle.BackColor = Color.LightCoral
                        Else
                            If TotalBultoExtra >= TotalBulto Then
                                dgPalets.Nodes(LastPalet).Nodes(LastBulto).DefaultCellStyle.BackColor = Color.LightGreen
                            Else
                                dgPalets.Nodes(LastPalet).Nodes(LastBulto).DefaultCellStyle.BackColor = Color.LightYellow
                            End If
                        End If
                        '-------------------------------------------------------------------------------
                        If ContPaletLoteExtra <= 0 Then
                            dgPalets.Nodes(LastPalet).Nodes(LastBulto).Nodes(LastRow).DefaultCellStyle.BackColor = Color.LightCoral
                        Else
                            If ContPaletLoteExtra >= ContPaletLote Then
                                dgPalets.Nodes(LastPalet).Nodes(LastBulto).Nodes(LastRow).DefaultCellStyle.BackColor = Color.LightGreen
                            Else
                                dgPalets.Nodes(LastPalet).Nodes(LastBulto).Nodes(LastRow).DefaultCellStyle.BackColor = Color.LightYellow
                            End If
                        End If
                        '-------------------------------------------------------------------------------
                        TotalPaletExtra = 0
                        ' All six counters restart so the new palet's groups count only their own
                        ' elements.
                        TotalBultoExtra = 0
                        ContPaletLoteExtra = 0
                        TotalPalet = 0
                        TotalBulto = 0
                        ContPaletLote = 0
                    End If

                    ' The label uses the palet number when it parses above zero. For example,
                    ' NPalet 3 gives "Palé 3", while 0 gives "<Sin Palé>". The Index of the new
                    ' node becomes LastPalet.
                    LastPalet = dgPalets.Nodes.Add( _
                        IIf(CInt(TextoNumerico(CStr(ExtraeCampo(rowDestino("NPalet"), 0, True)), "0")) > 0, "Palé " + CStr(ExtraeCampo(rowDestino("NPalet"), 0, True)), "<Sin Palé>"), "Palet", CStr(ExtraeCampo(rowDestino("NPalet"), 0, True)), "", "", "", "", "", "", _
                        "", "", "", "", False, "").Index

                    ' The first row of a new palet always opens a new bulto and article node under
                    ' it as well. For example, NBulto 2, NBultoLote 1 and TotalBultosLote 3 give
                    ' "Bulto 2;  Nº Bulto Lote: 1  Total Lote: 3". Unused cells are filled with ""
                    ' and False.
                    LastBulto = dgPalets.Nodes(LastPalet).Nodes.Add( _
                        "Bulto " + CStr(ExtraeCampo(rowDestino("NBulto"), 0, True)) + ";  Nº Bulto Lote: " + CStr(ExtraeCampo(rowDestino("NBultoLote"), 0, True)) + "  Total Lote: " + CStr(ExtraeCampo(rowDestino("TotalBultosLote"), 0, True)), _
                        "Bulto", CStr(ExtraeCampo(rowDestino("NPalet"), 0, True)), CStr(ExtraeCampo(rowDestino("NBulto"), 0, True)), "", "", "", "", _
                        "", "", "", CStr(ExtraeCampo(rowDestino("NBultoLote"), 0, True)), CStr(ExtraeCampo(rowDestino("TotalBultosLote"), 0, True)), False, "").Index

                    ' The article node carries the palet, bulto, adjudication, lot, article and
                    ' name values, with TipoArticulo in the last cell.
                    LastRow = dgPalets.Nodes(LastPalet).Nodes(LastBulto).Nodes.Add( _
                        "Adj. " + CStr(ExtraeCampo(rowDestino("NAdjudicacion"), "", True)) + " Lote. " + CStr(ExtraeCampo(rowDestino("NLote"), "", True)) + " Articulo. " + CStr(ExtraeCampo(rowDestino("NArticulo"), "", True)) + " - " + CStr(ExtraeCampo(rowDestino("NomArticulo"), "", True)), _
                        "Articulo", CStr(ExtraeCampo(rowDestino("NPalet"), 0, True)), CStr(ExtraeCampo(rowDestino("NBulto"), 0, True)), CStr(ExtraeCampo(rowDestino("NAdjudicacion"), "", True)), CStr(ExtraeCampo(rowDestino("NLote"), "", True)), CStr(ExtraeCampo(rowDestino("NArticulo"), "", True)), CStr(ExtraeCampo(rowDestino("NomArticulo"), "", True)), _
                        "", "", "", CStr(ExtraeCampo(rowDestino("NBultoLote"), 0, True)), CStr(ExtraeCampo(rowDestino("TotalBultosLote"), 0, True)), False, CStr(ExtraeCampo(rowDestino("TipoArticulo"), "", True))).Index

                    ' Only palet and bulto nodes get a context menu here; article and element
                    ' nodes get none.
                    dgPalets.Nodes(LastPalet).ContextMenuStrip = mnuOpcionesPalet
                    dgPalets.Nodes(LastPalet).Nodes(LastBulto).ContextMenuStrip = mnuOpcionesBulto

                    ' These keys are what later rows are compared with to decide whether a new
                    ' group starts.
                    LastNPalet = CInt(ExtraeCampo(rowDestino("NPalet"), 0, True))
                    LastNBulto = CInt(ExtraeCampo(rowDestino("NBulto"), 0, True))
                    LastNAdju = CStr(ExtraeCampo(rowDestino("NAdjudicacion"), "", True))
                    LastNLote = CInt(ExtraeCampo(rowDestino("NLote"), 0, True))
                    LastNArticulo = CStr(ExtraeCampo(rowDestino("NArticulo"), "", True))
                Else
                    ' A bulto change within the same palet closes only the previous bulto and its
                    ' last article line. The palet counters keep running because the palet is
                    ' still open.
                    If LastNBulto <> ExtraeCampo(rowDestino("NBulto"), 0, True) Then
                        'Si bulto cambia
                        If LastBulto >= 0 Then
                            If TotalBultoExtra <= 0 Then
                                dgPalets.Nodes(LastPalet).Nodes(LastBulto).DefaultCellStyle.BackColor = Color.LightCoral
                            Else
                                If TotalBultoExtra >= TotalBulto Then
                                    dgPalets.Nodes(LastPalet).Nodes(LastBulto).DefaultCellStyle.BackColor = Color.LightGreen
                                Else
                                    dgPalets.Nodes(LastPalet).Nodes(LastBulto).DefaultCellStyle.BackColor = Color.LightYellow
                                End If
                            End If
                            '-------------------------------------------------------------------------------
                            If ContPaletLoteExtra <= 0 Then
                                dgPalets.Nodes(LastPalet).Nodes(LastBulto).Nodes(LastRow).DefaultCellStyle.BackColor = Color.LightCoral
                            Else
                                If ContPaletLoteExtra >= ContPaletLote Then
                                    dgPalets.Nodes(LastPalet).Nodes(LastBulto).Nodes(LastRow).DefaultCellStyle.BackColor = Color.LightGreen
                                Else
                                    dgPalets.Nodes(LastPalet).Nodes(LastBulto).Nodes(LastRow).DefaultCellStyle.BackColor = Color.LightYellow
                                End If
                            End If
                            '-------------------------------------------------------------------------------
                            TotalBultoExtra = 0
                            ' The bulto and article counters restart, while TotalPalet and
                            ' TotalPaletExtra are left untouched.
                            ContPaletLoteExtra = 0
                            TotalBulto = 0
                            ContPaletLote = 0
                        End If
                        ' A new bulto always gets its own first article node, because the previous
                        ' article node belongs to the old bulto.
                        LastBulto = dgPalets.Nodes(LastPalet).Nodes.Add( _
                            "Bulto " + CStr(ExtraeCampo(rowDestino("NBulto"), 0, True)) + ";  Nº Bulto Lote: " + CStr(ExtraeCampo(rowDestino("NBultoLote"), 0, True)) + "  Total Lote: " + CStr(ExtraeCampo(rowDestino("TotalBultosLote"), 0, True)), _
                            "Bulto", CStr(ExtraeCampo(rowDestino("NPalet"), 0, True)), CStr(ExtraeCampo(rowDestino("NBulto"), 0, True)), "", "", "", "", _
                            "", "", "", CStr(ExtraeCampo(rowDestino("NBultoLote"), 0, True)), CStr(ExtraeCampo(rowDestino("TotalBultosLote"), 0, True)), False, "").Index

                        LastRow = dgPalets.Nodes(LastPalet).Nodes(LastBulto).Nodes.Add( _
                            "Adj. " + CStr(ExtraeCampo(rowDestino("NAdjudicacion"), "", True)) + " Lote. " + CStr(ExtraeCampo(rowDestino("NLote"), "", True)) + " Articulo. " + CStr(ExtraeCampo(rowDestino("NArticulo"), "", True)) + " - " + CStr(ExtraeCampo(rowDestino("NomArticulo"), "", True)), _
                            "Articulo", CStr(ExtraeCampo(rowDestino("NPalet"), 0, True)), CStr(ExtraeCampo(rowDestino("NBulto"), 0, True)), CStr(ExtraeCampo(rowDestino("NAdjudicacion"), "", True)), CStr(ExtraeCampo(rowDestino("NLote"), "", True)), CStr(ExtraeCampo(rowDestino("NArticulo"), "", True)), CStr(ExtraeCampo(rowDestino("NomArticulo"), "", True)), _
                            "", "", "", CStr(ExtraeCampo(rowDestino("NBultoLote"), 0, True)), CStr(ExtraeCampo(rowDestino("TotalBultosLote"), 0, True)), False, CStr(ExtraeCampo(rowDestino("TipoArticulo"), "", True))).Index

                        ' LastNPalet is unchanged because the palet continues.
                        dgPalets.Nodes(LastPalet).Nodes(LastBulto).ContextMenuStrip = mnuOpcionesBulto

                        LastNBulto = CInt(ExtraeCampo(rowDestino("NBulto"), 0, True))
                        LastNAdju = CStr(ExtraeCampo(rowDestino("NAdjudicacion"), "", True))
                        LastNLote = CInt(ExtraeCampo(rowDestino("NLote"), 0, True))
                        LastNArticulo = CStr(ExtraeCampo(rowDestino("NArticulo"), "", True))
                    Else

                        'Si artículo es distinto
                        If LastNAdju <> ExtraeCampo(rowDestino("NAdjudicacion"), "", True) Or _
                        LastNLote <> ExtraeCampo(rowDestino("NLote"), 0, True) Or _
                        LastNArticulo <> ExtraeCampo(rowDestino("NArticulo"), "", True) Then

                            ' An article line changes when the adjudication, lot or article number
                            ' differs; NomArticulo is not compared. Only the article counters are
                            ' closed and reset, and the palet and bulto counters keep
                            ' accumulating.
                            If LastRow >= 0 Then
                                If ContPaletLoteExtra <= 0 Then
                                    dgPalets.Nodes(LastPalet).Nodes(LastBulto).Nodes(LastRow).DefaultCellStyle.BackColor = Color.LightCoral
                                Else
                                    If ContPaletLoteExtra >= ContPaletLote Then
                                        dgPalets.Nodes(LastPalet).Nodes(LastBulto).Nodes(LastRow).DefaultCellStyle.BackColor = Color.LightGreen
                                    Else
                                        dgPalets.Nodes(LastPalet).Nodes(LastBulto).Nodes(LastRow).DefaultCellStyle.BackColor = Color.LightYellow
                                    End If
                                End If
                                '-------------------------------------------------------------------------------
                                ContPaletLoteExtra = 0
                                ContPaletLote = 0
                            End If
                            ' The new article node is added under the current bulto, and LastRow
                            ' is updated so the following elements land under it.
                            LastRow = dgPalets.Nodes(LastPalet).Nodes(LastBulto).Nodes.Add( _
                                "Adj. " + CStr(ExtraeCampo(rowDestino("NAdjudicacion"), "", True)) + " Lote. " + CStr(ExtraeCampo(rowDestino("NLote"), "", True)) + " Articulo. " + CStr(ExtraeCampo(rowDestino("NArticulo"), "", True)) + " - " + CStr(ExtraeCampo(rowDestino("NomArticulo"), "", True)), _
                                "Articulo", CStr(ExtraeCampo(rowDestino("NPalet"), 0, True)), CStr(ExtraeCampo(rowDestino("NBulto"), 0, True)), CStr(ExtraeCampo(rowDestino("NAdjudicacion"), "", True)), CStr(ExtraeCampo(rowDestino("NLote"), "", True)), CStr(ExtraeCampo(rowDestino("NArticulo"), "", True)), ExtraeCampo(rowDestino("NomArticulo"), "", True), _
                                "", "", "", CStr(ExtraeCampo(rowDestino("NBultoLote"), 0, True)), CStr(ExtraeCampo(rowDestino("TotalBultosLote"), 0, True)), False, CStr(ExtraeCampo(rowDestino("TipoArticulo"), "", True))).Index

                            LastNAdju = CStr(ExtraeCampo(rowDestino("NAdjudicacion"), "", True))
                            LastNLote = CInt(ExtraeCampo(rowDestino("NLote"), 0, True))
                            LastNArticulo = CStr(ExtraeCampo(rowDestino("NArticulo"), "", True))
                        End If
                    End If
                End If

                ' Every source row produces exactly one element node under the current article
                ' node. It carries NElemento, NSerie, ID and the ConNSerie flag in the cells that
                ' group nodes leave empty.
                Dim rwElemento As TreeGridNode = dgPalets.Nodes(LastPalet).Nodes(LastBulto).Nodes(LastRow).Nodes.Add( _
                    "Nº " + CStr(ExtraeCampo(rowDestino("ID"), "", True)) + " Elemento. " & ExtraeCampo(rowDestino("NElemento"), "", True), "Elemento", CStr(ExtraeCampo(rowDestino("NPalet"), "", True)), CStr(ExtraeCampo(rowDestino("NBulto"), "", True)), CStr(ExtraeCampo(rowDestino("NAdjudicacion"), "", True)), CStr(ExtraeCampo(rowDestino("NLote"), 0, True)), CStr(ExtraeCampo(rowDestino("NArticulo"), "", True)), CStr(ExtraeCampo(rowDestino("NomArticulo"), "", True)), ExtraeCampo(rowDestino("NElemento"), "", True), _
                    ExtraeCampo(rowDestino("NSerie"), "", True), CStr(ExtraeCampo(rowDestino("ID"), 0, True)), CStr(ExtraeCampo(rowDestino("NBultoLote"), 0, True)), CStr(ExtraeCampo(rowDestino("TotalBultosLote"), 0, True)), ExtraeCampo(rowDestino("ConNSerie"), True, True), CStr(ExtraeCampo(rowDestino("TipoArticulo"), "", True)))

                ' An element is shown in LightCoral when its serial is empty and ConNSerie is
                ' True. Otherwise it is LightGreen, which covers both a filled serial and an
                ' element that needs none.
                If ExtraeCampo(rowDestino("NSerie"), "", True) = "" And ExtraeCampo(rowDestino("ConNSerie"), True, True) = True Then
                    rwElemento.DefaultCellStyle.BackColor = Color.LightCoral
                Else
                    rwElemento.DefaultCellStyle.BackColor = Color.LightGreen
                    ' A satisfied element counts toward the palet, bulto and article line at once,
                    ' so the palet's ratio covers all of its bultos.
                    TotalPaletExtra += 1
                    TotalBultoExtra += 1
                    ContPaletLoteExtra += 1
                End If

                rwElemento = Nothing

                ' Every element counts toward all three totals whether or not it is satisfied.
                ' This lets "Extra >= Total" mean every element is satisfied.
                TotalPalet += 1
                TotalBulto += 1
                ContPaletLote += 1
            Next

            'Después de concluir el bucle, hay que pintar el úlitmo palet y bulto de verde, rojo o amarillo
            If LastPalet >= 0 Then
                ' The last palet, bulto and article line are never followed by a changing row, so
                ' all three are colored here with the counters still holding their values. The
                ' guard is met whenever the loop ran.
                If TotalPaletExtra <= 0 Then
                    dgPalets.Nodes(LastPalet).DefaultCellStyle.BackColor = Color.LightCoral
                Else
                    If TotalPaletExtra >= TotalPalet Then
                        dgPalets.Nodes(LastPalet).DefaultCellStyle.BackColor = Color.LightGreen
                    Else
                        dgPalets.Nodes(LastPalet).DefaultCellStyle.BackColor = Color.LightYellow
                    End If
                End If
                '-------------------------------------------------------------------------------
                If TotalBultoExtra <= 0 Then
                    dgPalets.Nodes(LastPalet).Nodes(LastBulto).DefaultCellStyle.BackColor = Color.LightCoral
                Else
                    If TotalBultoExtra >= TotalBulto Then
                        dgPalets.Nodes(LastPalet).Nodes(LastBulto).DefaultCellStyle.BackColor = Color.LightGreen
                    Else
                        dgPalets.Nodes(LastPalet).Nodes(LastBulto).DefaultCellStyle.BackColor = Color.LightYellow
                    End If
                End If
                '-------------------------------------------------------------------------------
                If ContPaletLoteExtra <= 0 Then
                    ' The last article line uses the same rule as the group closings inside the
                    ' loop.
                    dgPalets.Nodes(LastPalet).Nodes(LastBulto).Nodes(LastRow).DefaultCellStyle.BackColor = Color.LightCoral
                Else
                    If ContPaletLoteExtra >= ContPaletLote Then
                        dgPalets.Nodes(LastPalet).Nodes(LastBulto).Nodes(LastRow).DefaultCellStyle.BackColor = Color.LightGreen
                    Else
                        dgPalets.Nodes(LastPalet).Nodes(LastBulto).Nodes(LastRow).DefaultCellStyle.BackColor = Color.LightYellow
                    End If
                End If
            End If
        End If
    End Sub
#End Region

End Class
