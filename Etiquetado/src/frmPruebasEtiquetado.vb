' Compresses text typed into txtEnviado, keeps the compressed string in CadenaActual and loads it
' into the PDF417 control behind a length header, then checks that the compression round-trips.
' Bytes from the scanner on SerialPort1 are appended to VariableSerie by the DataReceived handler,
' shown by Timer1 and cleared by Button3. Each time data arrives, ExtraerDatosCodigo strips the
' header from the received text and the result is compared with CadenaActual.
' ImprimirEtiquetaPalet streams a label template file to the printer through the Ezttnt.dll port
' routines and fills in its placeholders. Button2 prints a Crystal report that carries an image of
' the DataMatrix control.
Imports System.IO
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmPruebasEtiquetado

    ''' <summary>
    ''' Compressed string that Button1 last encoded. It is Nothing until then, and VB compares
    ''' Nothing equal to "", so no scan can match before the first click.
    ''' </summary>
    Private CadenaActual As String
    ''' <summary>
    ''' Holds all serial text received since the last Button3 click. The serial thread appends to it
    ''' and Timer1 reads it, and every write is made under SyncLock Me.
    ''' </summary>
    Private VariableSerie As String = ""
    Private BufferEnviado() As Byte
    Private BufferLeido() As String
    Private DatosAnt As String

    Declare Function WritePrivateProfileString Lib "Kernel32" Alias _
      "WritePrivateProfileStringA" (ByVal AppName As String, _
      ByVal KeyName As String, ByVal keydefault As String, _
      ByVal filename As String) As Long

    ''' <summary>
    ''' openport takes the port as a digit string, mapped from a port name in ImprimirEtiquetaPalet.
    ''' Both printing paths there call closeport after opening.
    ''' </summary>
    Declare Sub openport Lib "Ezttnt.dll" (ByVal no As String)
    Declare Sub sendcommand Lib "Ezttnt.dll" (ByVal command As String)
    Declare Sub closeport Lib "Ezttnt.dll" ()
    Declare Function isready Lib "Ezttnt.dll" () As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim Cadena As String
        Dim CadenaDesc As String
        Dim Tamanyo As Integer
        Dim Bytes() As Byte
        Dim BytesC() As Byte
        Dim BytesD() As Byte

        Cadena = txtEnviado.Text
        Tamanyo = Cadena.Length
        lblPrevia.Text = Tamanyo

        ' The compressed bytes are carried as a string, so the count placed in the header is that
        ' string's length, and ExtraerDatosCodigo returns exactly that many characters.
        Bytes = ASCIIE_Bytes(Cadena)
        Dim p As New GZIP2
        BytesC = p.CompressByte(Bytes)
        BufferEnviado = p.CompressByte(Bytes)

        CadenaDesc = ASCIIE_String(BytesC)
        lblComprimida.Text = CadenaDesc.Length
        CadenaActual = CadenaDesc
        ' For a 37-character compressed string, the payload is "#CAB#37#", a CR, then each
        ' character written as ~x plus two hex digits.
        PdF417.DataToEncode = "#CAB#" & CadenaDesc.Length & "#" & vbCr & CadenaHexa(CadenaDesc)

        Dim p2 As New GZIP2
        ' Decompresses the string form rather than BytesC, so the check also shows that the
        ' byte-to-string-to-byte conversion loses nothing.
        BytesD = p2.DecompressByte(ASCIIE_Bytes(CadenaDesc))


        CadenaDesc = ASCIIE_String(BytesD)
        lblDescomprimida.Text = CadenaDesc.Length
        If Cadena = CadenaDesc Then
            MsgBox("Es Identica", MsgBoxStyle.Information)
        Else
            MsgBox("No es igual", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' Turns "A" followed by Chr(10) into "~x41~x0A". PadLeft keeps codes below 16 at two digits.
    ''' </summary>
    Private Function CadenaHexa(ByVal Cadena As String) As String
        Dim I As Integer
        CadenaHexa = ""
        For I = 1 To Cadena.Length
            CadenaHexa = CadenaHexa & "~x" & Hex(Asc(Mid(Cadena, I, 1))).PadLeft(2, "0"c)
        Next I
    End Function
    ''' <summary>
    ''' Reads the label file line by line, rewrites each line, and sends every non-empty result to
    ''' the printer followed by a CR. It always returns Nothing.
    ''' </summary>
    Function ImprimirEtiquetaPalet(ByVal RutaEtiqueta As String, ByVal Datamatrix As String)
        Dim BD As DataSet  'Base de datos en memoria que contiene los datos a imprimir
        Dim FilaPrevia As String
        Dim FilaImpresa As String
        Dim NumVariables As Integer = 0
        Dim MaximoVariables As Integer  'Máximo indice de variables a sustituir
        Dim SigueLeyendo As Boolean
        Dim ValoresVariables(99) As String  'Valores a sustituir en las variables
        Dim ValorEnEntero As Integer
        Dim Ruta As String
        Dim NombreTabla As String
        Dim CampoTabla As String
        ' Fixed at "LPT1", so only the openport("0") branch below runs as written.
        Dim PuertoSalida As Object = "LPT1"

        'Verifica que exista la etiqueta
        If File.Exists(RutaEtiqueta) = False Then
            MsgBox("No se encuentra el archivo de etiqueta", MsgBoxStyle.Information)
        Else
            'Abre puerto
            Select Case PuertoSalida
                Case "LPT1" : openport("0")
                Case "COM1" : openport("1")
                Case "COM2" : openport("2")
                Case "COM3" : openport("3")
                Case "COM4" : openport("4")
                Case "LPT2" : openport("5")
            End Select

            ' An isready result of 0 means the printer cannot take commands. The port is closed
            ' before leaving.
            If isready() = 0 Then
                MsgBox("La impresora de etiquetas está apagada o no se han configurado correctamente las comunicaciones", MsgBoxStyle.Information)
                closeport()
            Else
                Dim ficheroorigen As New StreamReader(RutaEtiqueta)
                Do
                    FilaPrevia = ficheroorigen.ReadLine
                    ' Replaces the last two characters of an XRB line with the data length. For
                    ' example, "XRB...,00" with 120 characters of data becomes "XRB...,120". The
                    ' line must have at least two characters.
                    If Mid(FilaPrevia, 1, 3) = "XRB" Then
                        'Es un código de barras dinámico verifica la longitud de la variable
                        FilaPrevia = Mid(FilaPrevia, 1, FilaPrevia.Length - 2) & Datamatrix.Length
                    Else
                        If InStr(FilaPrevia, "*DATOS DATAMATRIX*") > 0 Then
                            'Lee los datos del palet los sustituye 
                            FilaPrevia = Replace(FilaPrevia, "*DATOS DATAMATRIX*", Datamatrix)
                        Else
                            ' The two digits after V give the variable index. MaximoVariables
                            ' keeps the highest index plus one, so "V05" raises it to 6, and later
                            ' lines replace ^V00 through ^V05.
                            If Mid(FilaPrevia, 1, 1) = "V" Then
                                ValorEnEntero = Val(Mid(FilaPrevia, 2, 2))
                                'guarda el número máximo de variables
                                If MaximoVariables < ValorEnEntero + 1 Then MaximoVariables = ValorEnEntero + 1
                                Ruta = UCase(Mid(FilaPrevia, BuscaCaracter(FilaPrevia, ",", 2) + 1))
                                If Ruta = "REFARTICULO" Then
                                End If
                            End If
                            ' Runs for every line that is neither XRB nor the DATAMATRIX
                            ' placeholder, including the V lines themselves.
                            For ValorEnEntero = 0 To MaximoVariables - 1
                                FilaPrevia = Replace(FilaPrevia, "^V" & Format(ValorEnEntero, "00"), ValoresVariables(ValorEnEntero))
                            Next
                        End If
                    End If
                    ' At end of file ReadLine gives Nothing, which VB treats as "", so nothing is
                    ' sent for it and the loop condition then ends reading.
                    If FilaPrevia <> "" Then sendcommand(FilaPrevia & vbCr)
                Loop Until FilaPrevia Is Nothing
                ficheroorigen.Close()

                'Cierra el puerto
                closeport()
            End If
        End If
        Return Nothing
    End Function

    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        Dim Buf() As Byte
        ' The buffer is sized to the bytes waiting when the event fires. Bytes arriving later
        ' raise another event and are appended then.
        ReDim Buf(SerialPort1.BytesToRead - 1)
        Dim I As Integer
        For I = 0 To Buf.GetLength(0) - 1
            Buf(I) = SerialPort1.ReadByte
        Next
        ' This runs off the UI thread, so it only builds the string; Timer1 shows it. The lock
        ' keeps a Button3 click from being lost between the read and the write.
        SyncLock Me
            VariableSerie = VariableSerie & ASCIIE_String(Buf)
        End SyncLock
        ' A match needs the whole text received since the last Button3 click. The scanner reads
        ' the code with the header Button1 put before the data, which ExtraerDatosCodigo removes.
        ' Text without that header gives "", which must not match before Button1 is clicked.
        If CadenaActual <> "" AndAlso CadenaActual = ExtraerDatosCodigo(VariableSerie) Then
            MsgBox("Data Matrix Correcto", MsgBoxStyle.Information)
        End If


    End Sub

    Private Sub txtSerie_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSerie.TextChanged
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' Assigns only when the text differs, so TextChanged is not raised on every tick.
            If txtSerie.Text <> VariableSerie Then
                txtSerie.Text = VariableSerie
            End If

        Catch exc As Exception
            BufferLeido = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Example: for "#CAB#12#", CR, data, the header is at 1 and the second "#" is at 8. The CR is
    ''' at 9, so the result is the 12 characters starting at 10. Input of 18 characters or fewer
    ''' gives "".
    ''' </summary>
    Private Function ExtraerDatosCodigo(ByVal Cadena As String) As String
        Dim PosCabecera As Integer
        Dim LongitudCadena As Integer
        Dim FinNumeroCaracteres As Integer
        Dim FinDatos As Integer
        Dim CaracteresNumero As Integer
        If Cadena.Length > 18 Then
            PosCabecera = InStr(Cadena, "#CAB#")
            ' The header must start at position 1 to 9, so up to eight characters the scanner adds
            ' in front are tolerated. The count may have up to four digits before its closing "#".
            If PosCabecera < 10 And PosCabecera > 0 Then
                FinNumeroCaracteres = PosCabecera + 4 + InStr(Mid(Cadena, PosCabecera + 5, 5), "#")
                FinDatos = FinNumeroCaracteres + InStr(Mid(Cadena, FinNumeroCaracteres, 12), vbCr) - 1
                If FinDatos > 0 Then
                    CaracteresNumero = TextoNumerico(Mid(Cadena, PosCabecera + 5, (FinNumeroCaracteres) - (PosCabecera + 5)), "0")
                    Return (Mid(Cadena, FinDatos + 1, CaracteresNumero))
                Else
                    Return ("")
                End If
            Else
                ' Fallback header "#CB#" uses narrower windows: up to three count digits, and the
                ' CR must fall within eight characters.
                PosCabecera = InStr(Cadena, "#CB#")
                If PosCabecera < 10 And PosCabecera > 0 Then
                    FinNumeroCaracteres = PosCabecera + 3 + InStr(Mid(Cadena, PosCabecera + 4, 4), "#")
                    FinDatos = FinNumeroCaracteres + InStr(Mid(Cadena, FinNumeroCaracteres, 8), vbCr) - 1
                    If FinDatos > 0 Then
                        CaracteresNumero = TextoNumerico(Mid(Cadena, PosCabecera + 4, FinNumeroCaracteres - (PosCabecera + 4)), "0")
                        Return (Mid(Cadena, FinDatos + 1, CaracteresNumero))
                    Else
                        Return ("")
                    End If
                Else
                    Return ("")
                End If
            End If
        Else
            Return ("")
        End If
    End Function

    Private Sub frmPruebasEtiquetado_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The port opened on Load is released here so it can be reopened next time.
        SerialPort1.Close()
    End Sub

    Private Sub frmPruebasEtiquetado_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SerialPort1.Open()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim r As New rptEtiquetaPalet
        Dim D As New DatosImpresiones
        Dim ImagenDataMatrix() As Byte
        Dim Imagen As Bitmap
        Imagen = New Bitmap(DataMatrix.Width, DataMatrix.Height)
        ' Draws the control into the bitmap, offset by 5 pixels on each axis.
        DataMatrix.DrawToBitmap(Imagen, New Rectangle(5, 5, DataMatrix.Width - 5, DataMatrix.Height - 5))

        Dim mstream As New System.IO.MemoryStream

        Imagen.Save(mstream, System.Drawing.Imaging.ImageFormat.Jpeg)

        ReDim ImagenDataMatrix(mstream.Length - 1)

        ' Rewinds the stream after Save so that Read copies the JPEG from its start into the array
        ' sized to its length.
        mstream.Position = 0

        mstream.Read(ImagenDataMatrix, 0, Convert.ToInt32(mstream.Length))


        ' Adds a row of fixed sample values and puts the same image in all four image columns.
        D.Palet.AddPaletRow("DATOS DE EMPRESA", "1234/2008/1234", "PC GUADALINEX" & vbCrLf & "Elementos: PC, PANTALLA", "50", 1, "2000", ImagenDataMatrix, ImagenDataMatrix, ImagenDataMatrix, ImagenDataMatrix, "1/1")

        r.SetDataSource(D)

        ' Prints one uncollated copy. Page arguments 0 and 0 print every page.
        r.PrintToPrinter(1, False, 0, 0)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Clears both the display and the buffer. The lock matches the one in DataReceived.
        txtSerie.Text = ""
        SyncLock Me
            VariableSerie = ""
        End SyncLock
    End Sub
End Class
