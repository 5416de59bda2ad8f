Option Explicit On
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Text
Imports System.Data
Module ModuloComun
    Private TablaActual As New DataSet
    ''' <summary>
    ''' Raised by RellenaCombo while it rewrites the combo text for an autocomplete match, and
    ''' lowered before it returns; nothing in this module reads it.
    ''' </summary>
    Private bBuscandoCombo As Boolean
    ''' <summary>
    ''' Re-entry guard for FormatoTextBox: while it is set, a nested call returns at once instead of
    ''' formatting half-updated text again. A nested call can come, for example, from the Text
    ''' assignments that routine makes.
    ''' </summary>
    Private bFormateandoControl As Boolean
    ''' <summary>
    ''' Only code 0 has a name here; FormatoTextBox takes the other format codes (1 to 8, 20 and 52
    ''' to 56) as plain integers.
    ''' </summary>
    Public Enum TextBoxFormat
        Uppercase = 0
    End Enum
    ''' <summary>
    ''' Goes through Hexabin to get four binary digits per hex digit, then adds 2 raised to each set
    ''' bit's place value. Example: "1F" becomes "00011111", whose five trailing ones give
    ''' 16+8+4+2+1 = 31.
    ''' </summary>
    Public Function Hexadec(ByVal Hexadecimal As String) As Long
        Dim Cadena, NumHexadec As Long
        Dim NumBinario As String
        NumBinario = Hexabin(Hexadecimal)
        NumHexadec = 0
        For Cadena = 0 To Len(NumBinario) - 1
            ' The exponent is the number of digits to the right of the current one, so the
            ' leftmost digit of an n-digit binary string weighs 2^(n-1).
            If Mid(NumBinario, Cadena + 1, 1) = 1 Then NumHexadec = NumHexadec + 2 ^ (Len(NumBinario) - Cadena - 1)
        Next Cadena
        Hexadec = NumHexadec
    End Function
    ''' <summary>
    ''' Each character becomes its Asc code written as upper-case hex and padded to two digits, so
    ''' "A" (65) gives "41" and "AB" gives "4142".
    ''' </summary>
    Public Function ConvertirAscii_Hex(ByVal Cadena As String) As String
        Dim Numero As Integer
        Dim Resultado As String = ""
        For Numero = 1 To Cadena.Length
            Resultado &= Hex(Asc(Mid(Cadena, Numero, 1))).PadLeft(2, "0"c)
        Next
        Return Resultado
    End Function
    ''' <summary>
    ''' Returns the text untouched when IsNumeric accepts it and the default otherwise; nothing is
    ''' trimmed or reformatted.
    ''' </summary>
    Public Function TextoNumerico(ByVal Texto As String, Optional ByVal ValorDefecto As String = "0") As String
        Return IIf(IsNumeric(Texto), Texto, ValorDefecto)
    End Function

    ''' <summary>
    ''' The scan never stops early, so with duplicate texts the index of the last match is returned;
    ''' -1 means no item matched.
    ''' </summary>
    Public Function PosItem(ByVal obj As ListView, ByVal Texto As String) As Integer
        Dim i As Integer, IndElemento As Integer = -1
        For i = 0 To obj.Items.Count - 1
            If obj.Items.Item(i).Text = Texto Then IndElemento = i
        Next
        Return IndElemento
    End Function
    ''' <summary>
    ''' Reduces a Date to seconds using only the day of the month and the time of day; month and
    ''' year are ignored and day 1 counts as zero days. Example: the 3rd at 01:02:03 gives 2*86400 +
    ''' 3600 + 120 + 3 = 176523.
    ''' </summary>
    Public Function Segundos(ByVal Tiempo As Date) As Double
        Dim sTiempo As String
        Dim sDia As String
        Dim Dia As Double
        Dim Hora As Double
        Dim Min As Double
        Dim Sec As Double

        ' Formatting as "HH:mm:ss" puts hours, minutes and seconds at the fixed offsets 1, 4 and
        ' 7, where the Mid calls below cut them out.
        sTiempo = Format(Tiempo, "HH:mm:ss")
        sDia = Val(Format(Tiempo, "dd")) - 1
        Dia = Val(sDia) * 24 * 60 * 60
        Hora = Val(Mid(sTiempo, 1, 2)) * 60 * 60
        Min = Val(Mid(sTiempo, 4, 2)) * 60
        Sec = Val(Mid(sTiempo, 7, 2))
        Segundos = Dia + Hora + Min + Sec

    End Function
    ''' <summary>
    ''' Splits a count of seconds into hours, minutes and seconds. It takes the whole part of each
    ''' division, rounds the remainder, then pads each field to two digits. Example: 3725 gives 1
    ''' hour with 125 left, then 2 minutes with 5 left, so "01:02:05". Hours above 99 give a longer
    ''' first field, since RellenaCar never cuts.
    ''' </summary>
    Public Function HH_MM_SS(ByVal Segundos As Double) As String
        Dim d_Horas As Double
        Dim d_Minutos As Double
        Dim d_Segundos As Double
        Dim Secs As Double
        HH_MM_SS = ""
        Secs = Segundos

        d_Horas = Secs / 3600
        ' The fractional hour times 3600 recovers the leftover seconds; rounding removes the
        ' floating-point error of the division.
        Secs = Math.Round(CDbl((d_Horas - Int(d_Horas)) * (3600)), 0)
        d_Horas = Int(d_Horas)

        d_Minutos = Secs / 60
        Secs = Math.Round(CDbl((d_Minutos - Int(d_Minutos)) * (60)), 0)
        d_Minutos = Int(d_Minutos)

        d_Segundos = Math.Round(CDbl(Secs), 0)

        HH_MM_SS = RellenaCar(d_Horas, 2, "0") & ":" & RellenaCar(d_Minutos, 2, "0") & ":" & RellenaCar(d_Segundos, 2, "0")

    End Function
''' <summary>
''' Returns the fractional part of Num after rounding it to the given number of decimals, without
''' its sign. Example: 3.14159 with 2 becomes 3.14; the characters from the separator on are ".14",
''' and "0.14" parses to 0.14. Likewise -2.5 gives 0.5, and a whole number, having no separator,
''' gives 0.
''' </summary>
Function Mod2(ByVal Num As Double, ByVal NumbersAfferDecimal As Integer) As Double
    Dim i As Integer
    Dim Stemp As Boolean
    Dim s As String
    Dim sFinal As String
    Dim ok As Boolean
    sFinal = ""
    Num = Math.Round(Num, NumbersAfferDecimal)
    s = CStr(Num)
    For i = 1 To Len(s)
        ' CStr follows the current culture, so both a comma and a period are taken as the
        ' separator. Stemp latches once one is seen, so every later character is kept as well.
        ok = (Mid(s, i, 1) = "," Or Mid(s, i, 1) = ".")
        If ok = True Then Stemp = True
        ok = Stemp
        If ok = True Then sFinal = sFinal + Mid(s, i, 1)
    Next i
    sFinal = "0" + sFinal
    ' Val2 turns the comma into a period before parsing, since Val only reads the period as a
    ' decimal mark.
    Mod2 = Val2(sFinal)
End Function
    ''' <summary>
    ''' Digits 0-9 are read with Val and A-F/a-f through the If chain. Any other character also
    ''' yields 0 from Val and so contributes "0000".
    ''' </summary>
    Public Function Hexabin(ByVal ent As String) As String
        ' Funcion que convierte un numero hexadecimal en binario
        Dim binario(0 To 15), Cadena As String, IntCadena, Contador As Integer
        ' Lookup table indexed by digit value: entry n holds n as four binary digits. Every input
        ' character therefore expands to exactly four characters, e.g. "A3" gives "10100011".
        binario(0) = "0000" : binario(1) = "0001"
        binario(2) = "0010" : binario(3) = "0011"
        binario(4) = "0100" : binario(5) = "0101"
        binario(6) = "0110" : binario(7) = "0111"
        binario(8) = "1000" : binario(9) = "1001"
        binario(10) = "1010" : binario(11) = "1011"
        binario(12) = "1100" : binario(13) = "1101"
        binario(14) = "1110" : binario(15) = "1111"
        Hexabin = ""
        For Contador = 1 To Len(ent)
            Cadena = Mid(ent, Contador, 1)
            If Cadena = "A" Or Cadena = "a" Then
                IntCadena = 10
            ElseIf Cadena = "B" Or Cadena = "b" Then
                IntCadena = 11
            ElseIf Cadena = "C" Or Cadena = "c" Then
                IntCadena = 12
            ElseIf Cadena = "D" Or Cadena = "d" Then
                IntCadena = 13
            ElseIf Cadena = "E" Or Cadena = "e" Then
                IntCadena = 14
            ElseIf Cadena = "F" Or Cadena = "f" Then
                IntCadena = 15
            Else
                IntCadena = Val(Cadena)
            End If
            Hexabin = Hexabin + binario(IntCadena)
        Next Contador
    End Function
    ''' <summary>
    ''' Only the first 16 characters are read, as four groups of four, so at most four hex digits
    ''' come out. A group that is short or holds anything but 0 and 1 matches no table entry and
    ''' adds nothing. Example: "0001111100000000" gives "1F00".
    ''' </summary>
    Public Function BinHexa(ByVal Cadena As String) As String
        ' Funcion para convertir numeros binarios
        ' a hexadecimales
        Dim Hexa(0 To 15), Resultado, Bit4 As String
        Dim Contador, Indice As Integer
        Hexa(0) = "0000" : Hexa(1) = "0001"
        Hexa(2) = "0010" : Hexa(3) = "0011"
        Hexa(4) = "0100" : Hexa(5) = "0101"
        Hexa(6) = "0110" : Hexa(7) = "0111"
        Hexa(8) = "1000" : Hexa(9) = "1001"
        Hexa(10) = "1010" : Hexa(11) = "1011"
        Hexa(12) = "1100" : Hexa(13) = "1101"
        Hexa(14) = "1110" : Hexa(15) = "1111"
        BinHexa = ""
        For Contador = 1 To 4
            Bit4 = Mid(Cadena, 1 + (Contador - 1) * 4, 4)
            For Indice = 0 To 15
                If Hexa(Indice) = Bit4 Then
                    ' Indice is turned into its decimal text, and the two-digit values 10 to 15
                    ' are then swapped for their letters.
                    Resultado = Indice
                    If Resultado = "10" Then Resultado = "A"
                    If Resultado = "11" Then Resultado = "B"
                    If Resultado = "12" Then Resultado = "C"
                    If Resultado = "13" Then Resultado = "D"
                    If Resultado = "14" Then Resultado = "E"
                    If Resultado = "15" Then Resultado = "F"
                    BinHexa = BinHexa + Resultado
                End If
            Next Indice
        Next Contador
    End Function

    ''' <summary>
    ''' Any character other than "1", stray characters included, becomes "1", so "1010x" gives
    ''' "01011".
    ''' </summary>
    Public Function InvertirBits(ByVal EntBin As String) As String
        Dim Counter As Integer
        InvertirBits = ""
        For Counter = 1 To Len(EntBin)
            InvertirBits = InvertirBits & IIf(Mid(EntBin, Counter, 1) = "1", "0", "1")
        Next Counter
    End Function

    ''' <summary>
    ''' Works on exactly the first 32 positions. Where a string is shorter, Mid returns an empty
    ''' string that counts as 0, so the result is always 32 characters. Example: "1" OR "01" gives
    ''' "11" followed by thirty zeros.
    ''' </summary>
    Public Function StrOR(ByVal str1 As String, ByVal str2 As String) As String
        Dim Counter As Integer
        StrOR = ""
        For Counter = 1 To 32
            If Mid(str1, Counter, 1) = "1" Then
                StrOR = StrOR + "1"
            Else
                If Mid(str2, Counter, 1) = "1" Then
                    StrOR = StrOR + "1"
                Else
                    StrOR = StrOR + "0"
                End If
            End If
        Next Counter
    End Function

    ''' <summary>
    ''' The same OR as StrOR over four positions, the width of one group produced by Hexabin for a
    ''' hex digit.
    ''' </summary>
    Public Function StrOR4(ByVal str1 As String, ByVal str2 As String) As String
        Dim Counter As Integer
        StrOR4 = ""
        For Counter = 1 To 4
            If Mid(str1, Counter, 1) = "1" Then
                StrOR4 = StrOR4 + "1"
            Else
                If Mid(str2, Counter, 1) = "1" Then
                    StrOR4 = StrOR4 + "1"
                Else
                    StrOR4 = StrOR4 + "0"
                End If
            End If
        Next Counter
    End Function

''' <summary>
''' Moves the selected row up by swapping its contents with the row above. Text, Checked, ForeColor,
''' ImageIndex and every subitem text are copied, but the ListViewItem objects stay where they are,
''' so anything else on them, such as Tag, does not move. With the first row selected it is only
''' reselected and scrolled into view; with no selection nothing happens.
''' </summary>
Public Sub SubirElementoListView(ByVal obj As ListView)
    Dim ElementosSubItems() As String
    Dim ElementoItem As Integer, ElementoAnterior As Integer
    Dim Fuente As System.Drawing.Color
    Dim Check As Boolean
    Dim Imagen As Integer
    ' ItemSelec returns the highest selected index, so with several rows selected only that row
    ' moves.
    ElementoAnterior = ItemSelec(obj)
    If ElementoAnterior = -1 Then Exit Sub
    If ElementoAnterior = 0 Then
        obj.Items.Item(0).Selected = True
        obj.Items.Item(0).EnsureVisible()
        obj.Focus()
    Else
        ' Slot 0 keeps the item text and slots 1 onward the subitems. The size is read from item
        ' 1, which exists because the selected index is at least 1, so every row is expected to
        ' have as many subitems as item 1.
        ReDim ElementosSubItems(obj.Items.Item(1).SubItems.Count)
        Fuente = obj.Items(ElementoAnterior).ForeColor
        Check = obj.Items(ElementoAnterior).Checked
        Imagen = obj.Items(ElementoAnterior).ImageIndex
        ElementosSubItems(0) = obj.Items(ElementoAnterior).Text
        For ElementoItem = 0 To obj.Items(ElementoAnterior).SubItems.Count - 1
            ElementosSubItems(ElementoItem + 1) = obj.Items.Item(ElementoAnterior).SubItems.Item(ElementoItem).Text
        Next
        ' The current row is overwritten from the row above only after its own values were saved;
        ' the saved values then go into the row above. Any other order would lose one row's data.
        obj.Items.Item(ElementoAnterior).Text = obj.Items.Item(ElementoAnterior - 1).Text
        obj.Items.Item(ElementoAnterior).Checked = obj.Items.Item(ElementoAnterior - 1).Checked
        obj.Items.Item(ElementoAnterior).ForeColor = obj.Items.Item(ElementoAnterior - 1).ForeColor
        obj.Items.Item(ElementoAnterior).ImageIndex = obj.Items.Item(ElementoAnterior - 1).ImageIndex
        For ElementoItem = 0 To obj.Items(ElementoAnterior).SubItems.Count - 1
            obj.Items.Item(ElementoAnterior).SubItems.Item(ElementoItem).Text = obj.Items.Item(ElementoAnterior - 1).SubItems.Item(ElementoItem).Text
        Next
        obj.Items.Item(ElementoAnterior - 1).Text = ElementosSubItems(0)
        obj.Items.Item(ElementoAnterior - 1).Checked = Check
        obj.Items.Item(ElementoAnterior - 1).ForeColor = Fuente
        obj.Items.Item(ElementoAnterior - 1).ImageIndex = Imagen
        For ElementoItem = 0 To obj.Items.Item(ElementoAnterior).SubItems.Count - 1
            obj.Items.Item(ElementoAnterior - 1).SubItems.Item(ElementoItem).Text = ElementosSubItems(ElementoItem + 1)
        Next
        ' Focus and selection follow the moved contents to their new row, so repeated calls keep
        ' moving the same data.
        obj.Items.Item(ElementoAnterior - 1).Focused = True
        obj.Items.Item(ElementoAnterior - 1).Selected = True
        obj.Items.Item(ElementoAnterior - 1).EnsureVisible()
        obj.Focus()
    End If
End Sub
''' <summary>
''' Mirror of SubirElementoListView: swaps the selected row's contents with the row below, and with
''' the last row selected only reselects it.
''' </summary>
Public Sub BajarElementoListView(ByVal obj As ListView)
    Dim ElementosSubItems() As String
    Dim ElementoAnterior As Integer, ElementoItem As Integer
    Dim Fuente As System.Drawing.Color
    Dim Check As Boolean
    Dim Imagen As Integer
    ElementoAnterior = ItemSelec(obj)
    If ElementoAnterior = -1 Then Exit Sub
    If ElementoAnterior = obj.Items.Count - 1 Then
        obj.Items.Item(ElementoAnterior).Selected = True
        obj.Items.Item(ElementoAnterior).EnsureVisible()
        obj.Focus()
    Else
        ' Item 1 exists here, because a selected row that is not the last implies at least two
        ' rows.
        ReDim ElementosSubItems(obj.Items.Item(1).SubItems.Count)
        Fuente = obj.Items(ElementoAnterior).ForeColor
        Check = obj.Items(ElementoAnterior).Checked
        Imagen = obj.Items(ElementoAnterior).ImageIndex
        ElementosSubItems(0) = obj.Items(ElementoAnterior).Text
        For ElementoItem = 0 To obj.Items(ElementoAnterior).SubItems.Count - 1
            ElementosSubItems(ElementoItem + 1) = obj.Items.Item(ElementoAnterior).SubItems.Item(ElementoItem).Text
        Next
        obj.Items.Item(ElementoAnterior).Text = obj.Items.Item(ElementoAnterior + 1).Text
        obj.Items.Item(ElementoAnterior).Checked = obj.Items.Item(ElementoAnterior + 1).Checked
        obj.Items.Item(ElementoAnterior).ForeColor = obj.Items.Item(ElementoAnterior + 1).ForeColor
        obj.Items.Item(ElementoAnterior).ImageIndex = obj.Items.Item(ElementoAnterior + 1).ImageIndex
        For ElementoItem = 0 To obj.Items(ElementoAnterior).SubItems.Count - 1
            obj.Items.Item(ElementoAnterior).SubItems.Item(ElementoItem).Text = obj.Items.Item(ElementoAnterior + 1).SubItems.Item(ElementoItem).Text
        Next
        obj.Items.Item(ElementoAnterior + 1).Text = ElementosSubItems(0)
        obj.Items.Item(ElementoAnterior + 1).Checked = Check
        obj.Items.Item(ElementoAnterior + 1).ForeColor = Fuente
        obj.Items.Item(ElementoAnterior + 1).ImageIndex = Imagen
        For ElementoItem = 0 To obj.Items.Item(ElementoAnterior).SubItems.Count - 1
            obj.Items.Item(ElementoAnterior + 1).SubItems.Item(ElementoItem).Text = ElementosSubItems(ElementoItem + 1)
        Next
        obj.Items.Item(ElementoAnterior + 1).Selected = True
        obj.Items.Item(ElementoAnterior + 1).EnsureVisible()
        obj.Items.Item(ElementoAnterior + 1).Focused = True
        obj.Focus()
    End If
End Sub
''' <summary>
''' Scans every item without stopping, so the highest selected index wins; -1 means nothing is
''' selected.
''' </summary>
Public Function ItemSelec(ByVal obj As ListView) As Integer
    Dim IndElemento As Integer, i As Integer
    IndElemento = -1
    For i = 0 To obj.Items.Count - 1
        If obj.Items(i).Selected = True Then IndElemento = i
    Next
    Return IndElemento
End Function
''' <summary>
''' Counts checked nodes at every depth of the tree, not only the top level.
''' </summary>
Public Function ItemCheck(ByVal Obj As Windows.Forms.TreeView) As Integer
    Dim IndElemento As Integer, i As Integer
    ' Every node of the tree: the top-level nodes, then each node's children as it is reached.
    Dim Nodos As New ArrayList(Obj.Nodes)
    IndElemento = 0
    ' GetNodeCount(True) is the total at all depths, and each visited node appends its children,
    ' so the list has grown past index i before that entry is read. Example: root A with children
    ' B and C starts as [A]; i = 0 appends B and C, i = 1 and 2 add nothing, so three nodes are
    ' checked.
    For i = 0 To Obj.GetNodeCount(True) - 1
        Nodos.AddRange(Nodos(i).Nodes)
        If Nodos(i).Checked = True Then
            IndElemento = IndElemento + 1
        End If
    Next
    Return IndElemento
