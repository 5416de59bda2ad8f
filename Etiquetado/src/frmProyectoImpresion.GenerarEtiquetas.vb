' Builds the printable label data for pallets and single boxes of a shipment and adds it as rows
' to a DatosImpresiones dataset. Both builders read header fields from the form's labels and item
' rows from Aplicacion.dsProyecto.ArticulosCajasPalet, and write them as text made of #G#, #L#,
' #A# and #F# sections. TipoDatosEtiqueta then chooses between keeping that text as bytes and
' turning it into barcode images. Pallet text is compressed and split over several Data Matrix
' symbols, placed four to a dataset row, while box text goes into one PDF417 symbol.
' CodigoDataMatrix draws each symbol through the form's DataMatrix control and trims its white
' border.
Imports System.IO
Imports AdvancedDataGridView

Partial Public Class frmProyectoImpresion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one Palet row to dsImp for every four chunks of this pallet's encoded content; Nodo is
    ''' the pallet node of the tree grid and its child nodes are its boxes.
    ''' </summary>
    Private Sub GenerarEtiquetasPalet(ByVal Nodo As TreeGridNode, ByVal TotalPalets As Integer, ByRef dsImp As DatosImpresiones, ByVal TipoDatosEtiqueta As TiposDatosEtiquetas)
        Dim Etiq As String = ""
        Dim Cajas As Integer
        Dim Etiq1 As String
        Dim Etiq2 As String
        Dim CadenaArticulos As String = ""
        Dim CadenaElementos As String = ""
        Dim bExcluido As Boolean = False
        Dim NEmpresa As String = lblNEmpresa.Text
        Dim NomEmpresa As String = lblNomEmpresa.Text
        Dim NumExpediente As String = lblExpediente.Text
        Dim IDExpediente As String = lbIDExpediente.Text
        Dim NumPalet As String
        Dim TipoProveedor As String = lblTipoProveedor.Text

        NumPalet = Nodo.Cells(cNPaletPalets.Index).Value

        ' The child count is printed on every row as the pallet's box count.
        Cajas = Nodo.Nodes.Count
        Etiq1 = ""
        Etiq2 = ""
        CadenaArticulos = ""
        CadenaElementos = ""

        ' A pallet with no boxes adds nothing to dsImp.
        If Nodo.Nodes.Count > 0 Then
            Etiq += "#G#|" & NEmpresa & "|" & NumExpediente & "|" & TipoProveedor & "|" & NumPalet & "|" & IDExpediente & vbCr
            Etiq += "#L#" & vbCr

            For Each Node As TreeGridNode In Nodo.Nodes
                ' One line per box: box number, box number within its lot and total boxes in that
                ' lot.
                Etiq += CStr(ExtraeCampo(Node.Cells(cNCajaPalets.Index).Value, 0, True)) & "|" & CStr(ExtraeCampo(Node.Cells(cNBultoLotePalets.Index).Value, 0, True)) & "|" & CStr(ExtraeCampo(Node.Cells(cTotalBultosLotePalets.Index).Value, 0, True)) & vbCr
            Next
            ' The sort keeps each adjudication, lot, article and element together, so a change in
            ' any of them starts a new #A# block; ID orders the rows within a block.
            Dim DvDatos As New DataView(Aplicacion.dsProyecto.ArticulosCajasPalet, "NPalet='" & Nodo.Cells(cNPaletPalets.Name).Value & "'", "NAdjudicacion,NLote,NArticulo,NElemento,NBulto,ID", DataViewRowState.CurrentRows)
            Dim dtDatos As DataTable = DvDatos.ToTable
            If dtDatos.Rows.Count > 0 Then
                Dim NumAdjudicacion, NumArticulo, NumElemento As String
                Dim oRow As DataRow
                Dim NumLoteC As Integer
                NumAdjudicacion = ""
                NumLoteC = -1
                NumArticulo = ""
                NumElemento = ""
                For Each oRow In dtDatos.Rows
                    ' Runs only when the grouping key changes, so the #A# header is written once
                    ' per block and the rows below it carry only box and serial.
                    If NumAdjudicacion <> ExtraeCampo(oRow("NAdjudicacion"), "", True) Or NumLoteC <> CInt(ExtraeCampo(oRow("NLote"), 0, True)) Or NumArticulo <> ExtraeCampo(oRow("NArticulo"), "", True) Or NumElemento <> ExtraeCampo(oRow("NElemento"), "", True) Then
                        If (NumAdjudicacion <> ExtraeCampo(oRow("NAdjudicacion"), "", True) Or NumLoteC <> CInt(ExtraeCampo(oRow("NLote"), 0, True)) Or NumArticulo <> ExtraeCampo(oRow("NArticulo"), "", True)) And CadenaArticulos.Length > 0 Then
                            bExcluido = True ' Si existen Pñalets con las Cajas mezcladas el Articulo y el Elemento tenemos que indicarlo en el Certificado
                        Else
                            ' The readable article text is taken only from a row whose box number
                            ' is 1.
                            If ExtraeCampo(oRow("NBulto"), "", True) = 1 Then
                                CadenaArticulos = "Adj: " & ExtraeCampo(oRow("NAdjudicacion"), "", True) & " Lote: " & ExtraeCampo(oRow("NLote"), "", True) & " Articulo: " & ExtraeCampo(oRow("NArticulo"), "", True) & " " & ExtraeCampo(oRow("NomArticulo"), "", True)
                            End If
                        End If
                        If ExtraeCampo(oRow("NElemento"), "", True) <> "" Then
                            ' Whole entries of the list are compared, so "2" is not found in "12".
                            If InStr(", " & CadenaElementos & ", ", ", " & ExtraeCampo(oRow("NElemento"), "", True) & ", ") <= 0 Then
                                CadenaElementos = CadenaElementos & IIf(CadenaElementos.Length > 0, ", ", "") & ExtraeCampo(oRow("NElemento"), "", True)
                            End If
                        End If

                        NumAdjudicacion = ExtraeCampo(oRow("NAdjudicacion"), "", True)
                        NumLoteC = CInt(ExtraeCampo(oRow("NLote"), 0, True))
                        NumArticulo = ExtraeCampo(oRow("NArticulo"), "", True)
                        NumElemento = ExtraeCampo(oRow("NElemento"), "", True)
                        Etiq += "#A#|" & NumAdjudicacion & "|" & NumLoteC & "|" & NumArticulo & "|" & NumElemento & vbCr
                    End If
                    ' Every row, new block or not, adds its box number and serial number.
                    Etiq += ExtraeCampo(oRow("NBulto"), "", True) & "|" & ExtraeCampo(oRow("NSerie"), "", True) & vbCr
                Next

            End If
            Etiq += "#F#"

            Dim oGZIP As New GZIP2
            ' The whole text is compressed before splitting, so each chunk is a slice of
            ' compressed data and the chunks must be joined in order before they can be read.
            Etiq = ASCIIE_String(oGZIP.CompressByte(ASCIIE_Bytes(Etiq)))
            Dim Pos As Integer = 1
            Dim PosTotal As Integer = 0
            Dim Bulto As Integer = 1
            Dim Palet As Integer = 1
            Dim Serie As Integer = 0
            ' First pass: it only counts the chunks into Serie, because every chunk header must
            ' carry the total before any chunk is built.
            Do While Pos <= Etiq.Length
                Dim Etiq0 As String
                ' The "00" placeholder is as wide as Serie.ToString("00") for totals up to 99, so
                ' this pass finds the same chunk size as the second one.
                Etiq0 = "#CAB#0000#" & NumPalet & "|" & NEmpresa & "|" & NumExpediente & "|" & Bulto & Palet & "|00|" & IDExpediente & vbCr
                Dim TamMaxCadena As Integer = (VarApli.TamañoDatamatrix - (Etiq0.Length + 1))

                Bulto += 1
                ' Bulto runs from 1 to 4 and then moves Palet on, giving each chunk its slot in a
                ' four-symbol row; the sixth chunk, for example, gets Bulto 2 and Palet 2, written
                ' together as "22".
                If Bulto > 4 Then
                    Palet += 1
                    Bulto = 1
                End If
                Pos += TamMaxCadena
                Serie += 1
            Loop
            Pos = 1
            Palet = 1
            Bulto = 1
            Dim Etiquetas() As String
            ' Second pass: builds each chunk, growing the array by one slot at a time.
            Do While Pos <= Etiq.Length
                If Etiquetas Is Nothing Then
                    ReDim Etiquetas(0)
                Else
                    ReDim Preserve Etiquetas(Etiquetas.GetLength(0))
                End If
                Dim Etiq0 As String
                Etiq0 = "#CAB#0000#" & NumPalet & "|" & NEmpresa & "|" & NumExpediente & "|" & Bulto & Palet & "|" & Serie.ToString("00") & "|" & IDExpediente & vbCr
                Dim TamMaxCadena As Integer = (VarApli.TamañoDatamatrix - (Etiq0.Length + 1))
                ' The header is rebuilt with the real chunk length in four digits; the last chunk
                ' is usually shorter than TamMaxCadena, and this field tells a reader how much
                ' data follows.
                Etiq0 = "#CAB#" & Mid(Etiq, Pos, TamMaxCadena).Length.ToString("0000") & "#" & NumPalet & "|" & NEmpresa & "|" & NumExpediente & "|" & Bulto & Palet & "|" & Serie.ToString("00") & "|" & IDExpediente & vbCr
                If TipoDatosEtiqueta = TiposDatosEtiquetas.DatosEtiqueta Then
                    Etiquetas(Etiquetas.GetLength(0) - 1) = Etiq0 & Mid(Etiq, Pos, TamMaxCadena) & vbCr
                Else
                    ' For images the chunk is hex-encoded with CadenaHexaDatamatrix before it is
                    ' drawn.
                    Etiquetas(Etiquetas.GetLength(0) - 1) = Etiq0 & CadenaHexaDatamatrix(Mid(Etiq, Pos, TamMaxCadena)) & vbCr
                End If
                Bulto += 1
                If Bulto > 4 Then
                    Palet += 1
                    Bulto = 1
                End If
                Pos += TamMaxCadena
            Loop
            Dim j As Integer = 1
            ' Rounds up to whole rows of four: 9 chunks give 9 \ 4 = 2 plus 1, so 3 rows numbered
            ' 1/3 to 3/3.
            Dim NumeroEtiquetas As Integer = Etiquetas.GetLength(0) \ 4
            If (Etiquetas.GetLength(0) Mod 4) <> 0 Then NumeroEtiquetas += 1
            For i As Integer = 0 To Etiquetas.GetLength(0) - 1 Step 4
                Dim Linea1, Linea2, Linea3, Linea4 As String
                Linea1 = Etiquetas(i)
                Linea2 = ""
                Linea3 = ""
                Linea4 = ""
                ' Slots past the last chunk stay empty; CodigoDataMatrix returns ImagenEnBlanco
                ' for an empty string.
                If i + 1 < Etiquetas.GetLength(0) Then Linea2 = Etiquetas(i + 1)
                If i + 2 < Etiquetas.GetLength(0) Then Linea3 = Etiquetas(i + 2)
                If i + 3 < Etiquetas.GetLength(0) Then Linea4 = Etiquetas(i + 3)
                Dim TextoArticulos As String = ""
                ' When the pallet mixes more than one adjudication, lot or article, the article
                ' text is left blank.
                If bExcluido = False Then
                    TextoArticulos = CadenaArticulos & IIf(CadenaElementos.Length > 0, vbCrLf & "Elementos: " & CadenaElementos, "")
                End If
                Dim bByteLinea1 As Byte()
                Dim bByteLinea2 As Byte()
                Dim bByteLinea3 As Byte()
                Dim bByteLinea4 As Byte()
                If TipoDatosEtiqueta = TiposDatosEtiquetas.DatosEtiqueta Then
                    bByteLinea1 = ASCIIE_Bytes(Linea1)
                    bByteLinea2 = ASCIIE_Bytes(Linea2)
                    bByteLinea3 = ASCIIE_Bytes(Linea3)
                    bByteLinea4 = ASCIIE_Bytes(Linea4)
                Else
                    bByteLinea1 = CodigoDataMatrix(Linea1)
                    bByteLinea2 = CodigoDataMatrix(Linea2)
                    bByteLinea3 = CodigoDataMatrix(Linea3)
                    bByteLinea4 = CodigoDataMatrix(Linea4)
                End If
                ' j/NumeroEtiquetas tells the printed row's place among the rows of this pallet.
                dsImp.Palet.AddPaletRow(NEmpresa & " " & NomEmpresa, NumExpediente, TextoArticulos, Cajas, CInt(NumPalet), TotalPalets, bByteLinea1, bByteLinea2, bByteLinea3, bByteLinea4, CStr(j) & "/" & CStr(NumeroEtiquetas))
                j += 1
            Next

        End If


    End Sub

    ''' <summary>
    ''' Adds one Bulto row to dsImp for one box, found either by its general box number or by its
    ''' pallet and its box number on that pallet.
    ''' </summary>
    Private Sub GenerarEtiquetaBulto(ByVal NPalet As Integer, ByVal NBultoPalet As Integer, ByVal NBultoGeneral As Integer, ByVal SinPalet As Boolean, ByRef dsImp As DatosImpresiones, ByVal TipoDatosEtiqueta As TiposDatosEtiquetas)
        Dim dvArticulosCajaPalets As DataView
        ' SinPalet selects the box by NBultoGeneral alone; otherwise NPalet and NBultoPalet must
        ' both match.
        If SinPalet = True Then
            dvArticulosCajaPalets = New DataView(Aplicacion.dsProyecto.ArticulosCajasPalet, "NBultoGeneral='" & NBultoGeneral & "'", "NAdjudicacion,NLote,NArticulo,NElemento,ID", DataViewRowState.CurrentRows)
        Else
            dvArticulosCajaPalets = New DataView(Aplicacion.dsProyecto.ArticulosCajasPalet, "NPalet='" & NPalet & "' AND NBulto='" & NBultoPalet & "'", "NAdjudicacion,NLote,NArticulo,NElemento,ID", DataViewRowState.CurrentRows)
        End If
        Dim dtArticulosCajaPalets As DataTable = dvArticulosCajaPalets.ToTable
        Dim Etiq As String = ""
        Dim Etiq1 As String = ""
        Dim Etiq2 As String = ""
        Dim NEmpresa As String = lblNEmpresa.Text
        Dim NomEmpresa As String = lblNomEmpresa.Text
        Dim NumExpediente As String = lblExpediente.Text
        Dim IDExpediente As String = lbIDExpediente.Text
        Dim AdjudicacionE As String = ""
        Dim LoteEnv As String = ""
        Dim ArticuloE As String = ""
        Dim NomArticuloE As String = ""
        Dim Elementos As String = ""
        Dim TipoProveedor As String = lblTipoProveedor.Text
        Dim Serie As Integer = 0
        Dim NumerosSerie As String = ""
        Dim NumElemento As Integer = 1
        Dim BultosLote As Integer = 0
        Dim TotalBultosLote As Integer = 0

        If dtArticulosCajaPalets.Rows.Count > 0 Then
            ' The lot counters come from the first row only; TextoNumerico and a default of 0
            ' cover empty or non-numeric values.
            BultosLote = CInt(TextoNumerico(ExtraeCampo(dtArticulosCajaPalets.Rows(0)("NBultoLote"), 0, True), "0"))
            TotalBultosLote = CInt(TextoNumerico(ExtraeCampo(dtArticulosCajaPalets.Rows(0)("TotalBultosLote"), 0, True), "0"))
            Dim oRow As DataRow
            For Each oRow In dtArticulosCajaPalets.Rows

                ' Same grouping as the pallet label: a new #A# header only when adjudication, lot,
                ' article or element changes, but here each row lists its ID instead of its box
                ' number.
                If AdjudicacionE <> ExtraeCampo(oRow("NAdjudicacion"), "", True) Or LoteEnv <> ExtraeCampo(oRow("NLote"), "", True) Or ArticuloE <> ExtraeCampo(oRow("NArticulo"), "", True) Or Elementos <> ExtraeCampo(oRow("NElemento"), "", True) Then
                    AdjudicacionE = ExtraeCampo(oRow("NAdjudicacion"), "", True)
                    LoteEnv = ExtraeCampo(oRow("NLote"), "", True)
                    ArticuloE = ExtraeCampo(oRow("NArticulo"), "", True)
                    NomArticuloE = ExtraeCampo(oRow("NomArticulo"), "", True)
                    Elementos = ExtraeCampo(oRow("NElemento"), "", True)
                    Etiq2 += "#A#|" & AdjudicacionE & "|" & LoteEnv & "|" & ArticuloE & "|" & Elementos & vbCr
                End If
                ' After the loop Serie holds the ID of the last row in sort order, and it goes
                ' into the #G# header and the dataset row.
                Serie = CInt(ExtraeCampo(oRow("ID"), 0, True))
                Etiq2 += ExtraeCampo(oRow("ID"), "", True) & "|" & ExtraeCampo(oRow("NSerie"), "", True) & vbCr
                ' Only non-empty serial numbers are collected for the printed list, one per line.
                If ExtraeCampo(oRow("NSerie"), "", True) <> "" Then
                    NumerosSerie += CStr(ExtraeCampo(oRow("NSerie"), "", True)) & vbCrLf
                    NumElemento += 1
                    If NumElemento > 2 Then NumElemento = 1
                End If

            Next
        End If


        ' With no matching rows the header is still written with Serie 0 and both lot counters 0,
        ' so a row is added even for an empty box.
        Etiq = "#G#|" & NEmpresa & "|" & NumExpediente & "|" & TipoProveedor & "|" & Serie & "|" & BultosLote & "|" & TotalBultosLote & "|" & IDExpediente & vbCr
        Etiq1 = Etiq & Etiq2 & "#F#"
        ' A three-digit length prefix of the uncompressed text, for example "#CB#250#" for 250
        ' characters.
        Etiq = "#CB#" & Etiq1.Length.ToString("000") & "#" & vbCr
        Dim bByte As Byte()
        If TipoDatosEtiqueta = TiposDatosEtiquetas.DatosEtiqueta Then
            bByte = ASCIIE_Bytes(Etiq & Etiq1 & vbCr)
        Else
            ' Only the data part is hex-encoded; the #CB# length prefix stays plain text.
            bByte = CodigoPDF417(Etiq & CadenaHexaDatamatrix(Etiq1) & vbCr)
        End If
        ' Adjudication, lot and article are those of the last block read, a negative NPalet is
        ' stored as 0, and the row count plus one numbers the rows in order of addition.
        dsImp.Bulto.AddBultoRow(NEmpresa & " " & NomEmpresa, NumExpediente, AdjudicacionE, LoteEnv, ArticuloE & " " & NomArticuloE, Serie, TotalBultosLote, BultosLote, bByte, IIf(NPalet < 0, 0, NPalet), NBultoPalet, NumerosSerie, dsImp.Bulto.Rows.Count + 1)


    End Sub

    ''' <summary>
    ''' Returns a JPEG of Cadena as drawn by the form's DataMatrix control, cropped to a five-pixel
    ''' white margin; on an empty string, an error, or no dark pixel found, it returns
    ''' ImagenEnBlanco.
    ''' </summary>
    Private Function CodigoDataMatrix(ByVal Cadena As String) As Byte()

        If Cadena <> "" Then
            Try

                DataMatrix.DataToEncode = Cadena
                ' Lets the control handle pending messages after its data changes, before it is
                ' drawn to a bitmap.
                Application.DoEvents()

                Dim bmpTemp As Bitmap
                Dim iImagen1 As Image

                bmpTemp = New Bitmap(DataMatrix.Width, DataMatrix.Height)
                Dim Destino As New Rectangle(0, 0, (DataMatrix.Width - 1), (DataMatrix.Height - 1))
                DataMatrix.DrawToBitmap(bmpTemp, Destino)

                iImagen1 = bmpTemp
                Dim DatamatrixBmap As New Bitmap(iImagen1, iImagen1.Width, iImagen1.Height)
                Dim Origen As Integer = 0
                ' Scans pixel row 300 from the left for the first non-white pixel, up to column
                ' 200; the bitmap must be over 300 pixels high, or GetPixel throws and the catch
                ' returns the blank image.
                Do While DatamatrixBmap.GetPixel(Origen, 300).ToArgb = Color.White.ToArgb And Origen <= 200
                    Origen += 1
                Loop

                If Origen <= 200 Then
                    ' Five pixels of white, or all there is when there are fewer, are kept as a
                    ' margin around the code.
                    If Origen > 5 Then Origen -= 5 Else Origen = 0
                    ' The same offset is used on all sides, so the left margin found on one row
                    ' sets the crop for every edge.
                    Dim DestRect As New Rectangle(Origen, Origen, iImagen1.Width - Origen, iImagen1.Height - Origen)
                    DatamatrixBmap.Dispose()
                    DatamatrixBmap = New Bitmap(iImagen1, iImagen1.Width, iImagen1.Height)

                    ' For a 600x600 image with the first dark pixel at column 45, Origen becomes
                    ' 40 and the result is 520x520, copied from (40,40).
                    Dim DatamatrixBmap1 As New Bitmap(iImagen1.Width - (Origen * 2), iImagen1.Height - (Origen * 2))
                    Dim g1 As Graphics = Graphics.FromImage(DatamatrixBmap1)
                    g1.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    g1.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                    g1.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                    g1.DrawImage(DatamatrixBmap, 0, 0, DestRect, GraphicsUnit.Pixel)
                    g1.Dispose()
                    iImagen1 = DatamatrixBmap1

                    Dim stream As New MemoryStream
                    ' The stream is read back from position 0 into a buffer of its exact length.
                    iImagen1.Save(stream, Imaging.ImageFormat.Jpeg)
                    DatamatrixBmap1.Dispose() : DatamatrixBmap.Dispose() : bmpTemp.Dispose()
                    Dim st(CInt(stream.Length) - 1) As Byte
                    stream.Position = 0
                    stream.Read(st, 0, (System.Convert.ToInt32(stream.Length)))

                    Return st
                Else
                    ' No dark pixel in the first 201 columns of the scanned row gives the blank
                    ' image.
                    Return ImagenEnBlanco()
                End If

            Catch ex As Exception
                Return ImagenEnBlanco()
            End Try
        Else
            Return ImagenEnBlanco()
        End If


    End Function

End Class
