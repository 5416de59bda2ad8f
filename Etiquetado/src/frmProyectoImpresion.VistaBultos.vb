' Supports the bulto view of the print project form. It turns text into PDF417 or Datamatrix label
' data, adds, deletes and assigns bultos to palets, and prints their labels or exports them as PDF
' or XML. All of it works on the shared Aplicacion.dsProyecto.ArticulosCajasPalet table and the
' dgBultos grid. Bultos are identified by NBultoGeneral, and a palet number of -1 marks a bulto
' with no palet. After any change to the bultos, CargarTablaBultos reloads the grid and
' RenumerarBultos then rebuilds the table from the grid, so the grid's order decides the final
' numbers.
Imports Etiquetado.ModuloSEL
Imports System.IO
Imports System.Data.SqlClient
Imports Etiquetado.ModuloComun
Imports System.Collections.Generic
Imports System.Text.StringBuilder
Partial Public Class frmProyectoImpresion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Renders Cadena through the PdF417 control and returns the symbol cropped to its printed area
    ''' as JPEG bytes. An empty string, a failure, or a row with no dark pixel in its first 201
    ''' columns all return the 1x1 white image from ImagenEnBlanco.
    ''' </summary>
    Private Function CodigoPDF417(ByVal Cadena As String) As Byte()
        If Cadena <> "" Then
            Try
                PdF417.DataToEncode = Cadena
                ' Lets the control process pending messages after its data changes, before it is
                ' drawn to a bitmap.
                Application.DoEvents()
                Dim bmpTemp As New Bitmap(PdF417.Width, PdF417.Height)
                Dim Destino As New Rectangle(0, 0, PdF417.Width - 1, PdF417.Height - 1)
                PdF417.DrawToBitmap(bmpTemp, Destino)
                Dim imgSource As Image = bmpTemp
                Dim bmpSource As New Bitmap(imgSource, imgSource.Width, imgSource.Height)
                Dim PInicio As Integer = 0
                Dim PInicioY As Integer = 0
                Dim Relacion As Double = 1.6430333
                Dim Color As Color
                ' Scans the pixel row at y=300 from the left edge for the first non-white pixel,
                ' giving up after column 200.
                While bmpSource.GetPixel(PInicio, 300).ToArgb = System.Drawing.Color.White.ToArgb And PInicio <= 200
                    PInicio += 1
                End While
                If PInicio <= 200 Then
                    ' Keeps a 5 pixel white margin to the left of the symbol. The same margin is
                    ' taken off the right side, because the crop width is Width - 2*PInicio.
                    If PInicio > 5 Then PInicio -= 5
                    ' Trims top and bottom equally so that the kept height equals the kept width
                    ' divided by Relacion. For example, Width 600, Height 500 and the first dark
                    ' pixel at x=40 give PInicio 35 and a kept width of 530. That is 530/1.6430333
                    ' ≈ 322.6 high, so PInicioY = (500-322.6)/2 ≈ 88.7, which is stored as 89.
                    PInicioY = (imgSource.Height - ((imgSource.Width - (PInicio * 2)) / Relacion)) / 2
                    Dim rectSource As New Rectangle(PInicio, PInicioY, imgSource.Width - PInicio, imgSource.Height - PInicioY)
                    bmpSource.Dispose()
                    bmpSource = New Bitmap(imgSource, imgSource.Width, imgSource.Height)
                    ' The destination is smaller than rectSource. This overload draws at 1:1
                    ' without scaling, so the excess to the right and bottom is clipped and the
                    ' result is a plain crop.
                    Dim bmpMod As New Bitmap(imgSource.Width - (PInicio * 2), imgSource.Height - (PInicioY * 2))
                    Dim graphicTemp As Graphics = Graphics.FromImage(bmpMod)
                    graphicTemp.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    graphicTemp.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                    graphicTemp.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                    graphicTemp.DrawImage(bmpSource, 0, 0, rectSource, GraphicsUnit.Pixel)
                    graphicTemp.Dispose()
                    imgSource = bmpMod
                    Dim m As New MemoryStream
                    imgSource.Save(m, System.Drawing.Imaging.ImageFormat.Jpeg)
                    bmpMod.Dispose() : bmpSource.Dispose() : bmpTemp.Dispose()
                    ' The array is sized to the stream length so that the whole encoded JPEG is
                    ' copied after rewinding to position 0.
                    Dim Array(m.Length - 1) As Byte
                    m.Position = 0
                    m.Read(Array, 0, Convert.ToInt32(m.Length))
                    Return Array
                Else
                    Return ImagenEnBlanco()
                End If
            Catch ex As Exception
                Return ImagenEnBlanco()
            End Try
        Else
            Return ImagenEnBlanco()
        End If
    End Function

    ''' <summary>
    ''' Builds a one-pixel white bitmap and returns it as JPEG bytes. It is the fallback image
    ''' wherever a barcode cannot be produced.
    ''' </summary>
    Public Function ImagenEnBlanco() As Byte()
        Dim Bmp As New Bitmap(1, 1)
        Dim M As New MemoryStream
        Bmp.SetPixel(0, 0, System.Drawing.Color.White)
        Bmp.Save(M, System.Drawing.Imaging.ImageFormat.Jpeg)
        Dim Array(M.Length - 1) As Byte
        M.Position = 0
        M.Read(Array, 0, Convert.ToInt32(M.Length))
        Return Array
    End Function

    ''' <summary>
    ''' Converts each character to "~x" plus at least two hex digits of its Asc code, so "A" (65)
    ''' becomes "~x41". PadLeft only pads and never truncates, so a code above 255 gives more than
    ''' two digits.
    ''' </summary>
    Private Function CadenaHexaDatamatrix(ByVal Cadena As String) As String
        Dim Hexa As String = ""
        For Indice As Integer = 1 To Cadena.Length
            Hexa &= "~x" & Hex(Asc(Mid(Cadena, Indice, 1))).PadLeft(2, "0"c)
        Next
        Return Hexa
    End Function

    ''' <summary>
    ''' Expands every selected top-level palet node and, through DesplegarNodosExistentes, all nodes
    ''' beneath it.
    ''' </summary>
    Private Sub btnDesplegarPalets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesplegarPalets.Click
        For Each Nodo As AdvancedDataGridView.TreeGridNode In dgPalets.Nodes
            If Nodo.Selected Then DesplegarNodosExistentes(Nodo)
        Next
    End Sub

    ''' <summary>
    ''' Depth-first recursion: it expands the node and then repeats on each child, so the whole
    ''' subtree ends up open.
    ''' </summary>
    Private Sub DesplegarNodosExistentes(ByRef Nodo As AdvancedDataGridView.TreeGridNode)
        Nodo.Expand()
        If Nodo.Nodes.Count > 0 Then
            For Each NodoHijo As AdvancedDataGridView.TreeGridNode In Nodo.Nodes
                DesplegarNodosExistentes(NodoHijo)
            Next
        End If
    End Sub