End Function
''' <summary>
''' Val only accepts a period as the decimal mark, so commas become periods first: "3,5" gives 3.5.
''' Val stops at a second mark, so "1,234.5" becomes "1.234.5" and reads as 1.234.
''' </summary>
Public Function Val2(ByVal Num As String) As Double
    Num = Replace(Num, ",", ".")
    Val2 = Val(Num)
End Function

''' <summary>
''' Autocompletes an editable ComboBox from its items as keys are typed. Back returns False and
''' changes nothing, and Return moves focus with a TAB and returns False. Printable keys from space
''' to "}" rebuild the text and return True. Keys outside that range return the default False with
''' nothing changed.
''' </summary>
Public Function RellenaCombo(ByVal obj As ComboBox, ByVal Key As Integer) As Boolean
    Dim V As String
    Dim I As Integer
    Dim iLenNombre As Integer
    Dim CuadreCerrado As Boolean
    Dim CadenaNombre As String
    Dim CadenaBuscar As String
    Dim LenCadenaBuscar As Integer
    Select Case Key
        Case Keys.Back
            RellenaCombo = False
        Case Keys.Return
            Tabular(Key)
            bBuscandoCombo = False
            RellenaCombo = False
        Case Else
            If Key < Asc(" ") Or Key > Asc("}") Then Exit Function
            V = Chr(Key)
            RellenaCombo = True
            bBuscandoCombo = True
            ' The typed prefix is the text up to the caret plus the new character, so any
            ' highlighted completion after the caret is dropped.
            iLenNombre = obj.SelectionStart + 1
            CadenaNombre = Left(obj.Text, iLenNombre - 1) + V
            'Si no hay datos devolver ""
            If CadenaNombre = "" Then bBuscandoCombo = False : Exit Function
            LenCadenaBuscar = Len(CadenaNombre)
            For I = 0 To obj.Items.Count - 1
                ' The comparison ignores case and the first item whose start matches wins.
                ' Example: with text "ma", caret at 2 and key "d", the prefix "mad" matches
                ' "MADRID". That item becomes the text with "RID" highlighted, so the next key
                ' overwrites it.
                If UCase(CadenaNombre) = UCase(Mid(CType(obj.Items.Item(I), String), 1, LenCadenaBuscar)) Then
                    obj.Text = CType(obj.Items.Item(I), String)
                    ' iLenNombre equals the prefix length, so the caret lands right after the
                    ' typed characters.
                    obj.SelectionStart = iLenNombre
                    obj.SelectionLength = Len(obj.Text) - iLenNombre + 1
                    bBuscandoCombo = False
                    Exit Function
                End If
            Next
            ' Volvemos a dejar normalita el Cuadre del Combo
            obj.Text = Left(obj.Text, Len(obj.Text) - obj.SelectionLength) + V
            obj.SelectionStart = Len(obj.Text)
            bBuscandoCombo = False
    End Select
