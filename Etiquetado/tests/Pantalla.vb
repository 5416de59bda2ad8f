' The screens share one UI thread and the answers queued here, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: runs the program's screens on one UI thread, as Module1.Main opens them, and
''' answers the modal windows they open, in order: a DialogResult answers a message box, a String
''' is the path typed into a file dialog, an Action(Of Form) works a dialog of the program's own.
''' </summary>
Public Module Pantalla
    Public Avisos As New List(Of String)
    Private Respuestas As New Queue(Of Object)
    Private Hilo As Thread
    Private Reloj As System.Windows.Forms.Timer
    Private Trabajo As New System.Collections.Concurrent.BlockingCollection(Of Action)

    ''' <summary>Runs the code on the UI thread and rethrows what it throws.</summary>
    Public Sub EnUI(ByVal Codigo As Action)
        If Hilo Is Nothing Then
            Hilo = New Thread(Sub()
                                  For Each a As Action In Trabajo.GetConsumingEnumerable()
                                      a()
                                  Next
                              End Sub)
            Hilo.IsBackground = True
            Hilo.SetApartmentState(ApartmentState.STA)
            Hilo.Start()
        End If
        Dim fallo As Exception = Nothing
        Dim hecho As New ManualResetEvent(False)
        Trabajo.Add(Sub()
                        Try
                            Codigo()
                        Catch ex As Exception
                            fallo = ex
                        Finally
                            hecho.Set()
                        End Try
                    End Sub)
        ' A screen that never returns fails its test instead of holding up the whole run.
        If Not hecho.WaitOne(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("The screen did not return in two minutes")
        If fallo IsNot Nothing Then Throw New Exception(fallo.ToString(), fallo)
    End Sub

    ''' <summary>Creates and shows the screen whose class is named, as Module1.Main does.</summary>
    Public Function Abrir(ByVal Nombre As String) As Form
        Dim f As Form = CType(Activator.CreateInstance(GetType(Etiquetado.Module1).Assembly.GetType("Etiquetado." & Nombre, True)), Form)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Closes a project screen, answering No to its save prompt.</summary>
    Public Sub Cerrar(ByVal f As Form)
        Responder(DialogResult.No)
        f.Close()
    End Sub

    ''' <summary>Queues the answers for the modal windows that the next action opens. A window
    ''' that finds no answer left is cancelled, and "?" is added to Avisos.</summary>
    Public Sub Responder(ByVal ParamArray r() As Object)
        Avisos.Clear()
        Respuestas.Clear()
        For Each x As Object In r
            Respuestas.Enqueue(x)
        Next
        If Reloj IsNot Nothing Then Exit Sub
        Reloj = New System.Windows.Forms.Timer()
        Reloj.Interval = 50
        AddHandler Reloj.Tick, Sub()
                                   ' The last modal window opened is the one waiting for an answer.
                                   Dim ultima As Form = Nothing
                                   For Each f As Form In Application.OpenForms
                                       If f.Modal AndAlso f.Visible Then ultima = f
                                   Next
                                   If ultima IsNot Nothing Then Contestar(ultima)
                               End Sub
        Reloj.Start()
    End Sub

    Public ReadOnly Property Pendientes As Integer
        Get
            Return Respuestas.Count
        End Get
    End Property

    Private Sub Contestar(ByVal f As Form)
        Dim texto = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If texto IsNot Nothing Then Avisos.Add(CStr(texto.GetValue(f)))
        If Respuestas.Count = 0 Then
            Avisos.Add("?")
            f.DialogResult = DialogResult.Cancel
            Exit Sub
        End If
        Dim r As Object = Respuestas.Dequeue()
        If TypeOf r Is DialogResult Then
            f.DialogResult = CType(r, DialogResult)
        ElseIf TypeOf r Is String Then
            ' The file name box is the one combo box of a file dialog that takes typing.
            For Each c As Control In f.Controls
                If c.GetType() Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then c.Text = CStr(r)
            Next
            f.AcceptButton.PerformClick()
        Else
            CType(r, Action(Of Form))(f)
        End If
    End Sub
End Module