#Region "Vista Bultos"

    ''' <summary>
    ''' Swaps between the bulto and palet views. The matching table is reloaded only when a project
    ''' dataset is loaded, but the group boxes toggle either way.
    ''' </summary>
    Private Sub opVistaBultos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opVistaBultos.CheckedChanged
        If opVistaBultos.Checked = True Then
            If Not Aplicacion.dsProyecto Is Nothing Then
                Call CargarTablaBultos()
            End If
            gbImpresionBultos.Visible = True
            gbImpresionPalets.Visible = False
        Else
            If Not Aplicacion.dsProyecto Is Nothing Then
                Call CargarTablaPalets()
            End If
            gbImpresionBultos.Visible = False
            gbImpresionPalets.Visible = True
        End If
    End Sub

    Private Sub btnAñadirBultos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAñadirBultos.Click
        ' The bulto-type dataset is replaced before the dialog opens. The Pendiente values copied
        ' back below are read from its ArticulosBultos table.
        Aplicacion.dsTiposBultos = New dsTiposBultosPalet
        Dim Dlg As New dlgAñadirBultos
        Dlg.Owner = Me
        Dlg.BultosSinPalets = True
        Dlg.Text = "Añadir Bultos"
        If Dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim FilaOriginal As DataRow
            Dim NBulto As Integer
            Dim NBultoGeneralMax As Integer
            Dim Pendientes As Integer
            Dim dtPendientesCaja As DataTable
            'Obtener el Numero de bulto más alto
            NBultoGeneralMax = ExtraeCampo(Aplicacion.dsProyecto.ArticulosCajasPalet.Compute("max(NBultoGeneral)", ""), 0, True)
            ' NBulto is the highest bulto number among rows with NPalet=-1, the rows without a
            ' palet. Both maxima use 0 as the ExtraeCampo fallback.
            NBulto = ExtraeCampo(Aplicacion.dsProyecto.ArticulosCajasPalet.Compute("max(NBulto)", "NPalet=-1"), 0, True)
            ' Unless the dialog's option to create a given number of bultos is checked, this large
            ' value is the limit passed to AñadirBultosPalet.
            Pendientes = 10000000
            If Dlg.opCrearBultos.Checked = True Then Pendientes = CInt(Dlg.txtCrearBultos.Text)
            AñadirBultosPalet(-1, NBulto, NBultoGeneralMax, True, Pendientes)
            For Each FilaOriginal In Aplicacion.dsProyecto.ElementosArticulosPedido
                ' Finds the ArticulosBultos row with the same adjudicación, lote, artículo and
                ' elemento. Only the first match is used. Order lines with no match keep their
                ' current Pendiente.
                Dim DV As New DataView(Aplicacion.dsTiposBultos.ArticulosBultos, "NAdjudicacion='" & SQLstr(ExtraeCampo(FilaOriginal.Item("NAdjudicacion"), "", True)) & "' AND NLote='" & SQLstr(ExtraeCampo(FilaOriginal.Item("NLote"), "", True)) & "' AND NArticulo='" & SQLstr(ExtraeCampo(FilaOriginal.Item("NArticulo"), "", True)) & "' AND NElemento='" & SQLstr(ExtraeCampo(FilaOriginal.Item("NElemento"), "", True)) & "'", "", DataViewRowState.CurrentRows)
                dtPendientesCaja = DV.ToTable
                If dtPendientesCaja.Rows.Count > 0 Then
                    FilaOriginal.Item("Pendiente") = CInt(ExtraeCampo(dtPendientesCaja.Rows(0).Item("Pendiente"), 0, True))
                End If
            Next
            ' The article grid is reloaded first so that it shows the updated pending quantities,
            ' and then the bulto grid is reloaded.
            Call CargarTablaArticulosPedido()
            Call CargarTablaBultos()
        End If
    End Sub

    Private Sub btnEliminarBultos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminarBultos.Click
        If dgBultos.SelectedRows.Count > 0 Then
            If MsgBox("¿Está seguro de eliminar todos los bultos seleccionados?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim GRowBulto As DataGridViewRow
                Dim DV As DataView
                Dim dtDatosGBulto As DataTable
                Dim NBulto As Integer
                Dim FilasBultos As String
                NBulto = -1
                FilasBultos = ""
                For Each GRowBulto In dgBultos.SelectedRows
                    ' Skips a bulto number only when it repeats the previous selected row. A
                    ' number repeated in rows that are not next to each other appears twice in the
                    ' list, which the IN filter tolerates.
                    If NBulto <> GRowBulto.Cells(cNBultoBultos.Name).Value Then
                        NBulto = GRowBulto.Cells(cNBultoBultos.Name).Value
                        If FilasBultos.Length <= 0 Then
                            FilasBultos = CStr(NBulto)
                        Else
                            FilasBultos &= ", " & CStr(NBulto)
                        End If
                    End If
                Next
                DV = New DataView(Aplicacion.dsProyecto.ArticulosCajasPalet, "NBultoGeneral IN(" & FilasBultos & ")", "NBultoGeneral", DataViewRowState.CurrentRows)
                dtDatosGBulto = DV.ToTable
                NBulto = -1
                ' Always works on DV(0): removing a row from the table also drops it from the
                ' view, so the view shrinks until it is empty. Stepping an index forward would
                ' skip rows.
                While DV.Count > 0
                    If NBulto <> ExtraeCampo(DV(0).Row.Item("NBultoGeneral"), 0, True) Then
                        NBulto = ExtraeCampo(DV(0).Row.Item("NBultoGeneral"), 0, True)
                    End If
                    ' Pending quantities are returned while the row is still in the table and
                    ' readable.
                    DevolverArticulosPendientesBultos(DV(0).Row)
                    Aplicacion.dsProyecto.ArticulosCajasPalet.Rows.Remove(DV(0).Row)
                End While
                Aplicacion.dsProyecto.ArticulosCajasPalet.AcceptChanges()
                Call CargarTablaBultos()
                ' RenumerarBultos rebuilds the table from the grid, so the grid must be reloaded
                ' without the deleted rows first. The article grid is reloaded last so it shows
                ' the returned quantities.
                Call RenumerarBultos()
                Call CargarTablaArticulosPedido()
            End If
        Else
            MsgBox("Debe seleccionar como mínimo una fila de bulto para poder eliminar", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub btnImprimirBultos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimirBultos.Click
        ImprimirEtiquetasVistaBultos(False, TiposDatosEtiquetas.ImagenEtiqueta)
    End Sub

    ''' <summary>
    ''' Produces labels for the selected bultos. DatosEtiqueta writes an XML file. ImagenEtiqueta
    ''' either exports a PDF (PDF=True) or prints directly to a printer the user picks.
    ''' </summary>
    Private Sub ImprimirEtiquetasVistaBultos(ByVal PDF As Boolean, ByVal TipoDatosEtiquetas As TiposDatosEtiquetas)
        Dim DV As DataView
        Dim dtDatosGBulto As DataTable
        Dim GRowBulto As DataGridViewRow
        Dim NBulto As Integer
        Dim FilasBultos As String
        Dim FilaBulto As DataRow
        Dim ConSerie As Boolean
        Dim DatosImp As DatosImpresiones
        NBulto = -1
        ConSerie = False
        FilasBultos = ""
        If dgBultos.SelectedRows.Count <= 0 Then
            If TipoDatosEtiquetas = TiposDatosEtiquetas.DatosEtiqueta Then
                MsgBox("Seleccione una o mas filas para generar el XML de los bultos seleccionados", MsgBoxStyle.Information)
            Else
                MsgBox("Seleccione una o mas filas para imprimir los bultos seleccionados", MsgBoxStyle.Information)
            End If
        Else
            'Obtener la lista de los bultos sobre los que se actuará
            For Each GRowBulto In dgBultos.SelectedRows
                If NBulto <> GRowBulto.Cells(cNBultoBultos.Name).Value Then
                    NBulto = GRowBulto.Cells(cNBultoBultos.Name).Value
                    If FilasBultos.Length <= 0 Then
                        FilasBultos = CStr(NBulto)
                    Else
                        FilasBultos &= ", " & CStr(NBulto)
                    End If
                End If
            Next
            'Obtener los datos de los bultos seleccionados en la tabla ArticulosCajasPalet del DsProyecto
            DV = New DataView(Aplicacion.dsProyecto.ArticulosCajasPalet, "NBultoGeneral IN(" & FilasBultos & ")", "NBultoGeneral", DataViewRowState.CurrentRows)
            dtDatosGBulto = DV.ToTable
            NBulto = -1
            'Comprobar si alguno de los bultos seleccionados tiene números de serie sin asignar
            For Each FilaBulto In dtDatosGBulto.Rows
                ' Printing is blocked if any row needs a serial number (ConNSerie, which defaults
                ' to True when empty) but has an empty NSerie.
                If ExtraeCampo(FilaBulto.Item("NSerie"), "", True) = "" And ExtraeCampo(FilaBulto.Item("ConNSerie"), True, True) = True Then
                    ConSerie = True
                End If
            Next
            If ConSerie = True Then
                MsgBox("Hay números de serie por asignar en alguno de los bultos seleccionados." & vbCrLf & "Revise los números de serie coloreados en rojo.", MsgBoxStyle.Information)
            Else
                'Si no se imprime en PDF preguntar la impresora
                If PDF = False And TipoDatosEtiquetas = TiposDatosEtiquetas.ImagenEtiqueta Then
                    ' The printer dialog is shown only for direct printing. Cancelling leaves the
                    ' method before the progress panel appears.
                    Impresora.PrinterSettings = New System.Drawing.Printing.PrinterSettings
                    If Impresora.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
                End If
                DatosImp = New DatosImpresiones
                PanelProgreso2.Visible = True
                If TipoDatosEtiquetas = TiposDatosEtiquetas.DatosEtiqueta Then
                    lblProgreso2.Text = "Generando XML de Etiquetas de Bulto"
                Else
                    lblProgreso2.Text = "Generando Impresión de Etiquetas de Bulto"
                End If
                pbProgreso2.Value = 0
                ' The progress bar counts table rows, not bultos, so it advances once per article
                ' row, even for rows of a bulto already generated.
                pbProgreso2.Maximum = dtDatosGBulto.Rows.Count
                NBulto = -1
                'Recorremos los Bultos (filas de la tabla ArticulosCajasPalet)
                For Each FilaBulto In dtDatosGBulto.Rows
                    'Comprobar si tenemos un bulto nuevo en la lista
                    If NBulto <> ExtraeCampo(FilaBulto.Item("NBultoGeneral"), 0, True) Then
                        NBulto = ExtraeCampo(FilaBulto.Item("NBultoGeneral"), 0, True)
                        'Generamos las etiquetas de cada uno de los bultos
                        GenerarEtiquetaBulto(CInt(ExtraeCampo(FilaBulto.Item("NPalet"), 0, True)), CInt(ExtraeCampo(FilaBulto.Item("NBulto"), 0, True)), CInt(ExtraeCampo(FilaBulto.Item("NBultoGeneral"), 0, True)), True, DatosImp, TipoDatosEtiquetas)
                    End If
                    pbProgreso2.Value += 1
                    Application.DoEvents()
                Next
                'Una vez generadas las lineas del XML de las etiquetas en el DS DatosImpresiones 
                'Si no hay datos salir.
                If DatosImp.Bulto.Rows.Count > 0 Then
                    Dim dtBultos As DataTable
                    ' The label rows filled into DatosImp.Bulto are sorted by NBultoLista before
                    ' being saved or bound to the report.
                    DV = New DataView(DatosImp.Bulto, "", "NBultoLista", DataViewRowState.CurrentRows)
                    dtBultos = DV.ToTable
                    If TipoDatosEtiquetas = TiposDatosEtiquetas.DatosEtiqueta Then
                        If sfdGuardarEtiquetasXML.ShowDialog = Windows.Forms.DialogResult.OK Then
                            dtBultos.WriteXml(sfdGuardarEtiquetasXML.FileName, XmlWriteMode.WriteSchema)
                        End If
                    Else
                        'Si hemos generado expresamente para imprimir
                        'Inicializar el reporte de Bultos
                        Dim TBultos As New rptEtiquetasBultos
                        'Si vamos a imprimir directamente (no a PDF), imprimimos en la impresora elegida y ajustamos los márgenes a 0
                        If PDF = False Then
                            TBultos.PrintOptions.PrinterName = Impresora.PrinterSettings.PrinterName
                            TBultos.Refresh()
                            ' Margins are set to zero after the printer name is set and the report
                            ' refreshed.
                            TBultos.PrintOptions.ApplyPageMargins(New CrystalDecisions.Shared.PageMargins(0, 0, 0, 0))
                        End If
                        'Cargar el origen de datos (tabla bultos) dentro del reporte exportar o imprimir dependiendo de la acción elegida
                        TBultos.SetDataSource(dtBultos)
                        If PDF = True Then
                            If sfdGuardarPDF.ShowDialog = Windows.Forms.DialogResult.OK Then
                                TBultos.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, sfdGuardarPDF.FileName)
                            End If
                        Else
                            ' Prints one uncollated copy. Start and end pages of 0 print all
                            ' pages.
                            TBultos.PrintToPrinter(1, False, 0, 0)
                        End If
                    End If
                End If
                PanelProgreso2.Visible = False
            End If
        End If
    End Sub

#End Region

#Region "GestionarBultos"

    ''' <summary>
    ''' Assigns the selected bultos to a new or existing palet, or removes them from their palet,
    ''' after which RenumerarBultos compacts all palet numbers.
    ''' </summary>
    Private Sub btnAsignarPalets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAsignarPalets.Click
        If dgBultos.SelectedRows.Count <= 0 Then
            MsgBox("Seleccione una o mas filas para asignar los bultos seleccionados a un palé.", MsgBoxStyle.Information)
        Else
            Dim Dlg As dlgAsignarPalet
            Dim GRowBulto As DataGridViewRow
            Dim DV As DataView
            Dim NBulto As Integer
            Dim FilasBultos As String
            Dim ConSerie As Boolean
            Dim j As Integer
            Dim NPalet As Integer
            Dim k, l As Integer
            Dlg = New dlgAsignarPalet
            Dlg.Owner = Me
            If Dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                NBulto = -1
                ConSerie = False
                FilasBultos = ""
                For Each GRowBulto In dgBultos.SelectedRows
                    If NBulto <> GRowBulto.Cells(cNBultoBultos.Name).Value Then
                        NBulto = GRowBulto.Cells(cNBultoBultos.Name).Value
                        If FilasBultos.Length <= 0 Then
                            FilasBultos = CStr(NBulto)
                        Else
                            FilasBultos &= ", " & CStr(NBulto)
                        End If
                    End If
                Next
                DV = New DataView(Aplicacion.dsProyecto.ArticulosCajasPalet, "NBultoGeneral IN(" & FilasBultos & ")", "NBultoGeneral", DataViewRowState.CurrentRows)
                If Dlg.opDesasignarPalet.Checked = True Then
                    For k = 0 To DV.Count - 1
                        ' -1 is the palet value for bultos with no palet. RenumerarBultos later
                        ' displays it as "-".
                        DV(k).Row.Item("NPalet") = -1
                    Next
                ElseIf Dlg.opAsignarPalet.Checked = True Then
                    If Dlg.opNuevoPalet.Checked = True Then
                        'Obtenemos un número de palet nuevo a partir del mayor número de bulto de la tabla
                        NPalet = ExtraeCampo(Aplicacion.dsProyecto.ArticulosCajasPalet.Compute("max(NBultoGeneral)", ""), 0, True) + 1
                        If NPalet <= 0 Then NPalet = 1
                        For j = 0 To DV.Count - 1
                            DV(j).Row.Item("NPalet") = NPalet
                        Next
                    ElseIf Dlg.opPaletExistente.Checked = True Then
                        For l = 0 To DV.Count - 1
                            ' Every selected row gets the number typed in the dialog.
                            ' RenumerarBultos then maps it to a sequential palet number.
                            DV(l).Row.Item("NPalet") = CInt(Dlg.txtNPalet.Text)
                        Next
                    End If
                End If
                Call CargarTablaBultos()
                Call RenumerarBultos()
            End If
        End If
    End Sub
#End Region

#Region "Procedimientos Privados"

    ''' <summary>
    ''' Clears ArticulosCajasPalet and rebuilds it from dgBultos in display order, renumbering
    ''' palets, bultos within each palet, and general bulto numbers from 1. It assumes rows of the
    ''' same palet and the same bulto are next to each other in the grid. A group that appears again
    ''' later is counted as a new one.
    ''' </summary>
    Private Sub RenumerarBultos()
        Dim Fila As DataGridViewRow
        Dim NPalet As Integer
        Dim NBultoPalet As Integer
        Dim NBulto As Integer
        Dim NPaletAnterior As Integer
        Dim NBultoAnterior As Integer
        NPalet = 0
        NBultoPalet = 0
        NBulto = 0
        ' -2 can never match a cell value read with the "-1" fallback, so the first row always
        ' starts a new palet group.
        NPaletAnterior = -2
        NBultoAnterior = -1
        Aplicacion.dsProyecto.ArticulosCajasPalet.Rows.Clear()
        For Each Fila In dgBultos.Rows
            'Renumeramos los Palets si el nPalet es superior a 0 y distinto de -1
            If CInt(TextoNumerico(CStr(Fila.Cells(cNPaletBultos.Name).Value), "-1")) <> NPaletAnterior Then
                ' A positive palet value gets the next sequential number. Zero, negative or
                ' non-numeric values (such as "-") become -1, meaning no palet.
                If CInt(TextoNumerico(CStr(Fila.Cells(cNPaletBultos.Name).Value), "-1")) > 0 Then
                    NPalet += 1
                Else
                    NPalet = -1
                End If
                NPaletAnterior = CInt(TextoNumerico(CStr(Fila.Cells(cNPaletBultos.Name).Value), "-1"))
                ' The per-palet bulto counter restarts at each palet change and is raised again
                ' when the next bulto starts.
                NBultoPalet = 0
            End If
            'Renumeramos el Nº de Bulto (general) dentro del palet
            If NBultoAnterior <> Fila.Cells(cNBultoBultos.Name).Value Then
                ' For example, palets [5,5,9] with bultos [3,3,7] become palets [1,1,2], general
                ' bultos [1,1,2] and per-palet bultos [1,1,1].
                NBulto += 1
                NBultoPalet += 1
                NBultoAnterior = Fila.Cells(cNBultoBultos.Name).Value
            End If
            If NPalet < 0 Then
                Fila.Cells(cNPaletBultos.Name).Value = "-"
            Else
                Fila.Cells(cNPaletBultos.Name).Value = CStr(NPalet)
            End If
            Fila.Cells(cNBultoPaletBultos.Name).Value = NBultoPalet
            Fila.Cells(cNBultoBultos.Name).Value = NBulto
            ' The row is added using the renumbered values, the same ones just written to the
            ' grid, so the table and the grid stay in step. NPalet is stored as -1 for bultos with
            ' no palet.
            Aplicacion.dsProyecto.ArticulosCajasPalet.AddArticulosCajasPaletRow(NPalet, NBultoPalet, CStr(Fila.Cells(cNAdjudicacionBultos.Name).Value), CStr(Fila.Cells(cNLoteBultos.Name).Value), CStr(Fila.Cells(cNArticuloBultos.Name).Value), CStr(Fila.Cells(cNomArticuloBultos.Name).Value), CInt(Fila.Cells(cNBultoLoteBultos.Name).Value), CInt(Fila.Cells(cTotalBultosLoteBultos.Name).Value), CInt(Fila.Cells(cIDBultos.Name).Value), CStr(Fila.Cells(cElementoBultos.Name).Value), CStr(Fila.Cells(cNSerieBultos.Name).Value), CBool(Fila.Cells(cConNSerieBultos.Name).Value), NBulto, CStr(Fila.Cells(cTipoArticuloBultos.Name).Value))
        Next
    End Sub

#End Region

End Class