End Function
''' <summary>
''' Doubles each single quote so the text can sit inside a quoted SQL string literal: "O'Neil"
''' becomes "O''Neil".
''' </summary>
Public Function SQLstr(ByVal txt As String) As String
    SQLstr = Replace(txt, "'", "''")
End Function
''' <summary>
''' Counts the positions from Desde to Hasta at which the search text starts, so matches may overlap
''' ("aa" occurs twice in "aaa") and the last one may run past Hasta. Hasta = -1 means the end of
''' the text, and Desde greater than Hasta gives 0.
''' </summary>
Public Function ContarCaracter(ByVal Texto As String, ByVal caracter As String, Optional ByVal Desde As Integer = 1, Optional ByVal Hasta As Integer = -1) As Integer
    Dim i As Integer, j As Integer

    'Establecemos el tope
    If Hasta = -1 Then Hasta = Len(Texto)
    'Somos comprensivos si nos dan un valor incorrecto
    If Desde < 1 Then Desde = 1
    If Hasta < 1 Then Hasta = 1

    ContarCaracter = 0
    For i = Desde To Hasta
        'Miramos si el caracter coincide
        If Mid(Texto, i, Len(caracter)) = caracter Then
            'Si coincide acumula contador
            ContarCaracter = ContarCaracter + 1
        End If
    Next i

End Function

''' <summary>
''' Removes every character listed in NoPermitir from positions Inicio to Fin and keeps the text
''' outside that range as it is. Example: "a=b_c" with "=_" gives "abc".
''' </summary>
Public Function NoPermitirCaracteres(ByVal Texto As String, ByVal NoPermitir As String, Optional ByVal Inicio As Integer = 1, Optional ByVal Fin As Integer = -1) As String
    Dim i As Integer, j As Integer
    Dim p As String
    ' Fin = -1 means the end of the text; both bounds are then clamped into 1..Len(Texto), so a
    ' bound of 0 acts as 1.
    If Fin = -1 Then Fin = Len(Texto)
    If Inicio > Len(Texto) Then Inicio = Len(Texto)
    If Fin > Len(Texto) Then Fin = Len(Texto)
    If Inicio < 1 Then Inicio = 1
    If Fin < 1 Then Fin = 1
    i = Inicio : NoPermitirCaracteres = Left(Texto, Inicio - 1)
    Do While i <= Fin
        p = Mid(Texto, i, 1)
        ' Each single character is looked up in the forbidden list with BuscaCaracter, where -1
        ' means absent.
        If BuscaCaracter(NoPermitir, p) = -1 Then NoPermitirCaracteres = NoPermitirCaracteres & p
        i = i + 1
    Loop
    NoPermitirCaracteres = NoPermitirCaracteres & Mid(Texto, Fin + 1)
    If Err.Number Then
        MsgBox("[NoPermitirCaracteres] Hubo un error durante la operación : " & vbNewLine & Err.Description, MsgBoxStyle.Critical)
        Err.Clear()
    End If
    On Error GoTo 0
End Function
''' <summary>
''' Keeps only the characters listed in Permitir within positions Inicio to Fin, copying the text
''' before and after that range unchanged. FormatoTextBox passes 0 and the caret position, so only
''' the part up to the caret is filtered. Example: "12a3x" with the caret after "a" and digits
''' allowed turns "12a" into "12" and appends "3x", giving "123x".
''' </summary>
Public Function PermitirCaracteres(ByVal Texto As String, ByVal Permitir As String, Optional ByVal Inicio As Integer = 1, Optional ByVal Fin As Integer = -1) As String
    Dim i As Integer, j As Integer
    Dim p As String
    ' Errors do not propagate: any raised in the body are shown in a message box at the end, and
    ' the partial result is returned.
    On Error Resume Next
    Err.Clear()
    If Fin = -1 Then Fin = Len(Texto)
    If Inicio > Len(Texto) Then Inicio = Len(Texto)
    If Fin > Len(Texto) Then Fin = Len(Texto)
    If Inicio < 1 Then Inicio = 1
    If Fin < 1 Then Fin = 1
    i = Inicio : PermitirCaracteres = Left(Texto, Inicio - 1)
    Do While i <= Fin
        p = Mid(Texto, i, 1)
        If Not BuscaCaracter(Permitir, p) = -1 Then PermitirCaracteres = PermitirCaracteres & p
        i = i + 1
    Loop
    PermitirCaracteres = PermitirCaracteres & Mid(Texto, Fin + 1)
    If Err.Number Then
        MsgBox("[PermitirCaracteres] Hubo un error durante la operación : " & vbNewLine & Err.Description, MsgBoxStyle.Critical)
        Err.Clear()
    End If
    On Error GoTo 0
End Function
''' <summary>
''' Late bound, so any control exposing Text, SelectionStart and SelectionLength can be passed. It
''' rewrites the text according to the format code, then puts the caret back shifted by the change
''' in length, so it stays after the character just typed.
''' </summary>
Public Sub FormatoTextBox(ByRef txtTextBox As Object, ByVal Formato As Integer)
    Dim Aux As Integer, c As Integer
    Dim Nuevo As Integer
    Dim i As Integer, iPos As Integer
    Dim s As String
    On Error Resume Next
    Err.Clear()
    If Not VarType(txtTextBox.text) = VariantType.String Then Exit Sub
    If bFormateandoControl = True Then Exit Sub
    bFormateandoControl = True

    ' Length and caret are captured before any change, because both are needed at the end to place
    ' the caret.
    c = Len(txtTextBox.Text)
    'Guardar posicion
    Aux = txtTextBox.SelectionStart
    Nuevo = 0

    Select Case Formato
        Case TextBoxFormat.Uppercase
            'Pasar a Mayusculas
            txtTextBox.Text = Replace(UCase(txtTextBox.Text), "'", "´")
        Case 1
            'Texto Numerico
            txtTextBox.Text = PermitirCaracteres(txtTextBox.Text, "1234567890", Nuevo, Aux)
        Case 2
            'Texto Numerico Natural
            txtTextBox.Text = PermitirCaracteres(txtTextBox.Text, "1234567890,", Nuevo, Aux)
        Case 3
            'Texto Numerico Articulo
            txtTextBox.Text = PermitirCaracteres(txtTextBox.Text, "1234567890.", Nuevo, Aux)
        Case 4
            'Texto Decimal Natural (Sin Editar)
            txtTextBox.Text = PermitirCaracteres(txtTextBox.Text, "1234567890,.", Nuevo, Aux)
            ' TextoDecimal leaves a single decimal mark, preferring the one at the caret. This
            ' code then writes it as a period, while code 5 keeps the comma.
            txtTextBox.Text = TextoDecimal(txtTextBox.Text, Aux)
            txtTextBox.Text = Replace(txtTextBox.Text, ",", ".")
        Case 5
            'Texto Decimal Plugin (Sin Editar)
            txtTextBox.Text = PermitirCaracteres(txtTextBox.Text, "1234567890,.", Nuevo, Aux)
            txtTextBox.Text = TextoDecimal(txtTextBox.Text, Nuevo)
        Case 6
            'Texto Decimal Natural (Editando + Signo -)
            If Len(txtTextBox.TEXT) > 1 Then
                txtTextBox.Text = PermitirCaracteres(Mid(txtTextBox.Text, 1, 1), "1234567890,.-", Nuevo, Aux) & PermitirCaracteres(Mid(txtTextBox.Text, 2), "1234567890,.", Nuevo, Aux)
                If Mid(txtTextBox.TEXT, 1, 1) = "-" Then
                    txtTextBox.Text = "-" & TextoDecimal(Mid(txtTextBox.Text, 2), Nuevo)
                Else
                    txtTextBox.Text = TextoDecimal(txtTextBox.Text, Nuevo)
                End If
            Else
                txtTextBox.Text = PermitirCaracteres(Mid(txtTextBox.Text, 1, 1), "1234567890,.-", Nuevo, Aux)
                ' A lone "-" is left as typed so the number can still be entered after it.
                If Not Mid(txtTextBox.TEXT, 1, 1) = "-" Then
                    txtTextBox.Text = TextoDecimal(txtTextBox.Text, Nuevo)
                End If
            End If
        Case 7
            'Texto Decimal Plugin (Editando + Signo -)
            If Len(txtTextBox.TEXT) > 1 Then
                txtTextBox.Text = PermitirCaracteres(Mid(txtTextBox.Text, 1, 1), "1234567890-", Nuevo, Aux) & PermitirCaracteres(Mid(txtTextBox.Text, 2), "1234567890", Nuevo, Aux)
                If Mid(txtTextBox.TEXT, 1, 1) = "-" Then
                    txtTextBox.Text = "-" & TextoDecimal(Mid(txtTextBox.Text, 2), Nuevo)
                Else
                    txtTextBox.Text = TextoDecimal(txtTextBox.Text, Nuevo)
                End If
            Else
                txtTextBox.Text = PermitirCaracteres(Mid(txtTextBox.Text, 1, 1), "1234567890-", Nuevo, Aux)
                If Not Mid(txtTextBox.TEXT, 1, 1) = "-" Then
                    txtTextBox.Text = TextoDecimal(txtTextBox.Text, Nuevo)
                End If
            End If
        Case 8
            'Sólo texto Hexadecimal
            txtTextBox.Text = UCase(txtTextBox.Text)
            txtTextBox.Text = PermitirCaracteres(txtTextBox.Text, "1234567890ABCDEF", Nuevo, Aux)
        Case 20
            'Fechas
            Dim txtDia As String
            Dim txtMes As String
            Dim Dia As Integer
            Dim Mes As Integer
            ' Dashes and dots are taken as separators and turned into slashes. The day is clamped
            ' to 1-31 and zero padded, and once the text is longer than four characters the month
            ' is clamped to 1-12 and padded as well. Example: "32/13/2020" becomes "31/12/2020",
            ' and "01/2/2020" becomes "01/02/2020".
            txtTextBox.Text = Replace(txtTextBox.Text, "-", "/")
            txtTextBox.Text = Replace(txtTextBox.Text, ".", "/")
            If Len(txtTextBox.text) > 4 Then
                Dia = Val(Left(txtTextBox.Text, 2))
                If Dia < 1 Then Dia = 1
                If Dia > 31 Then Dia = 31
                txtTextBox.Text = Format(Dia, "00") & Mid(txtTextBox.Text, 3)
                Dia = Val(Left(txtTextBox.Text, 2))
                Mes = Val(Mid(txtTextBox.Text, 4, 2))
                If Dia < 1 Then Dia = 1
                If Dia > 31 Then Dia = 31
                If Mes < 1 Then Mes = 1
                If Mes > 12 Then Mes = 12
                If Mid(txtTextBox.Text, 5, 1) = "/" Then
                    txtTextBox.Text = Format(Dia, "00") & "/" & Format(Mes, "00") & "/" & Mid(txtTextBox.Text, 6)
                Else
                    txtTextBox.Text = Format(Dia, "00") & "/" & Format(Mes, "00") & Mid(txtTextBox.Text, 6)
                End If
            Else
                If Len(txtTextBox.Text) > 1 Then
                    Dia = Val(Left(txtTextBox.Text, 2))
                    If Dia < 1 Then Dia = 1
                    If Dia > 31 Then Dia = 31
                    If Mid(txtTextBox.Text, 2, 1) = "/" Then
                        txtTextBox.Text = Format(Dia, "00") & "/" & Mid(txtTextBox.Text, 3)
                    Else
                        txtTextBox.Text = Format(Dia, "00") & Mid(txtTextBox.Text, 3)
                    End If
                End If
            End If
            ' Only the character just before the caret is checked here. Past position 7 it must be
            ' a digit and the text is cut to 10 characters; at position 1 it must be a digit, and
            ' at 2 a digit or slash. Further on, a digit is required right after a slash;
            ' otherwise a digit or slash is allowed. In that last case a slash is inserted before
            ' the typed character when neither it nor the character two places back is one.
            If Aux > 7 Then
                txtTextBox.Text = Left(PermitirCaracteres(txtTextBox.Text, "1234567890", Aux, Aux), 10)
            Else
                Select Case Aux
                    Case 0
                    Case 1
                        txtTextBox.Text = PermitirCaracteres(txtTextBox.Text, "1234567890", Aux, Aux)
                    Case 2
                        txtTextBox.Text = PermitirCaracteres(txtTextBox.Text, "1234567890/", Aux, Aux)
                    Case Else
                        If Mid(txtTextBox.Text, Aux - 1, 1) = "/" Then
                            txtTextBox.Text = PermitirCaracteres(txtTextBox.Text, "1234567890", Aux, Aux)
                        Else
                            txtTextBox.Text = PermitirCaracteres(txtTextBox.Text, "1234567890/", Aux, Aux)
                            If Mid(txtTextBox.Text, Aux - 2, 1) <> "/" Then
                                If Mid(txtTextBox.Text, Aux, 1) <> "/" Then
                                    txtTextBox.Text = Left(txtTextBox.Text, Aux - 1) & "/" & Mid(txtTextBox.Text, Aux)
                                End If
                            End If
                        End If
                End Select
            End If
        Case 52
            'Cambiar corchetes por paréntesis
            txtTextBox.Text = Replace(txtTextBox.Text, "[", "(")
            txtTextBox.Text = Replace(txtTextBox.Text, "]", ")")
        Case 53
            'Utilidades de Difusión
            If ContarCaracter(txtTextBox.Text, "/") > 1 Then
                txtTextBox.Text = PermitirCaracteres(txtTextBox.Text, "1234567890", Aux, Aux)
            Else
                txtTextBox.Text = PermitirCaracteres(txtTextBox.Text, "1234567890/ ", Aux, Aux)
            End If
            txtTextBox.Text = Replace(txtTextBox.Text, " ", "/")
        Case 54
            'Direcciones WEB, RUTAS ETC
            txtTextBox.Text = UCase(txtTextBox.Text)
            ' Upper-cases the text and keeps only the listed letters, digits and punctuation
            ' before the caret; anything else there, such as a colon or hyphen, is removed.
            txtTextBox.Text = PermitirCaracteres(txtTextBox.Text, "1234567890QWERTYUIOPASDFGHJKLÑZXCVBNMÇ,.(){}\/;%", Nuevo, Aux)

        Case 55
            'Texto sin apástofes
            txtTextBox.Text = Replace(txtTextBox.Text, "'", "´")
            txtTextBox.Text = NoPermitirCaracteres(txtTextBox.Text, "'=_", Nuevo, Aux)
        Case 56
            'Texto Pasar a mayusculas sin apástofes
            txtTextBox.Text = Replace(UCase(txtTextBox.Text), "'", "´")
            txtTextBox.Text = NoPermitirCaracteres(txtTextBox.Text, "'=_", Nuevo, Aux)
    End Select
    ' New caret = old caret plus the change in length. Example: "12a3" with the caret after "a"
    ' under code 1 becomes "123"; the length drops from 4 to 3, so the caret moves from 3 to 2,
    ' right after "2".
    Aux = Aux - c + Len(txtTextBox.Text)
    If Aux < 0 Then Aux = 0
    txtTextBox.SelectionStart = Aux
    txtTextBox.SelectionLength = 0

    ' The guard is lowered before the error report, so a later call can format again even after a
    ' failure.
    bFormateandoControl = False
    If Err.Number Then
        MsgBox("[FormatoTextBox] Hubo un error durante la operación : " & vbNewLine & Err.Description, MsgBoxStyle.Critical)
        Err.Clear()
    End If
    On Error GoTo 0
