''' <summary>
''' Tests the label test form: the compression round trip and the PDF417 content it produces, a
''' pallet report written to a print folder, scanner reads compared with the compressed text, and
''' filling a printer template. Environment variables set outside these tests name the print folder,
''' the serial device and the printer output file. Escanear writes bytes to the serial device, then
''' calls the form's private handler on the UI thread and waits up to two seconds for txtSerie to
''' fill. The scanner test keeps one form open across several EnUI calls, so its state carries from
''' one read to the next.
''' </summary>
Public Class PruebasTests
    ''' <summary>
    ''' Three CRLF-separated lines of semicolon-separated ASCII fields, 53 characters in all.
    ''' </summary>
    Private Const Texto As String = "EXP-1;P01;Proveedor Uno" & vbCrLf & "Monitor;SN001" & vbCrLf & "Monitor;SN002"

    ''' <summary>An empty text makes the round trip too.</summary>
    <Theory>
    <InlineData(Texto)>
    <InlineData("")>
    Public Sub Boton1ComprimeYCompruebaLaVuelta(ByVal Enviado As String)
        EnUI(Sub()
                 Dim f As Etiquetado.frmPruebasEtiquetado = Abrir("frmPruebasEtiquetado")
                 f.txtEnviado.Text = Enviado
                 Responder(DialogResult.OK)
                 f.Button1.PerformClick()
                 Assert.Equal(New String() {"Es Identica"}, Avisos.ToArray())
                 ' Both labels hold the length in characters, before and after the round trip: 53
                 ' for Texto, 0 for the empty text.
                 Assert.Equal(CStr(Enviado.Length), f.lblPrevia.Text)
                 Assert.Equal(CStr(Enviado.Length), f.lblDescomprimida.Text)
                 ' Header "#CAB#n#" + CR, then n characters as "~x" and two hex digits each.
                 Dim cabecera As String = "#CAB#" & f.lblComprimida.Text & "#" & vbCr
                 Dim datos As String = f.PdF417.DataToEncode
                 Assert.StartsWith(cabecera, datos)
                 Dim hexa As String = datos.Substring(cabecera.Length)
                 ' Each compressed byte takes four characters, "~x" and two hex digits, so 10
                 ' bytes give 40 characters.
                 Assert.Equal(CInt(f.lblComprimida.Text) * 4, hexa.Length)
                 Dim bytes(hexa.Length \ 4 - 1) As Byte
                 For i As Integer = 0 To bytes.Length - 1
                     Assert.Equal("~x", hexa.Substring(i * 4, 2))
                     ' Parses each two-digit pair as base 16, after checking that its "~x" prefix
                     ' comes first.
                     bytes(i) = Convert.ToByte(hexa.Substring(i * 4 + 2, 2), 16)
                 Next
                 ' Decompressing the parsed bytes with GZIP2 must give back the sent text, which
                 ' ties the escaped payload to the count in the header.
                 Assert.Equal(Enviado, Text.Encoding.ASCII.GetString(New Etiquetado.GZIP2().DecompressByte(bytes)))
                 ' The control paints the header and the compressed bytes.
                 Dim imagen As New Bitmap(f.PdF417.Width, f.PdF417.Height)
                 f.PdF417.DrawToBitmap(imagen, New Rectangle(0, 0, imagen.Width, imagen.Height))
                 ' ZXing decodes the painted barcode; TryHarder makes it search the image more
                 ' thoroughly.
                 Dim leido = New ZXing.BarcodeReader() With {.Options = New ZXing.Common.DecodingOptions With {.TryHarder = True}}.Decode(imagen)
                 ' The reader returns the raw bytes as characters, not the "~x" escapes, so the
                 ' expected text is the header followed by the bytes read as text.
                 Assert.Equal(cabecera & Text.Encoding.GetEncoding(28591).GetString(bytes), leido.Text)
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Boton2ImprimeLaEtiquetaDePalet()
        Dim carpeta As String = Environment.GetEnvironmentVariable("ETIQUETADO_PRINT_DIR")
        Directory.CreateDirectory(carpeta)
        ' Files already in the folder are noted first, so only the one this click writes is
        ' counted.
        Dim antes As String() = Directory.GetFiles(carpeta, "*_rptEtiquetaPalet_*")
        EnUI(Sub()
                 Dim f As Etiquetado.frmPruebasEtiquetado = Abrir("frmPruebasEtiquetado")
                 f.Button2.PerformClick()
                 f.Close()
             End Sub)
        Dim nuevos = Directory.GetFiles(carpeta, "*_rptEtiquetaPalet_*").Except(antes).ToArray()
        Assert.Single(nuevos)
        Dim d As New DataSet
        d.ReadXml(nuevos(0))
        Dim fila As DataRow = d.Tables("Palet").Rows(0)
        ' The first Palet row must carry the expected expedient number.
        Assert.Equal("1234/2008/1234", fila("NExpediente"))
        ' The DataMatrix image travels as JPEG bytes.
        Using imagen As Image = Image.FromStream(New MemoryStream(CType(fila("Etiqueta1"), Byte())))
            Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, imagen.RawFormat.Guid)
        End Using
    End Sub

    <Fact>
    Public Sub Boton1AvisaSiLaVueltaNoDaElTexto()
        ' Each character must fit in one byte; one that does not comes back changed.
        EnUI(Sub()
                 Dim f As Etiquetado.frmPruebasEtiquetado = Abrir("frmPruebasEtiquetado")
                 ' One OK acknowledges the single warning.
                 f.txtEnviado.Text = "Año ñandú 中文"
                 Responder(DialogResult.OK)
                 f.Button1.PerformClick()
                 Assert.Equal(New String() {"No es igual"}, Avisos.ToArray())
                 f.Close()
             End Sub)
    End Sub

    ''' <summary>Puts the bytes on the port, as the scanner would, and calls the handler as the
    ''' DataReceived event would (Mono never raises it).</summary>
    Private Sub Escanear(ByVal f As Etiquetado.frmPruebasEtiquetado, ByVal bytes() As Byte)
        ' The variable names the device the bytes are written to; the 300 ms pause gives them time
        ' to reach the port before the handler reads.
        Using s As New FileStream(Environment.GetEnvironmentVariable("COM2_SCANNER"), FileMode.Open, FileAccess.Write)
            s.Write(bytes, 0, bytes.Length)
        End Using
        Thread.Sleep(300)
        EnUI(Sub()
                 ' The handler is non-public, so it is found by reflection and called with
                 ' SerialPort1 as the sender and Nothing as the event arguments.
                 f.GetType().GetMethod("SerialPort1_DataReceived", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {f.SerialPort1, Nothing})
                 Dim limite As Date = Now.AddSeconds(2)
                 ' Pumps UI messages until txtSerie has text or two seconds pass, so any update
                 ' the handler posts to the form is applied before the checks.
                 Do While f.txtSerie.Text.Length = 0 AndAlso Now < limite
                     Application.DoEvents()
                     Thread.Sleep(20)
                 Loop
             End Sub)
    End Sub

    <Fact>
    Public Sub ElEscanerLlegaATxtSerieYCoincideConLoComprimido()
        ' Declared outside so the later EnUI calls and Escanear all work on the same form.
        Dim f As Etiquetado.frmPruebasEtiquetado = Nothing
        EnUI(Sub()
                 f = Abrir("frmPruebasEtiquetado")
                 f.txtEnviado.Text = Texto
                 Responder(DialogResult.OK)
                 f.Button1.PerformClick()
                 ' No answers are prepared, so a dialog raised by the first scan would show up in
                 ' Avisos.
                 Responder()
             End Sub)
        Escanear(f, Text.Encoding.ASCII.GetBytes("SN001"))
        Assert.Empty(Avisos)
        EnUI(Sub()
                 Assert.Equal("SN001", f.txtSerie.Text)
                 f.Button3.PerformClick()
                 ' Button3 clears txtSerie, so the next match counts only what arrives after it.
                 Assert.Equal("", f.txtSerie.Text)
             End Sub)
        ' The PDF417 code as the scanner reads it, header and compressed text, in two reads: the match needs
        ' all that came since Button3.
        Dim datos() As Byte = New Etiquetado.GZIP2().CompressByte(Text.Encoding.ASCII.GetBytes(Texto))
        Dim comprimido() As Byte = Text.Encoding.ASCII.GetBytes("#CAB#" & datos.Length & "#" & vbCr).Concat(datos).ToArray()
        ' Ten bytes stop partway through the code, so no message is expected until the rest
        ' arrives.
        Escanear(f, comprimido.Take(10).ToArray())
        Assert.Empty(Avisos)
        ' OK is prepared only now, for the message the second read should raise.
        EnUI(Sub() Responder(DialogResult.OK))
        Escanear(f, comprimido.Skip(10).ToArray())
        Assert.Equal(New String() {"Data Matrix Correcto"}, Avisos.ToArray())
        EnUI(Sub() f.Close())
    End Sub

    <Fact>
    Public Sub ImprimirEtiquetaPaletEnviaLaPlantillaRellena()
        Dim plantilla As String = Path.Combine(Path.GetTempPath(), "plantilla_palet.txt")
        ' A template with a "*DATOS DATAMATRIX*" placeholder line and an XRB line whose last field
        ' is "00".
        File.WriteAllText(plantilla, "^Q50,3" & vbCrLf & "V00,20,L,Codigo" & vbCrLf & "XRB100,50,4,0,00" & vbCrLf & "*DATOS DATAMATRIX*" & vbCrLf & "AT,10,10,0,0,^V00" & vbCrLf & "E" & vbCrLf)
        Dim salida As String = Environment.GetEnvironmentVariable("EZTTNT_OUTPUT")
        ' The output file grows with each print, so its starting length marks where this print
        ' begins.
        Dim antes As Long = If(File.Exists(salida), New FileInfo(salida).Length, 0)
        EnUI(Sub()
                 Dim f As Etiquetado.frmPruebasEtiquetado = Abrir("frmPruebasEtiquetado")
                 Responder()
                 f.ImprimirEtiquetaPalet(plantilla, "PALET 1/2 0001")
                 Assert.Empty(Avisos)
                 f.Close()
             End Sub)
        Dim enviado As String
        ' ReadWrite sharing lets the file be read while a writer may still hold it open.
        Using s As New FileStream(salida, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            s.Position = antes
            enviado = New StreamReader(s).ReadToEnd()
        End Using
        ' The placeholder line becomes the text, the XRB field becomes 14 (the length of "PALET
        ' 1/2 0001"), "^V00" is dropped from the AT line, and every line ends in CR LF.
        Assert.Equal("^Q50,3" & vbCr & vbLf & "V00,20,L,Codigo" & vbCr & vbLf & "XRB100,50,4,0,14" & vbCr & vbLf & "PALET 1/2 0001" & vbCr & vbLf & "AT,10,10,0,0," & vbCr & vbLf & "E" & vbCr & vbLf, enviado)
    End Sub

    <Theory>
    <InlineData("no_existe.txt", Nothing, "No se encuentra el archivo de etiqueta")>
    <InlineData("plantilla_corta.txt", "/no/existe/ezttnt.txt", "La impresora de etiquetas está apagada o no se han configurado correctamente las comunicaciones")>
    Public Sub ImprimirEtiquetaPaletAvisaSinPlantillaOSinImpresora(ByVal Nombre As String, ByVal Salida As String, ByVal Aviso As String)
        Dim plantilla As String = Path.Combine(Path.GetTempPath(), Nombre)
        ' Only the printer-off case writes a template; the missing-template case expects no file
        ' of that name in the temp folder.
        If Salida IsNot Nothing Then File.WriteAllText(plantilla, "E" & vbCrLf)
        Dim antes As String = Environment.GetEnvironmentVariable("EZTTNT_OUTPUT")
        ' The printer stand-in cannot open this output, so isready answers 0 as a printer off.
        If Salida IsNot Nothing Then Environment.SetEnvironmentVariable("EZTTNT_OUTPUT", Salida)
        Try
            EnUI(Sub()
                     Dim f As Etiquetado.frmPruebasEtiquetado = Abrir("frmPruebasEtiquetado")
                     Responder(DialogResult.OK)
                     f.ImprimirEtiquetaPalet(plantilla, "X")
                     Assert.Equal(New String() {Aviso}, Avisos.ToArray())
                     f.Close()
                 End Sub)
        Finally
            ' Restores the output variable even when an assertion fails, so later tests print to
            ' the configured file.
            Environment.SetEnvironmentVariable("EZTTNT_OUTPUT", antes)
        End Try
    End Sub
End Class
