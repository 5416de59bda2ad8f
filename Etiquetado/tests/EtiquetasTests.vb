''' <summary>
''' Prints pallet and box labels from a project built out of Datos/numserie.csv and checks what
''' comes out. Cargar builds the form, optionally after saving the project, editing its XML and
''' reopening it. Imprimir finds the single report file that appears in ETIQUETADO_PRINT_DIR. Tabla,
''' Leer and Descomprimir turn that file, the PDF and the XML outputs back into rows, barcode text
''' and the decompressed label text. The tests compare these with TextoPalet1 and TextoBulto3. They
''' also cover missing lots, missing serials, which must block every label path, and a large pallet
''' whose compressed text is split across several DataMatrix chunks and label rows.
''' </summary>
Public Class EtiquetasTests
    ''' <summary>
    ''' A single-byte encoding maps each byte to one character and back, so compressed bytes can
    ''' travel through the strings the barcodes hold.
    ''' </summary>
    Private Shared ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)
    Private Shared ReadOnly Impresos As String = Environment.GetEnvironmentVariable("ETIQUETADO_PRINT_DIR")
    Private Shared ReadOnly Csv As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Datos", "numserie.csv")
    ' Pallet 1 of Datos/numserie.csv as GenerarEtiquetasPalet writes it before compressing.
    Private Const TextoPalet1 As String = "#G#|P01|EXP-1|A|1|77" & vbCr & "#L#" & vbCr & "1|1|2" & vbCr & "2|2|2" & vbCr &
        "#A#|ADJ1|1|0012/A|E1" & vbCr & "1|SN001" & vbCr & "1|SN002" & vbCr & "2|SN003" & vbCr & "#F#"
    ' Box 3 (pallet 2, box 1), with its "#CB#" length header, as GenerarEtiquetaBulto builds it.
    Private Const TextoBulto3 As String = "#CB#057#" & vbCr & "#G#|P01|EXP-1|A|1|1|1|77" & vbCr & "#A#|ADJ1|2|0034/B|E2" & vbCr & "1|SN004" & vbCr & "#F#" & vbCr

    ''' <summary>Opens the project screen with the serials loaded; Cambio, if given, edits the XML of the saved project, which is then opened.</summary>
    Friend Shared Function Cargar(ByVal Csv As String, ByVal VistaPalets As Boolean, Optional ByVal Cambio As Func(Of String, String) = Nothing) As Etiquetado.frmProyectoImpresion
        Dim f As Etiquetado.frmProyectoImpresion = Abrir("frmProyectoImpresion")
        ' A new project enables editing; the path and the three OKs answer the dialogs of the
        ' serial-file load in automatic mode.
        f.btnNuevo.PerformClick()
        f.opModoAutomatico.PerformClick()
        Responder(Csv, DialogResult.OK, DialogResult.OK, DialogResult.OK)
        f.btnBuscarNumSerie.PerformClick()
        If Cambio IsNot Nothing Then
            Dim proyecto As String = Temporal("proyecto_sin_serie.xml")
            f.txtNombre.Text = "Etiquetas"
            Responder(proyecto)
            ' The project has no file path yet, so GuardarProyecto opens the save dialog, which
            ' the queued path answers and which sets the form's path.
            f.btnGuardar.PerformClick()
            File.WriteAllText(proyecto, Cambio(File.ReadAllText(proyecto)))
            ' Because the project now has a path, btnBuscar first asks to close it, hence the Yes
            ' before the file to open; CargarDatos then reads the edited XML into a fresh DataSet.
            Responder(DialogResult.Yes, proyecto)
            f.btnBuscar.PerformClick()
        End If
        ' CargarDatos fills only the grid of the view selected at load time, so the pallet view is
        ' switched to afterwards.
        If VistaPalets Then f.opVistaPalets.PerformClick()
        Return f
    End Function

    Private Shared Function Temporal(ByVal Nombre As String) As String
        ' Stale output from an earlier run is deleted, since File.Delete does nothing when the
        ' file is absent.
        File.Delete(Path.Combine(Path.GetTempPath(), Nombre))
        Return Path.Combine(Path.GetTempPath(), Nombre)
    End Function

    ''' <summary>Clicks with the answers given and returns the one report file printed into ETIQUETADO_PRINT_DIR.</summary>
    Private Shared Function Imprimir(ByVal Clic As Action, ByVal ParamArray Respuestas() As Object) As String
        ' The folder is listed before and after the click, and Assert.Single fails unless exactly
        ' one new file appeared.
        Dim antes As String() = Directory.GetFiles(Impresos)
        Responder(Respuestas)
        Clic()
        Return Assert.Single(Directory.GetFiles(Impresos).Except(antes))
    End Function

    Private Shared Function Tabla(ByVal Archivo As String) As DataTable
        Dim ds As New DataSet
        ds.ReadXml(Archivo)
        Return ds.Tables(0)
    End Function

    ''' <summary>The barcode text of the JPEG as it is written.</summary>
    Private Shared Function Leer(ByVal Jpeg As Byte()) As String
        ' TryHarder makes the decoder search harder; Decode returns Nothing when it finds no
        ' barcode, which the tests use to check that a slot is blank.
        Dim r = New ZXing.BarcodeReader() With {.Options = New ZXing.Common.DecodingOptions With {.TryHarder = True}}.Decode(New Bitmap(New MemoryStream(Jpeg)))
        Return If(r Is Nothing, Nothing, r.Text)
    End Function

    Private Shared Function Descomprimir(ByVal Datos As Byte()) As String
        Return Latin1.GetString(New Etiquetado.GZIP2().DecompressByte(Datos))
    End Function

    ''' <summary>Answers dlgImpresionEtiquetas: the pallets' own labels, or those of their boxes.</summary>
    Private Shared Function Aceptar(Optional ByVal BultosDePalets As Boolean = False) As Action(Of Form)
        Return Sub(d)
                   ' Checked selects the labels of the pallet's boxes; unchecked keeps the
                   ' pallet's own labels.
                   CType(d, Etiquetado.dlgImpresionEtiquetas).opBultosPalets.Checked = BultosDePalets
                   CType(d, Etiquetado.dlgImpresionEtiquetas).btnAceptar.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Accepts whatever dialog comes next through its AcceptButton.
    ''' </summary>
    Private Shared ReadOnly Impresora As Action(Of Form) = Sub(d) d.AcceptButton.PerformClick()

    <Fact>
    Public Sub EtiquetasDePaletImpresoraPDFyXML()
        Dim pdf As String = Temporal("etiquetas_palet.pdf"), xml As String = Temporal("etiquetas_palet.xml")
        EnUI(Sub()
                 Dim f = Cargar(Csv, True)
                 f.dgPalets.Nodes(0).Selected = True
                 Dim impreso As String = Imprimir(AddressOf f.btnImprimirPalet.PerformClick, Aceptar(), Impresora)
                 Responder(Aceptar(), pdf)
                 f.btnImprimirPaletPDF.PerformClick()
                 Responder(Aceptar(), xml)
                 f.btnGenerarXMLEtiquetasPalet.PerformClick()
                 ' Zero pending answers shows that each click consumed exactly the answers queued
                 ' for it.
                 Assert.Equal(0, Pendientes)
                 Cerrar(f)
                 Assert.Contains("rptEtiquetasPalets", impreso)
                 Dim fila As DataRow = Assert.Single(Tabla(impreso).Rows.Cast(Of DataRow))
                 Assert.Equal(New Object() {"P01 Proveedor Uno", "EXP-1", "2", 1, "2", "1/1"}, New Object() {fila!Empresa, fila!NExpediente, fila!NBultosPalet, fila!NPalet, fila!NPalets, fila!NEtiqueta})
                 ' The PDF path carries the same image bytes as the printed report.
                 Assert.Equal(CType(fila!Etiqueta1, Byte()), CType(Tabla(pdf).Rows(0)!Etiqueta1, Byte()))
                 ' The DataMatrix holds the header, the compressed text as bytes, and a CR; the XML the same bytes.
                 Dim leido As String = Leer(CType(fila!Etiqueta1, Byte()))
                 Assert.Equal(Latin1.GetString(CType(Tabla(xml).Rows(0)!Etiqueta1, Byte())), leido)
                 ' The header before the compressed part is 31 characters and a final CR follows
                 ' it, so its length minus 32 is the compressed length written in the four-digit
                 ' field.
                 Dim cabecera As String = "#CAB#" & (leido.Length - 32).ToString("0000") & "#1|P01|EXP-1|11|01|77" & vbCr
                 Assert.StartsWith(cabecera, leido)
                 ' The text between the header and the final CR decompresses to the pallet text
                 ' exactly.
                 Assert.Equal(TextoPalet1, Descomprimir(Latin1.GetBytes(leido.Substring(cabecera.Length, leido.Length - cabecera.Length - 1))))
                 ' All of the pallet fits in one chunk, so the second slot holds no readable code.
                 Assert.Null(Leer(CType(fila!Etiqueta2, Byte())))
             End Sub)
    End Sub

    <Fact>
    Public Sub EtiquetasDeBultosDesdeLaVistaPalets()
        EnUI(Sub()
                 Dim f = Cargar(Csv, True)
                 f.dgPalets.ClearSelection()
                 f.dgPalets.Nodes(1).Selected = True
                 ' Pallet 2 printed with its boxes' labels and its single box printed from the
                 ' menu must give the same one-row report.
                 Dim dePalet As String = Imprimir(AddressOf f.btnImprimirPalet.PerformClick, Aceptar(True), Impresora)
                 f.dgPalets.ClearSelection()
                 f.dgPalets.Nodes(1).Nodes(0).Selected = True
                 Dim deBulto As String = Imprimir(AddressOf f.mnuImprimirEtiquetasBulto.PerformClick, Impresora)
                 Cerrar(f)
                 For Each impreso As String In {dePalet, deBulto}
                     Assert.Contains("rptEtiquetasBultos", impreso)
                     Dim fila As DataRow = Assert.Single(Tabla(impreso).Rows.Cast(Of DataRow))
                     ' The serials column ends each serial with CRLF.
                     Assert.Equal(New Object() {"ADJ1", "2", "0034/B Teclado", "SN004" & vbCrLf, 2, 1}, New Object() {fila!NAdjudicacion, fila!NLote, fila!Articulos, fila!NumerosSerie, fila!NPalet, fila!NBulto})
                     ' Box barcodes are read back as plain text, with no decompression, unlike
                     ' pallet barcodes.
                     Assert.Equal(TextoBulto3, Leer(CType(fila!Etiqueta, Byte())))
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub EtiquetasDeBultosDesdeLaVistaBultos()
        Dim pdf As String = Temporal("etiquetas_bultos.pdf"), xml As String = Temporal("etiquetas_bultos.xml")
        EnUI(Sub()
                 Dim f = Cargar(Csv, False)
                 f.btnSeleccionarTodoBultos.PerformClick()
                 Dim impreso As String = Imprimir(AddressOf f.btnImprimirBultos.PerformClick, Impresora)
                 Responder(pdf)
                 f.btnImprimirBultosPDF.PerformClick()
                 Responder(xml)
                 f.btnGenerarXMLEtiquetasBultos.PerformClick()
                 Assert.Equal(0, Pendientes)
                 Cerrar(f)
                 Dim filas = Tabla(impreso).Rows.Cast(Of DataRow).ToList()
                 Dim datos = Tabla(xml).Rows.Cast(Of DataRow).ToList()
                 Assert.Equal(3, filas.Count)
                 Assert.Equal(3, Tabla(pdf).Rows.Count)
                 For i As Integer = 0 To 2
                     ' For each of the three boxes, the XML bytes equal the text read from the
                     ' printed barcode in the same row.
                     Assert.Equal(Latin1.GetString(CType(datos(i)!Etiqueta, Byte())), Leer(CType(filas(i)!Etiqueta, Byte())))
                 Next
                 ' The third row in box-view order is box 3, the first box of pallet 2.
                 Assert.Equal(TextoBulto3, Leer(CType(filas(2)!Etiqueta, Byte())))
             End Sub)
    End Sub

    ''' <summary>The pallet label lists each element once, "2" beside "12", and takes a box row with no lot (a project
    ''' file without NLote) as lot 0.</summary>
    <Fact>
    Public Sub LaEtiquetaDePaletListaCadaElementoAunSinLote()
        Dim csvElementos As String = Temporal("numserie_elementos.csv")
        Dim lineas() As String = File.ReadAllLines(Csv)
        ' Two of ADJ1's CSV lines get elements 12 and 2, leaving E1 on the rest.
        lineas(3) = lineas(3).Replace(";E1;", ";12;")
        lineas(4) = lineas(4).Replace(";E1;", ";2;")
        File.WriteAllLines(csvElementos, lineas, Encoding.Default)
        Dim xml As String = Temporal("etiquetas_elementos.xml")
        EnUI(Sub()
                 ' Removing the NLote elements makes the reloaded rows lotless.
                 Dim f = Cargar(csvElementos, True, Function(x) x.Replace("<NLote>1</NLote>", ""))
                 f.dgPalets.Nodes(0).Selected = True
                 Responder(Aceptar(), xml)
                 f.btnGenerarXMLEtiquetasPalet.PerformClick()
                 Cerrar(f)
                 ' The element list ends the articles text and names each element once, in this
                 ' order.
                 Assert.EndsWith(vbCrLf & "Elementos: 12, 2, E1", CStr(Assert.Single(Tabla(xml).Rows.Cast(Of DataRow))!Articulos))
             End Sub)
    End Sub

    ''' <summary>Box 2 of pallet 1 lacks its serial: every label path refuses, and nothing is printed.</summary>
    <Theory>
    <InlineData("palet", "palés")>
    <InlineData("bulto", "bultos")>
    <InlineData("vista", "bultos")>
    Public Sub SinNumerosDeSerieNoHayEtiquetas(ByVal Desde As String, ByVal Que As String)
        EnUI(Sub()
                 ' The "vista" case loads the box view; the others stay in the pallet view.
                 Dim f = Cargar(Csv, Desde <> "vista", Function(x) x.Replace("<NSerie>SN003</NSerie>", "<NSerie></NSerie>"))
                 Dim antes As Integer = Directory.GetFiles(Impresos).Length
                 ' One OK answers the refusal message.
                 Responder(DialogResult.OK)
                 Select Case Desde
                     Case "palet" : f.dgPalets.Nodes(0).Selected = True : f.btnImprimirPalet.PerformClick()
                     Case "bulto" : f.dgPalets.ClearSelection() : f.dgPalets.Nodes(0).Nodes(1).Selected = True : f.mnuImprimirEtiquetasBulto.PerformClick()
                     Case Else : f.btnSeleccionarTodoBultos.PerformClick() : f.btnImprimirBultos.PerformClick()
                 End Select
                 ' Only the message's first line is compared; the plural noun follows the path
                 ' taken.
                 Assert.Equal("Hay números de serie por asignar en alguno de los " & Que & " seleccionados.", Avisos.Single().Split(ChrW(13))(0))
                 ' The file count in the print folder is unchanged, so no report was written.
                 Assert.Equal(antes, Directory.GetFiles(Impresos).Length)
                 Cerrar(f)
             End Sub)
    End Sub

    ''' <summary>A pallet of 40 boxes of 5 units with 32-character serials: its compressed text needs five chunks of 1043
    ''' characters with their header, four to a label row. Each DataMatrix reads back, as written, as its chunk (one that
    ''' does not fit paints blank; one that keeps no white margin does not read), and together they decompress.</summary>
    <Fact>
    Public Sub LasEtiquetasDeUnPaletGrandeSeTrocean()
        ' A fixed seed keeps the random serials, and so the chunk sizes, the same on every run.
        Dim azar As New Random(3)
        ' The first three lines of the original CSV are kept ahead of the generated rows.
        Dim lineas As New StringBuilder(File.ReadAllText(Csv).Split(ChrW(10)).Take(3).Aggregate(Function(a, b) a & ChrW(10) & b) & ChrW(10))
        Dim texto As New StringBuilder("#G#|P01|EXP-1|A|1|77" & vbCr & "#L#" & vbCr)
        Dim series As New StringBuilder("#A#|ADJ1|1|0012/A|E1" & vbCr)
        For b As Integer = 1 To 40
            ' Each of the 40 boxes is box b of pallet 1's 40, as it appears in the #L# list of the
            ' expected text.
            texto.Append(b & "|" & b & "|40" & vbCr)
            For u As Integer = 1 To 5
                Dim serie As New String(Enumerable.Range(0, 32).Select(Function(x) "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"(azar.Next(36))).ToArray())
                ' Five units per box, each with a 32-character serial, is what pushes the
                ' compressed text past one chunk.
                lineas.Append(b & ";1;" & b & ";" & b & ";40;ADJ1;1;0012/A;A;Monitor;" & u & ";E1;" & serie & ChrW(10))
                series.Append(b & "|" & serie & vbCr)
            Next
        Next
        Dim csvGrande As String = Temporal("numserie_grande.csv")
        File.WriteAllText(csvGrande, lineas.ToString(), Encoding.Default)
        Dim xml As String = Temporal("etiquetas_grande.xml")
        EnUI(Sub()
                 Dim f = Cargar(csvGrande, True)
                 f.dgPalets.Nodes(0).Selected = True
                 Dim impreso As String = Imprimir(AddressOf f.btnImprimirPalet.PerformClick, Aceptar(), Impresora)
                 Responder(Aceptar(), xml)
                 f.btnGenerarXMLEtiquetasPalet.PerformClick()
                 Cerrar(f)
                 Dim datos = Tabla(xml).Rows.Cast(Of DataRow).ToList(), imagenes = Tabla(impreso).Rows.Cast(Of DataRow).ToList()
                 ' Five chunks at four per row need two label rows, numbered 1/2 and 2/2.
                 Assert.Equal(New String() {"1/2", "2/2"}, datos.Select(Function(d) CStr(d!NEtiqueta)))
                 Dim comprimido As New List(Of Byte)
                 For k As Integer = 0 To 4
                     ' Chunk k sits in row k \ 4 at slot k Mod 4 + 1; k = 4, for example, is slot
                     ' 1 of the second row.
                     Dim trozo As String = Latin1.GetString(CType(datos(k \ 4)("Etiqueta" & (k Mod 4 + 1)), Byte()))
                     Assert.Equal(trozo, Leer(CType(imagenes(k \ 4)("Etiqueta" & (k Mod 4 + 1)), Byte())))
                     Dim cabecera As String = trozo.Substring(0, trozo.IndexOf(vbCr) + 1)
                     ' The header names the slot then the row, "12" for k = 4, and carries 05 here
                     ' where the single-chunk test has 01.
                     Assert.Equal("#CAB#" & (trozo.Length - cabecera.Length - 1).ToString("0000") & "#1|P01|EXP-1|" & (k Mod 4 + 1) & (k \ 4 + 1) & "|05|77" & vbCr, cabecera)
                     ' Every chunk but the last fills the 1043 characters.
                     If k < 4 Then Assert.Equal(1043, trozo.Length)
                     ' Stripping each header and final CR and joining the parts in order rebuilds
                     ' the compressed bytes.
                     comprimido.AddRange(Latin1.GetBytes(trozo.Substring(cabecera.Length, trozo.Length - cabecera.Length - 1)))
                 Next
                 ' The decompressed result is the general and box lines, then the serials, then
                 ' the "#F#" ending.
                 Assert.Equal(texto.ToString() & series.ToString() & "#F#", Descomprimir(comprimido.ToArray()))
             End Sub)
    End Sub
End Class