End Sub

''' <summary>
''' Returns the 1-based start of the Posicion-th occurrence of Caracter, or -1 when there are fewer
''' occurrences. Caracter may be several characters long. Example: ("a,b,c", ",", 2) gives 4.
''' </summary>
Public Function BuscaCaracter(ByVal Texto As String, ByVal Caracter As String, Optional ByVal Posicion As Integer = 1) As Integer
    Dim Pos As Integer, Contador As Integer, Temp As String
    BuscaCaracter = -1
    For Pos = 1 To Len(Texto)
        If Mid(Texto, Pos, Len(Caracter)) = Caracter Then
            Contador = Contador + 1
            If Contador = Posicion Then
                BuscaCaracter = Pos
                Exit Function
            End If
        End If
    Next Pos
End Function
''' <summary>
''' On Enter, queues a TAB keystroke so focus moves to the next control, and returns 0 so the caller
''' can discard the key. Any other key code comes back unchanged.
''' </summary>
Public Function Tabular(ByVal keyascii As Integer) As Integer
    If keyascii = Keys.Return Then
        System.Windows.Forms.SendKeys.Send("{TAB}")
        Tabular = 0
    Else
        Tabular = keyascii
    End If
End Function
''' <summary>
''' Prepends Ch until the length reaches Numero; longer text comes back as it is. Example: ("7", 3)
''' gives "007".
''' </summary>
Public Function RellenaCar(ByVal Cadena As String, ByVal Numero As Integer, Optional ByVal Ch As String = "0") As String
    Dim Ln As Integer
    RellenaCar = Cadena
    Ln = Len(RellenaCar)
    While (Len(RellenaCar) < Numero)
        RellenaCar = Ch & RellenaCar
    End While
