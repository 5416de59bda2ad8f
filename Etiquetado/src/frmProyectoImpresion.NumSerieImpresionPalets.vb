' Loads a semicolon-separated serial-number file into the shared ArticulosCajasPalet table, then
' rebuilds the bulto or palet grid from it. Also removes selected bultos from the palet tree and
' prints palet or bulto labels. Each print path checks the selection and its colour warnings, may
' ask for a printer, fills a DatosImpresiones dataset through GenerarEtiquetasPalet or
' GenerarEtiquetaBulto, and sorts the rows with a DataView. It then writes XML, exports a PDF or
' sends a Crystal report to the printer. The printer is chosen through the Impresora dialog, and
' later steps read its PrinterSettings, so the dialog must run before a report is printed.
Imports System.Xml
Imports CrystalDecisions.Shared
Imports System.Text
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmProyectoImpresion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for confirmation only when either grid already holds data; answering No leaves
    ''' everything untouched.
    ''' </summary>
    Private Sub btnBuscarNumSerie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarNumSerie.Click
        If dgBultos.Rows.Count > 0 Or dgPalets.Nodes.Count > 0 Then
            If MsgBox("¿Está seguro de cargar el archivo especificado y eliminar los datos actuales?", MsgBoxStyle.YesNo) = vbNo Then Exit Sub

        End If
        ' Set when any serial number had a '|' removed, so the user gets one notice after the
        ' whole file is read rather than one per line.
        Dim caracterEspecial As Boolean = False
        If ofdNumSerie.ShowDialog = Windows.Forms.DialogResult.OK Then
            If System.IO.File.Exists(ofdNumSerie.FileName) Then
                Try
                    ' The table is emptied before the extension and headers are checked, so a file
                    ' rejected later still leaves the table empty.
                    Aplicacion.dsProyecto.ArticulosCajasPalet.Rows.Clear()
                    lblRutaNumSerie.Text = ofdNumSerie.FileName
                    ' Mid is 1-based, so starting at Length-3 takes the last four characters; for
                    ' "C:\a.csv" (length 8) it starts at 5 and yields ".csv". Upper-casing makes
                    ' ".csv" and ".CSV" both match.
                    If Mid(lblRutaNumSerie.Text, lblRutaNumSerie.Text.Length - 3).ToUpper = ".CSV" Then
                        ' Using closes the file on every path, a rejected header or a short line too.
                        Using sr As New System.IO.StreamReader(lblRutaNumSerie.Text, System.Text.Encoding.Default)
                        ' Leemos la cabecera. 
                        Dim linea As String
                        ' The first line must be the general header, the second its values, the
                        ' third the article header, and every later line one article.
                        Dim campos() As String

                        ' Procesamos la cabecera
                        linea = sr.ReadLine
                        ' InStr only requires the expected column names to appear somewhere in the
                        ' upper-cased line, so extra columns around them pass. An empty file makes
                        ' ReadLine return Nothing, and ToUpper then throws into the Catch below.
                        If InStr(linea.ToUpper, "EXPEDIENTE;NPROVEEDOR;NOMBREPROVEEDOR;TIPOPROVEEDOR;DESTINO") > 0 Then
                            ' Values are taken by position, not by header name. A line with fewer
                            ' than five fields throws after some labels may already have been
                            ' updated.
                            linea = sr.ReadLine
                            campos = linea.Split(";")
                            lblExpediente.Text = campos(0)
                            lblNEmpresa.Text = campos(1)
                            lblNomEmpresa.Text = campos(2)
                            lblTipoProveedor.Text = campos(3)
                            lblDestino.Text = campos(4)
                            ' The sixth field is optional; when it is missing, lbIDExpediente
                            ' keeps whatever text it had before.
                            If campos.GetLength(0) > 5 Then
                                lbIDExpediente.Text = campos(5)
                            End If

                            ' Leemos los datos de articulos
                            linea = sr.ReadLine

                            ' Procesamos la cabecera
                            If InStr(linea.ToUpper, "NBULTOGENERAL;NPALET;NBULTOPALET;NBULTOLOTE;TOTALBULTOSLOTE;NADJUDICACION;NLOTE;NARTICULO;TIPOARTICULO;NOMBREARTICULO;UNIDADENBULTO;ELEMENTO;NSERIE") > 0 Then
                                ' Mientras no lleguemos a la última línea del fichero (los artículos) 
                                While Not sr.EndOfStream
                                    ' Leemos la línea siguiente. 
                                    linea = sr.ReadLine
                                    ' Analizamos la linea. 
                                    campos = linea.Split(";")
                                    'Caracteres especiales
                                    If InStr(campos(12), "|") > 0 Then
                                        ' Removes every '|' anywhere in the serial, e.g. "AB|12"
                                        ' becomes "AB12".
                                        campos(12) = Replace(campos(12), "|", "")
                                        caracterEspecial = True
                                    End If
                                    ' File columns are reordered into the row arguments: NPALET,
                                    ' NBULTOPALET, NADJUDICACION, NLOTE, NARTICULO,
                                    ' NOMBREARTICULO, NBULTOLOTE, TOTALBULTOSLOTE, UNIDADENBULTO,
                                    ' ELEMENTO and NSERIE, then an assigned flag, then
                                    ' NBULTOGENERAL and TIPOARTICULO. The flag is True only when
                                    ' the cleaned serial is non-empty, so a serial of just "|"
                                    ' counts as unassigned. A line with fewer than 13 fields,
                                    ' including a blank trailing line, throws at the serial check;
                                    ' the Catch reports it and rows added so far stay in the
                                    ' table.
                                    Aplicacion.dsProyecto.ArticulosCajasPalet.AddArticulosCajasPaletRow(campos(1), campos(2), campos(5), campos(6), campos(7), campos(9), campos(3), campos(4), campos(10), campos(11), campos(12), IIf(campos(12) <> "", True, False), campos(0), campos(8))
                                End While
                                sr.Close()

                                ' Only the grid for the view picked by the radio button is rebuilt
                                ' from the freshly filled table.
                                If opVistaBultos.Checked Then
                                    CargarTablaBultos()
                                Else
                                    CargarTablaPalets()
                                End If

                                If caracterEspecial Then
                                    MsgBox("Se han encontrado caracteres especiales como el caracter '|' en alguno de los números de serie y han sido eliminados", MsgBoxStyle.Information)

                                End If
                                MsgBox("El archivo ha sido cargado correctamente. Revise que los datos sean correctos antes de imprimir las etiquetas", MsgBoxStyle.Information)
                            Else
                                MsgBox("Error cargando archivo de Números de serie: La cabecera de datos de palés, bultos y artículos no existe o es incorrecta.", MsgBoxStyle.Exclamation)
                            End If
                        Else
                            MsgBox("Error cargando archivo de Números de serie: La cabecera de datos generales no existe o es incorrecta.", MsgBoxStyle.Exclamation)
                        End If
                        End Using


                    ElseIf Mid(lblRutaNumSerie.Text, lblRutaNumSerie.Text.Length - 3).ToUpper = ".XLS" Then
                    End If
                Catch ex As Exception
                    ' Any failure while reading or parsing lands here, including missing lines and
                    ' short field lists.
                    MsgBox("Error cargando archivo de Números de serie: " & ex.Message & vbCrLf & "Revise que el archivo tenga el formato apropiado.", MsgBoxStyle.Exclamation)
                End Try


            Else
                MsgBox("El archivo indicado no existe", MsgBoxStyle.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works in two passes: selected bultos are collected first and removed from the tree
    ''' afterwards, so the SelectedRows collection being enumerated does not change mid-loop.
    ''' </summary>
    Private Sub mnuEliminarBultos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEliminarBultos.Click
        If MsgBox("¿Está seguro de eliminar todos los bultos seleccionados?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim nodosEliminados() As AdvancedDataGridView.TreeGridNode
            For Each fila As DataGridViewRow In dgPalets.SelectedRows
                Dim NodoBulto As AdvancedDataGridView.TreeGridNode = dgPalets.GetNodeForRow(fila)
                ' Selected palet rows are skipped; only rows whose element type is "Bulto" are
                ' handled.
                If NodoBulto.Selected And NodoBulto.Cells(cTipoElementoPalets.Name).Value = "Bulto" Then

                    ' Both helpers receive the node while it is still attached to its palet,
                    ' before it is removed from the tree further down.
                    DevolverArticulosPendientes(NodoBulto)
                    EliminarDatosTablaPalets(NodoBulto)

                    If Not nodosEliminados Is Nothing Then
                        ' Grows the array by one: the new upper bound equals the old length, e.g.
                        ' length 2 becomes bounds 0 to 2 (length 3), and the new node goes into
                        ' the last slot.
                        ReDim Preserve nodosEliminados(0 To nodosEliminados.GetLength(0))
                    Else
                        ReDim nodosEliminados(0 To 0)
                    End If
                    nodosEliminados(nodosEliminados.GetLength(0) - 1) = NodoBulto
                End If
            Next
            If Not nodosEliminados Is Nothing Then
                Dim nodoPadre As AdvancedDataGridView.TreeGridNode
                For i As Integer = 0 To nodosEliminados.GetLength(0) - 1
                    ' The parent is kept before removal so the palet can still be recoloured once
                    ' its child is gone.
                    nodoPadre = nodosEliminados(i).Parent
                    ' Finds the palet by its index among the top-level nodes, which relies on
                    ' every bulto sitting directly under a top-level palet.
                    dgPalets.Nodes(nodosEliminados(i).Parent.Index).Nodes.Remove(nodosEliminados(i))
                    ' Recolours the palet after each removal so its warning colour reflects the
                    ' serials of the bultos left in it.
                    ColorNumsSeriePalet(nodoPadre)
                Next

            End If


            ' Renumbering and reloading the article table run even when no bulto was removed.
            RenumerarPalets()
            CargarTablaArticulosPedido()
        End If
    End Sub

    ''' <summary>
    ''' Marks every top-level palet node; child bulto nodes are not selected.
    ''' </summary>
    Private Sub mnuSeleccionarTodosPalets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSeleccionarTodosPalets.Click
        For Each fila As AdvancedDataGridView.TreeGridNode In dgPalets.Nodes
            fila.Selected = True
        Next
    End Sub
    ''' <summary>
    ''' Imprime las etiquetas de palés.
    ''' </summary>
    Private Sub btnImprimirPalet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimirPalet.Click
        ImprimirEtiquetas(False, TiposDatosEtiquetas.ImagenEtiqueta)
    End Sub
    ''' <summary>
    ''' Imprime las etiquetas de palés.
    ''' </summary>
    Private Sub mnuImprimirEtiquetasPalet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImprimirEtiquetasPalet.Click
        ' Same call as the palet print button, so both entry points behave identically.
        ImprimirEtiquetas(False, TiposDatosEtiquetas.ImagenEtiqueta)
    End Sub
    ''' <summary>
    ''' Imprime las etiquetas de bultos. Las muestra agrupadas dentro de su palé.
    ''' </summary>
    Private Sub mnuImprimirEtiquetasBulto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImprimirEtiquetasBulto.Click
        ' Works from the selected bulto rows, not from palets, unlike the palet entry points.
        ImprimirEtiquetaBultos(False, TiposDatosEtiquetas.ImagenEtiqueta)
    End Sub
    ''' <summary>
    ''' Any selected palet whose background is not LightGreen, including one never coloured, blocks
    ''' the whole print with a single message. Colours are compared by name.
    ''' </summary>
    Private Sub ImprimirEtiquetas(ByVal PDF As Boolean, ByVal TipoDatosEtiquetas As TiposDatosEtiquetas)
        Dim hayPalets As Boolean = False
        Dim hayAvisos As Boolean = False
        For Each nodo As AdvancedDataGridView.TreeGridNode In dgPalets.Nodes
            If nodo.Selected Then
                hayPalets = True
                If nodo.DefaultCellStyle.BackColor.Name <> Color.LightGreen.Name Then
                    hayAvisos = True
                End If
            End If
        Next
        If hayAvisos Then
            MsgBox("Hay números de serie por asignar en alguno de los palés seleccionados." & vbCrLf & "Revise los palés coloreados en rojo o amarillo.", MsgBoxStyle.Information)

        Else

            If hayPalets Then
                ' The dialog decides between palet labels and labels for every bulto inside the
                ' selected palets.
                Dim selectorImpresion As New dlgImpresionEtiquetas
                selectorImpresion.Owner = Me
                If selectorImpresion.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Configuración por defecto de la impresora.
                    Impresora.PrinterSettings = New Printing.PrinterSettings
                    ' The printer is reset to the default settings first; the dialog is shown only
                    ' for direct printing of label images, so PDF and XML output skip it.
                    ' Cancelling stops before any label is generated.
                    If PDF = False And TipoDatosEtiquetas = TiposDatosEtiquetas.ImagenEtiqueta Then
                        If Impresora.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

                    End If
                    If selectorImpresion.opPalets.Checked Then
                        EtiquetasPalet(PDF, TipoDatosEtiquetas)
                    Else
                        EtiquetasBultoPalet(PDF, TipoDatosEtiquetas)
                    End If

                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' The progress maximum is the number of selected rows, and each selected row advances it by
    ''' one, bultos included, so the bar ends full.
    ''' </summary>
    Private Sub EtiquetasPalet(ByVal PDF As Boolean, ByVal TipoDatosEtiquetas As TiposDatosEtiquetas)
        Dim datosEtiquetas As New DatosImpresiones
        PanelProgreso.Visible = True
        If TipoDatosEtiquetas = TiposDatosEtiquetas.DatosEtiqueta Then
            lblProgreso.Text = "Generando XML de Etiquetas de Palé"
        Else
            lblProgreso.Text = "Generando Impresión de Etiquetas de Palé"
        End If
        pbProgreso.Value = 0
        pbProgreso.Maximum = dgPalets.SelectedRows.Count
        If dgPalets.Nodes.Count > 0 Then

            Dim TotalPalets As Integer
            ' Only the first top-level node is checked: when its palet number is zero or less it
            ' is left out of the total. For example, five nodes whose first is numbered 0 give
            ' TotalPalets = 4, which is passed to every palet label.
            If dgPalets.Nodes(0).Cells(cNPaletPalets.Name).Value <= 0 Then
                TotalPalets = dgPalets.Nodes.Count - 1
            Else
                TotalPalets = dgPalets.Nodes.Count
            End If
            For Each fila As DataGridViewRow In dgPalets.SelectedRows
                Dim NodoCajaPalet As AdvancedDataGridView.TreeGridNode = dgPalets.GetNodeForRow(fila)
                ' A row must be a selected palet with a number above zero; the non-positive node
                ' counted out of the total above gets no label either.
                If NodoCajaPalet.Selected And NodoCajaPalet.Cells(cTipoElementoPalets.Name).Value = "Palet" And NodoCajaPalet.Cells(cNPaletPalets.Name).Value > 0 Then
                    GenerarEtiquetasPalet(NodoCajaPalet, TotalPalets, datosEtiquetas, TipoDatosEtiquetas)

                End If
                pbProgreso.Value = pbProgreso.Value + 1
                ' DoEvents lets the progress bar repaint during the loop, but it also processes
                ' any other pending UI input.
                Application.DoEvents()
            Next
            If datosEtiquetas.Palet.Rows.Count > 0 Then
                ' The sorted view copied through ToTable puts labels in palet-number order,
                ' whatever order the rows were selected in.
                Dim vistaEtiquetas As New DataView(datosEtiquetas.Palet, "", "NPalet", DataViewRowState.CurrentRows)
                Dim tablaEtiqueta As DataTable = vistaEtiquetas.ToTable
                If TipoDatosEtiquetas = TiposDatosEtiquetas.DatosEtiqueta Then
                    If sfdGuardarEtiquetasXML.ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' WriteSchema embeds the table schema, so the XML can be read back with
                        ' its column types.
                        tablaEtiqueta.WriteXml(sfdGuardarEtiquetasXML.FileName, XmlWriteMode.WriteSchema)

                    End If
                Else
                    Dim rptEtiquetas As New rptEtiquetasPalets
                    If PDF = False Then
                        ' Zero margins and the chosen printer are applied only for direct
                        ' printing; a PDF export uses the report's own settings.
                        rptEtiquetas.PrintOptions.PrinterName = Impresora.PrinterSettings.PrinterName
                        rptEtiquetas.Refresh()
                        rptEtiquetas.PrintOptions.ApplyPageMargins(New CrystalDecisions.Shared.PageMargins(0, 0, 0, 0))
                    End If

                    rptEtiquetas.SetDataSource(tablaEtiqueta)
                    If PDF Then
                        If sfdGuardarPDF.ShowDialog = Windows.Forms.DialogResult.OK Then
                            rptEtiquetas.ExportToDisk(ExportFormatType.PortableDocFormat, sfdGuardarPDF.FileName)
                        End If
                    Else
                        ' Prints one copy, uncollated; start and end page 0 print every page.
                        rptEtiquetas.PrintToPrinter(1, False, 0, 0)
                    End If
                End If
            End If
        End If
        ' Hidden on every normal exit, including when the tree has no nodes.
        PanelProgreso.Visible = False
    End Sub

    ''' <summary>
    ''' Every child bulto of each selected palet is labelled, whether or not the bulto itself is
    ''' selected. The caller checked only the palets' colours, not the bultos'.
    ''' </summary>
    Private Sub EtiquetasBultoPalet(ByVal PDF As Boolean, ByVal TipoDatosEtiquetas As TiposDatosEtiquetas)
        Dim datosEtiquetas As New DatosImpresiones
        PanelProgreso.Visible = True
        If TipoDatosEtiquetas = TiposDatosEtiquetas.DatosEtiqueta Then
            lblProgreso.Text = "Generando XML de Etiquetas de Bulto"
        Else
            lblProgreso.Text = "Generando Impresión de Etiquetas de Bulto"
        End If
        pbProgreso.Value = 0
        pbProgreso.Maximum = dgPalets.SelectedRows.Count
        For Each fila As DataGridViewRow In dgPalets.SelectedRows
            Dim NodoCajaPalet As AdvancedDataGridView.TreeGridNode = dgPalets.GetNodeForRow(fila)
            If NodoCajaPalet.Selected And NodoCajaPalet.Cells(cTipoElementoPalets.Name).Value = "Palet" Then
                For Each nodoBulto As AdvancedDataGridView.TreeGridNode In NodoCajaPalet.Nodes
                    ' The palet and bulto numbers are read by column index and passed through
                    ' ExtraeCampo before reaching GenerarEtiquetaBulto.
                    GenerarEtiquetaBulto(ExtraeCampo(nodoBulto.Cells(cNPaletPalets.Index).Value, 0, True), ExtraeCampo(nodoBulto.Cells(cNCajaPalets.Index).Value, 0, True), 0, False, datosEtiquetas, TipoDatosEtiquetas)
                Next
            End If
            pbProgreso.Value = pbProgreso.Value + 1
            Application.DoEvents()
        Next
        If datosEtiquetas.Bulto.Rows.Count > 0 Then
            ' Sorting by NPalet then NBulto groups labels by palet, with bultos in order inside
            ' each one.
            Dim vistaEtiquetas As New DataView(datosEtiquetas.Bulto, "", "NPalet,NBulto", DataViewRowState.CurrentRows)
            Dim tablaEtiqueta As DataTable = vistaEtiquetas.ToTable
            If TipoDatosEtiquetas = TiposDatosEtiquetas.DatosEtiqueta Then
                If sfdGuardarEtiquetasXML.ShowDialog = Windows.Forms.DialogResult.OK Then
                    tablaEtiqueta.WriteXml(sfdGuardarEtiquetasXML.FileName, XmlWriteMode.WriteSchema)

                End If
            Else
                Dim rptEtiquetas As New rptEtiquetasBultos
                If PDF = False Then
                    rptEtiquetas.PrintOptions.PrinterName = Impresora.PrinterSettings.PrinterName
                    rptEtiquetas.Refresh()
                    rptEtiquetas.PrintOptions.ApplyPageMargins(New CrystalDecisions.Shared.PageMargins(0, 0, 0, 0))
                End If
                rptEtiquetas.SetDataSource(tablaEtiqueta)
                If PDF Then
                    If sfdGuardarPDF.ShowDialog = Windows.Forms.DialogResult.OK Then
                        rptEtiquetas.ExportToDisk(ExportFormatType.PortableDocFormat, sfdGuardarPDF.FileName)
                    End If
                Else
                    rptEtiquetas.PrintToPrinter(1, False, 0, 0)
                End If
            End If
        End If
        PanelProgreso.Visible = False
    End Sub

    ''' <summary>
    ''' Unlike the palet path, no choice dialog is shown. Only selected bulto nodes are considered,
    ''' and a single one not coloured LightGreen blocks all printing.
    ''' </summary>
    Private Sub ImprimirEtiquetaBultos(ByVal PDF As Boolean, ByVal TipoDatosEtiquetas As TiposDatosEtiquetas)
        Dim hayBultos As Boolean = False
        Dim hayAvisos As Boolean = False
        For Each nodoPalet As AdvancedDataGridView.TreeGridNode In dgPalets.Nodes
            For Each nodobulto As AdvancedDataGridView.TreeGridNode In nodoPalet.Nodes
                If nodobulto.Selected Then
                    hayBultos = True
                    If nodobulto.DefaultCellStyle.BackColor.Name <> Color.LightGreen.Name Then
                        hayAvisos = True
                    End If
                End If
            Next
        Next
        If hayAvisos Then
            MsgBox("Hay números de serie por asignar en alguno de los bultos seleccionados." & vbCrLf & "Revise los bultos coloreados en rojo o amarillo.", MsgBoxStyle.Information)

        Else

            If hayBultos Then
                ' The printer dialog runs before any label data is built, so cancelling leaves the
                ' progress panel hidden and nothing generated.
                If PDF = False And TipoDatosEtiquetas = TiposDatosEtiquetas.ImagenEtiqueta Then
                    ' Configuración por defecto de la impresora.
                    Impresora.PrinterSettings = New Printing.PrinterSettings
                    If Impresora.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

                End If
                Dim dstDatosArticulos As New DatosImpresiones
                PanelProgreso.Visible = True
                If TipoDatosEtiquetas = TiposDatosEtiquetas.DatosEtiqueta Then
                    lblProgreso.Text = "Generando XML de Etiquetas de Bulto"
                Else
                    lblProgreso.Text = "Generando Impresión de Etiquetas de Bulto"
                End If
                pbProgreso.Value = 0
                ' Progress counts every selected row, selected palets included, even though only
                ' bulto rows produce labels.
                pbProgreso.Maximum = dgPalets.SelectedRows.Count
                For Each fila As DataGridViewRow In dgPalets.SelectedRows
                    Dim NodoCajaPalet As AdvancedDataGridView.TreeGridNode = dgPalets.GetNodeForRow(fila)
                    ' Selected palet rows are skipped here; their bultos are labelled only if they
                    ' are selected themselves.
                    If NodoCajaPalet.Selected And NodoCajaPalet.Cells(cTipoElementoPalets.Name).Value = "Bulto" Then
                        GenerarEtiquetaBulto(ExtraeCampo(NodoCajaPalet.Cells(cNPaletPalets.Index).Value, 0, True), ExtraeCampo(NodoCajaPalet.Cells(cNCajaPalets.Index).Value, 0, True), 0, False, dstDatosArticulos, TipoDatosEtiquetas)
                    End If
                    pbProgreso.Value = pbProgreso.Value + 1
                    Application.DoEvents()
                Next
                If dstDatosArticulos.Bulto.Rows.Count > 0 Then
                    Dim vistaEtiquetas As New DataView(dstDatosArticulos.Bulto, "", "NPalet,NBulto", DataViewRowState.CurrentRows)
                    Dim tablaEtiqueta As DataTable = vistaEtiquetas.ToTable

                    If TipoDatosEtiquetas = TiposDatosEtiquetas.DatosEtiqueta Then
                        If sfdGuardarEtiquetasXML.ShowDialog = Windows.Forms.DialogResult.OK Then
                            tablaEtiqueta.WriteXml(sfdGuardarEtiquetasXML.FileName, XmlWriteMode.WriteSchema)

                        End If
                    Else
                        Dim rptEtiquetas As New rptEtiquetasBultos
                        If PDF = False Then
                            rptEtiquetas.PrintOptions.PrinterName = Impresora.PrinterSettings.PrinterName
                            rptEtiquetas.Refresh()
                            rptEtiquetas.PrintOptions.ApplyPageMargins(New CrystalDecisions.Shared.PageMargins(0, 0, 0, 0))
                        End If
                        rptEtiquetas.SetDataSource(tablaEtiqueta)
                        If PDF Then
                            If sfdGuardarPDF.ShowDialog = Windows.Forms.DialogResult.OK Then
                                rptEtiquetas.ExportToDisk(ExportFormatType.PortableDocFormat, sfdGuardarPDF.FileName)
                            End If
                        Else
                            rptEtiquetas.PrintToPrinter(1, False, 0, 0)
                        End If
                    End If
                End If
                ' Hidden only inside this branch; when no bulto is selected, the panel was never
                ' shown.
                PanelProgreso.Visible = False

            End If
        End If
    End Sub


End Class
