''' <summary>
''' Drives the project form's box view through its buttons and dialogs. ConBultos builds a form
''' holding three boxes, Asignar selects rows and answers the pallet-assignment dialog, and Numeros
''' reads back each row's numbering. The tests check how adding, assigning, unassigning and deleting
''' boxes renumber the rows. They also check that a serial typed in either grid reaches
''' ArticulosCajasPalet whatever the lot text, and that a repeated serial or one containing '|' is
''' refused.
''' </summary>
Public Class BultosTests
    ''' <summary>Box view with 3 boxes of 1 Monitor each, on no pallet.</summary>
    Private Shared Function ConBultos() As Etiquetado.frmProyectoImpresion
        Dim f As Etiquetado.frmProyectoImpresion = ConPedido(False)
        ' The box-type answer is queued before the click that opens the dialog asking for it.
        Responder(TipoBulto(0, "", "1"))
        f.btnAñadirBultos.PerformClick()
        Return f
    End Function

    ''' <summary>Selects the rows and works dlgAsignarPalet: a new pallet (Palet ""), an existing one or none (Palet Nothing).</summary>
    Private Shared Sub Asignar(ByVal f As Etiquetado.frmProyectoImpresion, ByVal Palet As String, ByVal ParamArray Filas() As Integer)
        ' The current cell is moved before the loop, so that moving it does not undo the row
        ' selection the loop then builds.
        f.dgBultos.CurrentCell = f.dgBultos.Rows(Filas(0)).Cells(0)
        For Each i As Integer In Filas
            f.dgBultos.Rows(i).Selected = True
        Next
        Responder(CType(Sub(d)
                            Dim a As Etiquetado.dlgAsignarPalet = CType(d, Etiquetado.dlgAsignarPalet)
                            a.opDesasignarPalet.Checked = Palet Is Nothing
                            ' VB compares Nothing as equal to "", so Nothing checks only the
                            ' unassign option, while "" checks neither option and leaves the
                            ' new-pallet choice.
                            a.opPaletExistente.Checked = Palet <> ""
                            a.txtNPalet.Text = Palet
                            ' Clicked after this answer returns, so that its own message box is answered too.
                            a.BeginInvoke(New MethodInvoker(AddressOf a.btnAceptar.PerformClick))
                        End Sub, Action(Of Form)), DialogResult.OK)
        f.btnAsignarPalets.PerformClick()
    End Sub

    ''' <summary>Pallet, box in pallet and general box number of each row.</summary>
    Private Shared Function Numeros(ByVal f As Etiquetado.frmProyectoImpresion) As String()
        ' Each row becomes pallet/box-in-pallet/general number, for example "-/2/2" for the second
        ' box on no pallet.
        Return f.dgBultos.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("/", r.Cells(f.cNPaletBultos.Index).Value, r.Cells(f.cNBultoPaletBultos.Index).Value, r.Cells(f.cNBultoBultos.Index).Value)).ToArray()
    End Function

    <Fact>
    Public Sub AñadeBultosLosAsignaAUnPaletYTomaUnNumSerie()
        Con(AddressOf ConBultos, Sub(f)
                                     Assert.Equal("0", Pendiente(f, 0))
                                     Assert.Equal(New String() {"-/1/1", "-/2/2", "-/3/3"}, Numeros(f))
                                     ' Rows 0 and 1 go to a new pallet 1 as boxes 1 and 2. The one
                                     ' left unassigned restarts at box 1 among the unassigned
                                     ' boxes but keeps general number 3.
                                     Asignar(f, "", 0, 1)
                                     Assert.Equal(New String() {"1/1/1", "1/2/2", "-/1/3"}, Numeros(f))
                                     Escribir(f.dgBultos, 2, f.cNSerieBultos.Index, "sn9")
                                     ' Writing in the grid updates the box's row in the DataSet,
                                     ' found here by its general number.
                                     Assert.Equal("sn9", Etiquetado.Aplicacion.dsProyecto.ArticulosCajasPalet.Select("NBultoGeneral=3").Single()("NSerie"))
                                     Assert.Equal("LightGreen", f.dgBultos.Rows(2).Cells(f.cNSerieBultos.Index).Style.BackColor.Name)
                                     f.btnSeleccionarTodoBultos.PerformClick()
                                     Assert.Equal(3, f.dgBultos.SelectedRows.Count)
                                 End Sub)
    End Sub

    <Fact>
    Public Sub AsignaAPaletExistenteDesasignaYEliminaRenumerando()
        Con(AddressOf ConBultos, Sub(f)
                                     ' Assigning only the third box moves it to the top as 1/1/1,
                                     ' and the general numbers follow the new row order.
                                     Asignar(f, "", 2)
                                     Assert.Equal(New String() {"1/1/1", "-/1/2", "-/2/3"}, Numeros(f))
                                     ' Pallet 7 does not exist, so only the warnings are recorded,
                                     ' and the next assignment starts from the same numbering.
                                     Asignar(f, "7", 1)
                                     Assert.Equal(New String() {"El nº de palé indicado no se encuentra en la tabla", "?"}, Avisos.ToArray())
                                     Asignar(f, "1", 1)
                                     Assert.Equal(New String() {"1/1/1", "1/2/2", "-/1/3"}, Numeros(f))
                                     Asignar(f, Nothing, 0)
                                     Assert.Equal(New String() {"1/1/1", "-/1/2", "-/2/3"}, Numeros(f))
                                     f.dgBultos.CurrentCell = f.dgBultos.Rows(0).Cells(0)
                                     ' Yes confirms the deletion; afterwards the pending count for
                                     ' the order's first article rises from 0 to 1, and the two
                                     ' remaining boxes are renumbered 1 and 2.
                                     Responder(DialogResult.Yes)
                                     f.btnEliminarBultos.PerformClick()
                                     Assert.Equal("1", Pendiente(f, 0))
                                     Assert.Equal(New String() {"-/1/1", "-/2/2"}, Numeros(f))
                                 End Sub)
    End Sub

    ''' <summary>A serial typed in either view reaches its unit when the lot, as loaded from the serials file, is "007"
    ''' or "L1".</summary>
    <Theory>
    <InlineData(False, 0, "007")>
    <InlineData(False, 0, "L1")>
    <InlineData(True, 3, "007")>
    Public Sub ElNumSerieLlegaConUnLoteDeTexto(ByVal VistaPalets As Boolean, ByVal Fila As Integer, ByVal Lote As String)
        Dim csv As String = Path.Combine(Path.GetTempPath(), "numserie_lote.csv")
        ' The copied serials file replaces ADJ1's lot "1" with the given text, to check that a lot
        ' with leading zeros or letters is kept as text.
        File.WriteAllText(csv, File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Datos", "numserie.csv")).Replace(";ADJ1;1;", ";ADJ1;" & Lote & ";"), Encoding.Default)
        Con(Function() EtiquetasTests.Cargar(csv, VistaPalets), Sub(f)
                                                                    If VistaPalets Then f.btnDesplegarPalets.PerformClick()
                                                                    Escribir(If(VistaPalets, f.dgPalets, f.dgBultos), Fila, If(VistaPalets, f.cNSerieArticuloPalets.Index, f.cNSerieBultos.Index), "sn9")
                                                                    ' Single proves that exactly one unit took the
                                                                    ' serial, and its NLote must equal the lot string
                                                                    ' unchanged, "007" included.
                                                                    Assert.Equal(Lote, Etiquetado.Aplicacion.dsProyecto.ArticulosCajasPalet.Select("NSerie='sn9'").Single()("NLote"))
                                                                End Sub)
    End Sub

    <Theory>
    <InlineData("sn1", "El nº de serie especificado ya ha sido introducido")>
    <InlineData("s|2", "El nº de serie no puede contener caracteres especiales como el caracter '|'")>
    Public Sub RechazaNumSerieRepetidoOConBarra(ByVal Serie As String, ByVal Aviso As String)
        Con(AddressOf ConBultos, Sub(f)
                                     Escribir(f.dgBultos, 0, f.cNSerieBultos.Index, "sn1")
                                     ' This answers the warning raised by the rejected second
                                     ' write.
                                     Responder(DialogResult.OK)
                                     Escribir(f.dgBultos, 1, f.cNSerieBultos.Index, Serie)
                                     Assert.Equal(New String() {Aviso}, Avisos.ToArray())
                                     Assert.Equal("", f.dgBultos.Rows(1).Cells(f.cNSerieBultos.Index).Value)
                                     ' A refused serial empties the cell and paints it LightCoral,
                                     ' unlike the LightGreen of an accepted one.
                                     Assert.Equal("LightCoral", f.dgBultos.Rows(1).Cells(f.cNSerieBultos.Index).Style.BackColor.Name)
                                 End Sub)
    End Sub
End Class