End Function
''' <summary>
''' Same padding as RellenaCar but on the right: ("7", 3) gives "700".
''' </summary>
Public Function RellenaCarDer(ByVal Cadena As String, ByVal numero As Integer, Optional ByVal Ch As String = "0") As String
    Dim Ln As Integer
    RellenaCarDer = Cadena
    Ln = Len(RellenaCarDer)
    While (Len(RellenaCarDer) < numero)
        RellenaCarDer = RellenaCarDer & Ch
    End While
End Function
''' <summary>
''' Normalizes a decimal number being typed into comma form. Periods become commas, and only one
''' comma is kept: the one at Cursor if there is one there, otherwise the first. Leading zeros of
''' the integer part go away through CDbl.
''' </summary>
Public Function TextoDecimal(ByVal Texto As String, Optional ByVal Cursor As Integer = 1) As String
    Dim Ln1 As Integer
    Ln1 = Len(Texto)
    Texto = Replace(Texto, ".", ",")
    If Cursor > Len(Texto) Then Cursor = Len(Texto)
    If Cursor < 1 Then Cursor = 1
    ' A lone separator becomes "0," with the cursor on the comma.
    If Texto = "," Then Texto = "0," : Cursor = Len(Texto)
    If Not Mid(Texto, Cursor, 1) = "," Then
        ' With no comma at the cursor, the first comma is used. With none at all, text starting
        ' with a digit is reparsed with CDbl ("007" gives "7"), and other text is returned
        ' unchanged.
        Cursor = BuscaCaracter(Texto, ",")
        If Cursor = -1 Then
            If Len(Texto) = 0 Then
                TextoDecimal = ""
            Else
                If Asc(Mid(Texto, 1, 1)) >= Asc("0") And Asc(Mid(Texto, 1, 1)) <= Asc("9") Then
                    TextoDecimal = CStr(CDbl(Texto))
                Else
                    TextoDecimal = Texto
                End If
            End If
            Exit Function
        End If
    End If
    ' After this count, Cursor - Ln1 + Len(Texto) is the number of digits before the chosen comma
    ' once all commas are gone. Example: "01,5,3" with Cursor 3 has one comma after it, so Cursor
    ' becomes 4. The digits "0153" then give 4 - 6 + 4 = 2, so "01" becomes 1 and the result is
    ' "1,53".
    Cursor = Cursor + ContarCaracter(Texto, ",", Cursor + 1)
    Texto = Replace(Texto, ",", "")
    If Cursor - Ln1 + Len(Texto) = 0 Then
        ' No digits stand before the chosen comma, so a zero is supplied: ",5" gives "0,5".
        Texto = "0," & Mid(Texto, Cursor - Ln1 + Len(Texto) + 1)
    Else
        Texto = CDbl(Left(Texto, Cursor - Ln1 + Len(Texto))) & "," & Mid(Texto, Cursor - Ln1 + Len(Texto) + 1)
    End If
    TextoDecimal = Texto
End Function
''' <summary>
''' Converts a value read from a data row into something a control can show. Nothing and DBNull
''' become ValorPorNull, and strings are trimmed. Dates become "dd/MM/yyyy HH:mm:ss" text unless
''' Fecha_a_Cadena is False, and anything else is returned as is.
''' </summary>
Public Function ExtraeCampo(ByVal Campo As Object, Optional ByVal ValorPorNull As Object = "", Optional ByVal Fecha_a_Cadena As Boolean = True) As Object
    If Not Campo Is Nothing Then
        Select Case Type.GetTypeCode(Campo.GetType)
            Case TypeCode.DBNull
                ExtraeCampo = ValorPorNull
            Case TypeCode.Empty
                ExtraeCampo = ValorPorNull
            Case TypeCode.DateTime
                If Fecha_a_Cadena Then
                    ExtraeCampo = Format(Campo, "dd/MM/yyyy HH:mm:ss")
                Else
                    ExtraeCampo = Campo
                End If

            Case TypeCode.String
                ExtraeCampo = Trim(Campo)
            Case Else
                ExtraeCampo = Campo
        End Select
    Else
        ExtraeCampo = ValorPorNull
    End If
End Function

''' <summary>
''' Same conversion as ExtraeCampo with a caller-chosen date format. Campo must not be Nothing,
''' because GetType is called on it directly.
''' </summary>
Public Function ExtraeCampo2(ByVal Campo As Object, Optional ByVal ValorPorNull As Object = "", Optional ByVal FormatoFecha As String = "dd/MM/yy HH:mm") As Object
    Select Case Type.GetTypeCode(Campo.GetType)
        Case TypeCode.DBNull
            ExtraeCampo2 = ValorPorNull
        Case TypeCode.Empty
            ExtraeCampo2 = ValorPorNull
        Case TypeCode.DateTime
            ExtraeCampo2 = Format(Campo, FormatoFecha)
        Case TypeCode.String
            ExtraeCampo2 = Trim(Campo)
        Case Else
            ExtraeCampo2 = Campo
    End Select

End Function

''' <summary>
''' Like ExtraeCampo2 with dates cut to day and month; Campo must not be Nothing.
''' </summary>
Public Function ExtraeCampo3(ByVal Campo As Object, Optional ByVal ValorPorNull As Object = "") As Object
    Select Case Type.GetTypeCode(Campo.GetType)
        Case TypeCode.DBNull
            ExtraeCampo3 = ValorPorNull
        Case TypeCode.Empty
            ExtraeCampo3 = ValorPorNull
        Case TypeCode.DateTime
            ExtraeCampo3 = Format(Campo, "dd/MM")
        Case TypeCode.String
            ExtraeCampo3 = Trim(Campo)
        Case Else
            ExtraeCampo3 = Campo
    End Select
End Function

''' <summary>
''' Like ExtraeCampo2 with dates reduced to hours and minutes; Campo must not be Nothing.
''' </summary>
Public Function ExtraeCampo4(ByVal Campo As Object, Optional ByVal ValorPorNull As Object = "") As Object
    Select Case Type.GetTypeCode(Campo.GetType)
        Case TypeCode.DBNull
            ExtraeCampo4 = ValorPorNull
        Case TypeCode.Empty
            ExtraeCampo4 = ValorPorNull
        Case TypeCode.DateTime
            ExtraeCampo4 = Format(Campo, "HH:mm")
        Case TypeCode.String
            ExtraeCampo4 = Trim(Campo)
        Case Else
            ExtraeCampo4 = Campo
    End Select
End Function

''' <summary>
''' Left-pads with "0" up to NumDigitos, which as a Byte is at most 255; text already that long or
''' longer is returned unchanged. Example: ("5", 3) gives "005".
''' </summary>
Public Function Rellena(ByVal Texto As String, ByVal NumDigitos As Byte) As String
    Dim Nul As Byte, i As Byte
    Dim Bant As String
    If Len(Texto) < NumDigitos Then
        Bant = ""
        Nul = ((Math.Abs(Len(Texto) - NumDigitos)))
        For i = 1 To Nul
            Bant = Bant & "0"
        Next
        Rellena = Bant & Texto
    Else
        Rellena = Texto
    End If
End Function

''' <summary>
''' Moves focus on by sending TAB, but only when the active control takes part in tab order.
''' SendWait returns after the keystroke has been processed.
''' </summary>
Public Sub SendEnter(ByVal frm As System.Windows.Forms.Form)
    On Error Resume Next
    If Not frm.ActiveControl.TabStop Then Exit Sub
    System.Windows.Forms.SendKeys.SendWait("{TAB}")
    On Error GoTo 0
End Sub

''' <summary>
''' Focuses the control only when it is enabled and visible. A TextBox, matched by its exact type
''' name, also gets its text selected unless it is multiline, whether or not it could take focus.
''' </summary>
Public Sub SetFocus2(ByVal Obj As Object)
    ' Si no está deshabilitado o invisible
    Dim txt As System.Windows.Forms.TextBox
    If Obj.Enabled And Obj.Visible Then Obj.Focus()
    If LCase(TypeName(Obj)) = "textbox" Then
        txt = Obj
        ' Si el objeto de la propiedad Multiline está activo, no seleccionar el texto
        If txt.Multiline = True Then
            Exit Sub
        End If
        txt.SelectAll()
    End If
End Sub
''' <summary>
''' Jumps an editable ComboBox to the first item starting with the current text plus the typed key,
''' then highlights the part not yet typed; FindString ignores case. Keys outside 32 to 125 are
''' ignored, and the function returns True in every case. Example: text "Ma" and key "d" with an
''' item "Madrid" selects it and highlights "rid".
''' </summary>
Public Function BuscaCombo(ByRef Combo As System.Windows.Forms.ComboBox, ByVal key As Integer) As Boolean
    Dim Pos As Short
    BuscaCombo = True
    ' Si key es un caracter autorizado lo añadimos en la columna de texto,
    If key < 32 Or key > 125 Then
    Else
        Pos = Len(Combo.Text + Chr(key))
        Combo.SelectedIndex = Combo.FindString(Combo.Text + Chr(key))
        Combo.SelectedItem = Combo.FindString(Combo.Text + Chr(key))
        ' Pos is the length of what was typed, so a tail is highlighted only when the selected
        ' item is longer than that.
        If Pos < Len(Combo.Text) Then
            Combo.SelectionStart = Pos
            Combo.SelectionLength = Len(Combo.Text) - Pos
        End If
    End If
End Function

''' <summary>
''' True when CDate can read the text as a date under the current culture; the error from a failed
''' conversion is caught and cleared.
''' </summary>
Public Function CompruebaFecha(ByVal Fecha As String) As Boolean
    Dim D As Date
    On Error Resume Next
    Err.Clear()
    D = CDate(Fecha)
    If Err.Number Then
        CompruebaFecha = False
    Else
        CompruebaFecha = True
    End If
    On Error GoTo 0
End Function

''' <summary>
''' Same check using CDbl, so the current culture decides whether the comma or the period is the
''' decimal mark.
''' </summary>
Public Function CompruebaFloat(ByVal Numero As String) As Boolean
    Dim F As Double
    On Error Resume Next
    Err.Clear()
    F = CDbl(Numero)
    If Err.Number Then
        CompruebaFloat = False
    Else
        CompruebaFloat = True
    End If
    On Error GoTo 0
End Function
''' <summary>
''' Maps a Spanish month name, case-insensitive and without accents, to its number; anything else
''' gives 0. The string results are converted to Integer on return.
''' </summary>
Public Function NumeroMes(ByVal Mes As String) As Integer
    Select Case UCase(Mes)
        Case "ENERO" : Return "1"
        Case "FEBRERO" : Return "2"
        Case "MARZO" : Return "3"
        Case "ABRIL" : Return "4"
        Case "MAYO" : Return "5"
        Case "JUNIO" : Return "6"
        Case "JULIO" : Return "7"
        Case "AGOSTO" : Return "8"
        Case "SEPTIEMBRE" : Return "9"
        Case "OCTUBRE" : Return "10"
        Case "NOVIEMBRE" : Return "11"
        Case "DICIEMBRE" : Return "12"
        Case Else : Return "0"
    End Select
End Function
''' <summary>
''' Inverse of NumeroMes: 1 to 12 give the capitalized Spanish name, and anything else gives an
''' empty string.
''' </summary>
Public Function TextoMes(ByVal Mes As Integer) As String
    Select Case Mes
        Case 1 : Return "Enero"
        Case 2 : Return "Febrero"
        Case 3 : Return "Marzo"
        Case 4 : Return "Abril"
        Case 5 : Return "Mayo"
        Case 6 : Return "Junio"
        Case 7 : Return "Julio"
        Case 8 : Return "Agosto"
        Case 9 : Return "Septiembre"
        Case 10 : Return "Octubre"
        Case 11 : Return "Noviembre"
        Case 12 : Return "Diciembre"
        Case Else : Return ""
    End Select
End Function
''' <summary>
''' Monday-based: 1 is Lunes through 6 Sabado, and every other value, 0 and 7 included, gives
''' Domingo. A .NET DayOfWeek (Sunday = 0) therefore maps correctly, while Weekday with its default
''' Sunday = 1 does not.
''' </summary>
Public Function TextoSemana(ByVal Dia As Integer) As String
    Select Case Dia
        Case 1 : Return "Lunes"
        Case 2 : Return "Martes"
        Case 3 : Return "Miercoles"
        Case 4 : Return "Jueves"
        Case 5 : Return "Viernes"
        Case 6 : Return "Sabado"
        Case Else : Return "Domingo"
    End Select
End Function
''' <summary>
''' Reverses Encripta by reading the text in groups of three characters. Val reads each group's
''' number, skipping spaces, and Chr turns it back into a character; the loop ends once Mid finds
''' nothing left.
''' </summary>
Public Function Desencripta(ByVal pas As String) As String
    Dim i As Long
    Desencripta = ""
    i = 1
    Do While Mid(pas, i, 1) <> ""
        Desencripta = Desencripta & Chr(Val(Mid(pas, i, 3)))
        i = i + 3
    Loop
End Function
''' <summary>
''' Writes each character as its Asc code from Str, which puts a leading space before a non-negative
''' number, then left-pads it with zeros to three characters. Example: "A" gives " 65", and a code
''' of 5 gives "0 5", which Desencripta reads back as 5.
''' </summary>
Public Function Encripta(ByVal pas As String) As String
    Dim i As Long
    Encripta = ""
    i = 1
    Do While Mid(pas, i, 1) <> ""
        Encripta = Encripta & Rellena(Str(Asc(Mid(pas, i, 1))), 3)
        i = i + 1
    Loop
End Function
''' <summary>
''' Clears the combo and fills it from the first column of the first table, preceded by Elemento1
''' when that is not empty, then selects the first entry if there is one. Values pass through
''' ExtraeCampo, so nulls show as "" and dates as text. The DataSet must hold at least one table.
''' </summary>
Public Sub ComboData(ByVal Datos As DataSet, ByRef Combo As ComboBox, Optional ByVal Elemento1 As String = "")
    'Inicializar el combo
    Dim Registro As DataRow
    Combo.Items.Clear()
    'Insertar un elemento en blanco/Todos
    If Not Elemento1 = "" Then Combo.Items.Add(Elemento1)
    'Insertar elementos
    If Datos.Tables(0).Rows.Count > 0 Then
        For Each Registro In Datos.Tables(0).Rows
            Combo.Items.Add(ExtraeCampo(Registro(0)))
        Next
    End If
    If Combo.Items.Count > 0 Then
        Combo.SelectedIndex = 0
    End If
End Sub

''' <summary>
''' Walks the control tree; any control that has children is recursed into and is itself left alone.
''' Among the rest, TextBoxes are made read-only rather than disabled. ComboBox, CheckBox,
''' DateTimePicker and Button are enabled or disabled, and all other controls are untouched.
''' </summary>
Public Sub HabilitarControl(ByRef Cont As System.Windows.Forms.Control, ByVal Activo As Boolean)
    Dim Obj As System.Windows.Forms.Control
    'Comprobar si tiene controles
    If Cont.Controls.Count > 0 Then
        ' These instances only supply type names. Types are compared by full name, so a subclass
        ' of TextBox or Button is not matched.
        Dim Txt As System.Windows.Forms.TextBox = New System.Windows.Forms.TextBox
        Dim Chk As System.Windows.Forms.CheckBox = New System.Windows.Forms.CheckBox
        Dim Cal As System.Windows.Forms.DateTimePicker = New System.Windows.Forms.DateTimePicker
        Dim Cbo As System.Windows.Forms.ComboBox = New System.Windows.Forms.ComboBox
        Dim Gb As System.Windows.Forms.GroupBox = New System.Windows.Forms.GroupBox
        Dim btn As Windows.Forms.Button = New System.Windows.Forms.Button
        Dim List As System.Windows.Forms.ListView = New System.Windows.Forms.ListView
        'Consultar cada control
        For Each Obj In Cont.Controls

            'Si el control contiene controles
            If Obj.Controls.Count > 0 Then
                'Habilitar controleles del contenedor del control
                Call HabilitarControl(Obj, Activo)
            Else
                'Comprobar el tipo de control
                If Obj.GetType.ToString = Txt.GetType.ToString Then
                    Txt = Obj
                    Txt.ReadOnly = Not Activo

                ElseIf Obj.GetType.ToString = Cbo.GetType.ToString Then
                    Cbo = Obj
                    Cbo.Enabled = Activo

                ElseIf Obj.GetType.ToString = Chk.GetType.ToString Then
                    Chk = Obj
                    Chk.Enabled = Activo

                ElseIf Obj.GetType.ToString = Cal.GetType.ToString Then
                    Cal = Obj
                    Cal.Enabled = Activo

                ElseIf Obj.GetType.ToString = btn.GetType.ToString Then
                    btn = Obj
                    btn.Enabled = Activo
                End If
            End If
        Next
    End If
End Sub

''' <summary>
''' Walks only into GroupBox, Panel and TabPage. Labels, DataGridViews, the tree grid and ListViews
''' are left alone, and TextBoxes become read-only. Every other control has Enabled set as a whole,
''' including other containers such as a TabControl.
''' </summary>
Public Sub HabilitarControlesForm(ByVal Contenedor As System.Windows.Forms.Control, ByVal Accion As Boolean)
    Dim Control As System.Windows.Forms.Control
    'Declaración de controles
    Dim Txt As System.Windows.Forms.TextBox = New System.Windows.Forms.TextBox
    Dim Chk As System.Windows.Forms.CheckBox = New System.Windows.Forms.CheckBox
    Dim Cal As System.Windows.Forms.DateTimePicker = New System.Windows.Forms.DateTimePicker
    Dim Cbo As System.Windows.Forms.ComboBox = New System.Windows.Forms.ComboBox
    Dim Gb As System.Windows.Forms.GroupBox = New System.Windows.Forms.GroupBox
    Dim panel As System.Windows.Forms.Panel = New System.Windows.Forms.Panel
    Dim Pestaña As System.Windows.Forms.TabPage = New System.Windows.Forms.TabPage
    Dim btn As Windows.Forms.Button = New System.Windows.Forms.Button
    Dim butt As System.Windows.Forms.ToolStripButton = New System.Windows.Forms.ToolStripButton
    Dim bt As Windows.Forms.ToolBarButton = New Windows.Forms.ToolBarButton
    Dim Label As Windows.Forms.Label = New Windows.Forms.Label
    Dim Obj As System.Windows.Forms.Control = New System.Windows.Forms.Control
    Dim dvg1 As System.Windows.Forms.DataGridView = New System.Windows.Forms.DataGridView
    Dim TreeGrid As New AdvancedDataGridView.TreeGridView
    Dim List As System.Windows.Forms.ListView = New System.Windows.Forms.ListView
    Dim ControlName As String
    'Consultar cada control
    For Each Control In Contenedor.Controls
        ControlName = Control.GetType().ToString()
        'Si el control contiene controles
        If ControlName = Gb.GetType.ToString Then
            Call HabilitarControlesForm(Control, Accion)
        ElseIf ControlName = panel.GetType.ToString Then
            Call HabilitarControlesForm(Control, Accion)
        ElseIf ControlName = Pestaña.GetType.ToString Then
            Call HabilitarControlesForm(Control, Accion)
        ElseIf ControlName = butt.GetType.ToString Then
        ElseIf ControlName = bt.GetType.ToString Then
        ElseIf ControlName = Label.GetType.ToString Then
        ElseIf ControlName = Txt.GetType.ToString Then
            'Comprobar el tipo de control
            Txt = Control
            Txt.ReadOnly = Not Accion

        ElseIf ControlName = dvg1.GetType.ToString Then
        ElseIf ControlName = TreeGrid.GetType.ToString Then
        ElseIf ControlName = List.GetType.ToString Then
        Else
            Control.Enabled = Accion
        End If
    Next
End Sub

''' <summary>
''' Resets input controls, walking only into GroupBox, Panel and TabPage. Bordered labels are
''' cleared, TextBoxes emptied, combos set to their first item, check boxes unchecked and date
''' pickers set to now. A TabControl is not walked into, so its pages are reached only when one of
''' them is passed in directly.
''' </summary>
Public Sub InicializarControles(ByVal Contenedor As System.Windows.Forms.Control)
    Dim Control As System.Windows.Forms.Control
    'Declaración de controles
    Dim Txt As System.Windows.Forms.TextBox = New System.Windows.Forms.TextBox
    Dim Chk As System.Windows.Forms.CheckBox = New System.Windows.Forms.CheckBox
    Dim Cal As System.Windows.Forms.DateTimePicker = New System.Windows.Forms.DateTimePicker
    Dim Cbo As System.Windows.Forms.ComboBox = New System.Windows.Forms.ComboBox
    Dim Gb As System.Windows.Forms.GroupBox = New System.Windows.Forms.GroupBox
    Dim panel As System.Windows.Forms.Panel = New System.Windows.Forms.Panel
    Dim Pestaña As System.Windows.Forms.TabPage = New System.Windows.Forms.TabPage
    Dim Btn As Windows.Forms.Button = New Windows.Forms.Button
    Dim butt As System.Windows.Forms.ToolStripButton = New System.Windows.Forms.ToolStripButton
    Dim bt As Windows.Forms.ToolBarButton = New Windows.Forms.ToolBarButton
    Dim Label As Windows.Forms.Label = New Windows.Forms.Label
    Dim Obj As System.Windows.Forms.Control = New System.Windows.Forms.Control
    Dim ControlName As String
    'Consultar cada control
    For Each Control In Contenedor.Controls
        ControlName = Control.GetType().ToString()
        'Si el control contiene controles
        If ControlName = Gb.GetType.ToString Then
            Call InicializarControles(Control)
        ElseIf ControlName = panel.GetType.ToString Then
            Call InicializarControles(Control)
        ElseIf ControlName = Pestaña.GetType.ToString Then
            Call InicializarControles(Control)
        ElseIf ControlName = butt.GetType.ToString Then
        ElseIf ControlName = bt.GetType.ToString Then
        ElseIf ControlName = Label.GetType.ToString Then
            Label = Control
            'Limpiar el texto si tiene borde
            If Not Label.BorderStyle = BorderStyle.None Then Label.Text = ""
        ElseIf ControlName = Txt.GetType.ToString Then
            Txt = Control
            Txt.Text = ""
        ElseIf ControlName = Cbo.GetType.ToString Then
            Cbo = Control
            'Seleccionar el primer elemento
            If Cbo.Items.Count > 0 Then Cbo.SelectedIndex = 0
        ElseIf ControlName = Chk.GetType.ToString Then
            Chk = Control
            Chk.Checked = False
        ElseIf ControlName = Cal.GetType.ToString Then
            Cal = Control
            Cal.Value = Now
        End If
    Next
End Sub

''' <summary>
''' Turns each character into its Asc code stored as one byte. An empty string gives Nothing rather
''' than an empty array, so ASCIIE_String cannot take that result back without a Nothing check.
''' </summary>
Public Function ASCIIE_Bytes(ByVal Cadena As String) As Byte()
    Dim ii As Integer
    'Devolver nulo con cadena vacia
    If Not Cadena.Length > 0 Then Return Nothing
    'Dimensionar la matriz resultado
    Dim TemporalByte(Cadena.Length - 1) As Byte

    'Llenar con los códigos ascii cada elemento
    For ii = 1 To Cadena.Length
        TemporalByte(ii - 1) = Asc(Mid(Cadena, ii, 1))
    Next

    Return TemporalByte

End Function
''' <summary>
''' Inverse of ASCIIE_Bytes, using Chr on each byte. An empty array gives "", and Nothing fails at
''' GetLength.
''' </summary>
Public Function ASCIIE_String(ByVal matriz() As Byte) As String
    'Cadena Temporal
    Dim Temporal As String = ""
    'Crear la cadena de caracteres
    For ii As Integer = 0 To matriz.GetLength(0) - 1
        Temporal &= Chr(matriz(ii))
    Next
    Return Temporal
End Function


End Module
