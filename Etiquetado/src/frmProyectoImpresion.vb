' Manages a label-printing project whose data lives in the shared typed DataSet
' Aplicacion.dsProyecto, with lblRutaProyecto holding the file path once the project has been
' saved or opened. Limpiar resets the controls and replaces that DataSet with a fresh one,
' GuardarProyecto writes it to XML, and CargarDatos reads an XML file back and fills the controls
' and grids. Editing controls stay disabled until a project is created or loaded, while btnBuscar
' stays enabled. Closing, creating or opening a project first asks before discarding unsaved work,
' and F3, F4, F7, Escape and Enter act as shortcuts.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports AdvancedDataGridView
Imports System.IO
Partial Public Class frmProyectoImpresion
    Inherits System.Windows.Forms.Form

#Region "Control del formulario"
    ''' <summary>
    ''' Settings are saved before any prompt, so they are written even if closing is cancelled
    ''' afterwards.
    ''' </summary>
    Private Sub frmProyectoImpresion_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.Save()
        If dgPalets.Nodes.Count > 0 Or lstArticulosPedido.Items.Count > 0 Then
            'Si el proyecto no está vacío
            Dim Res As MsgBoxResult
            If lblRutaProyecto.Text = "" Then
                'El proyecto no ha sido grabado aún en fichero
                Res = MsgBox("¿Quiere guardar el proyecto actual?", MsgBoxStyle.YesNoCancel)
            Else
                'El proyecto ya estaba grabado en fichero
                Res = MsgBox("¿Quiere guardar los cambios realizados en el proyecto actual?", MsgBoxStyle.YesNoCancel)
            End If
            ' Yes saves, and a failed or declined save keeps the form open. Cancel keeps the form
            ' open. No discards the project.
            If Res = vbYes Then
                If Not GuardarProyecto() Then
                    e.Cancel = True 'No permite cerrar el formulario si no se ha guardado el proyecto
                Else
                    Aplicacion.dsProyecto = Nothing 'Libera la memoria del DataSet que contiene el proyecto actual
                End If
            ElseIf Res = vbCancel Then
                e.Cancel = True
            Else
                Aplicacion.dsProyecto = Nothing 'Libera la memoria del DataSet que contiene el proyecto actual
            End If
        Else
            'Si el proyecto está vacío
            Aplicacion.dsProyecto = Nothing 'Libera la memoria del DataSet que contiene el proyecto actual
        End If
    End Sub

    Private Sub frmProyectoImpresion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Limpiar creates the DataSet that btnNuevo and btnBuscar read row counts from, so it must
        ' run before either button can be used.
        Limpiar()
        Habilitar(False)
        txtReferencia.Focus()
        My.Settings.Reload()
    End Sub

    Private Sub Habilitar(ByVal Habilit As Boolean)
        btnGuardar.Enabled = Habilit
        btnCancelar.Enabled = Habilit
        ' Opening a project must stay possible while the other controls are disabled.
        btnBuscar.Enabled = True 'Siempre
        ModuloComun.HabilitarControlesForm(gbDatos, Habilit)
        ModuloComun.HabilitarControlesForm(gbPedido, Habilit)
        ModuloComun.HabilitarControlesForm(gbArchivoNumSerie, Habilit)
        ModuloComun.HabilitarControlesForm(gbImpresionPalets, Habilit)
        ModuloComun.HabilitarControlesForm(gbImpresionBultos, Habilit)
        cNSerieArticuloPalets.ReadOnly = Not Habilit
        cNSerieBultos.ReadOnly = Not Habilit
    End Sub

    Private Sub btnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        ' The prompt appears only when the project holds pallet or order rows; an empty project is
        ' replaced silently.
        If Aplicacion.dsProyecto.ArticulosCajasPalet.Rows.Count > 0 Or Aplicacion.dsProyecto.ElementosArticulosPedido.Rows.Count > 0 Then
            If MsgBox("¿Quiere crear un nuevo proyecto y cerrar el actual? (Los cambios no guardados se perderan)", MsgBoxStyle.YesNo) = vbNo Then
                Exit Sub
            End If
        End If
        Limpiar()
        Habilitar(True)
        SetFocus2(txtReferencia)
    End Sub
#End Region

#Region "Control de Operaciones"

    Private Sub btnGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        GuardarProyecto()
    End Sub

    ''' <summary>
    ''' Returns True only when the DataSet has actually been written to disk; FormClosing relies on
    ''' this to decide whether the form may close.
    ''' </summary>
    Private Function GuardarProyecto() As Boolean
        Dim Ds As New DataSet
        ' A name is required because it becomes the default file name in the save dialog.
        If txtNombre.Text = "" Then
            MsgBox("Debe introducir un nombre para el proyecto", MsgBoxStyle.Exclamation)
            txtNombre.Focus()
            Return False
        End If
        ' The header table is cleared first so the file always holds a single header row,
        ' rewritten from the controls on each save.
        Try
            'Borra lo que haya ya en el proyecto
            Aplicacion.dsProyecto.ProyectoImpresion.Rows.Clear()
            'Añade 1 fila a la tabla ProyectoImpresion del DataSet para la información principal del proyecto
            Aplicacion.dsProyecto.ProyectoImpresion.AddProyectoImpresionRow(txtReferencia.Text, txtNombre.Text, dtFecha.Value, lblNEmpresa.Text, lblNomEmpresa.Text, _
                                                                            lblTipoProveedor.Text, lblDestino.Text, lblExpediente.Text, lbIDExpediente.Text)
            'El resto del proyecto se añade automáticamente mientras se le va añadiendo información a través del resto de dgrids

            'Guarda el dataset en un XML
            If lblRutaProyecto.Text <> "" Then
                'Si ya habia una ruta de proyecto seleccionada, guarda el proyecto ahi
                If MsgBox("¿Está seguro de guardar el proyecto y reemplazar el archivo anterior?", MsgBoxStyle.YesNo) = vbYes Then
                    ' Overwrites the file already opened or saved, without showing a dialog.
                    Aplicacion.dsProyecto.WriteXml(lblRutaProyecto.Text)
                Else
                    ' Nothing was written, so a closing form must not take the project as saved.
                    Return False
                End If
            Else
                'El Proyecto no habia sido guardado. Se pide nombre para hacerlo
                sfdGuardar.FileName = txtNombre.Text & ".xml"
                ' For a project named "Pedido1", the dialog proposes "Pedido1.xml".
                If sfdGuardar.ShowDialog = DialogResult.OK Then
                    Aplicacion.dsProyecto.WriteXml(sfdGuardar.FileName)
                    ' Storing the path makes later saves overwrite this file directly instead of
                    ' asking again.
                    lblRutaProyecto.Text = sfdGuardar.FileName
                Else
                    Return False
                End If
            End If
            Return True
        Catch ex As Exception
            ' Write errors such as a locked file or a denied folder land here and count as not
            ' saved.
            MsgBox("Error guardando archivo de proyecto: " + ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        If MsgBox("¿Está seguro de cancelar los cambios no guardados?", MsgBoxStyle.YesNo) = vbYes Then
            ' With a file behind the project, cancelling reloads it from disk; without one, the
            ' form goes back to the empty, disabled state.
            If lblRutaProyecto.Text <> "" Then
                ' The path is copied before Limpiar so the reload uses the value read before the
                ' controls are reset.
                Dim Texto As String = lblRutaProyecto.Text
                Limpiar()
                CargarDatos(Texto)
            Else
                Limpiar()
                Habilitar(False)
            End If
        End If
    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        ' Confirmation is asked when the current project has a file path or, as btnNuevo checks,
        ' holds rows.
        If lblRutaProyecto.Text <> "" Or Aplicacion.dsProyecto.ArticulosCajasPalet.Rows.Count > 0 Or Aplicacion.dsProyecto.ElementosArticulosPedido.Rows.Count > 0 Then
            If MsgBox("¿Quiere abrir otro proyecto y cerrar el actual? (Los cambios no guardados se perderan)", MsgBoxStyle.YesNo) = vbNo Then
                Exit Sub
            End If
        End If
        ' Nothing is cleared if the open dialog is dismissed, so the current project survives.
        If ofdProyecto.ShowDialog() = DialogResult.OK Then
            Limpiar()
            CargarDatos(ofdProyecto.FileName)
        End If
    End Sub

#End Region

#Region "Funciones"

    ''' <summary>
    ''' Grids and lists are emptied alongside their DataSets, so the view and the data start out
    ''' matching.
    ''' </summary>
    Private Sub Limpiar()
        InicializarControles(gbDatos)
        InicializarControles(gbPedido)
        InicializarControles(gbImpresionPalets)
        InicializarControles(gbImpresionBultos)
        InicializarControles(gbArchivoNumSerie)
        lstArticulosPedido.Items.Clear()
        dgPalets.Nodes.Clear()
        dgBultos.Rows.Clear()
        ' Replacing the objects rather than clearing their tables discards every project table at
        ' once.
        Aplicacion.dsProyecto = New dsProyectoImpresion
        Aplicacion.dsTiposBultos = New dsTiposBultosPalet
        dsXMLPedido = New DataSet
    End Sub
#End Region

#Region "Opciones voladas"

    Private Sub frmProyectoImpresion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Shortcuts fire only without Shift, Control or Alt, and never while the pallet tree has
        ' focus.
        If Not e.Shift And Not e.Control And Not e.Alt Then
            If Not dgPalets.Focused Then
                Select Case e.KeyCode
                    Case Keys.F3
                        btnNuevo.PerformClick()
                    Case Keys.F4
                        btnGuardar.PerformClick()
                    Case Keys.F7
                        btnBuscar.PerformClick()
                    Case Keys.Escape
                        ' Escape cancels pending edits when that is possible; otherwise it closes
                        ' the form.
                        If Barra.Enabled And btnCancelar.Enabled Then
                            btnCancelar.PerformClick()
                        Else
                            Me.Close()
                        End If
                    Case Keys.Enter
                        ' Enter is left alone in the multiline observations box and in both grids,
                        ' where it has its own meaning.
                        If Me.ActiveControl.Name <> "txtObservaciones" And Me.ActiveControl.Name <> "dgPalets" And _
                        Me.ActiveControl.Name <> "dgBultos" Then
                            SendEnter(Me)
                        End If
                End Select
            End If
        End If
    End Sub

    Private Sub CargarDatos(ByVal Ruta As String)
        Try
            ' A new DataSet is created before ReadXml so rows from a previous project cannot merge
            ' into the loaded one.
            Aplicacion.dsProyecto = New dsProyectoImpresion
            Aplicacion.dsProyecto.ReadXml(Ruta)
            ' A file without a header row is rejected, so the path is not stored and editing stays
            ' as it was.
            If Aplicacion.dsProyecto.ProyectoImpresion.Rows.Count > 0 Then
                lblRutaProyecto.Text = Ruta
                ' Only the first header row is read, matching the single row GuardarProyecto
                ' writes.
                txtReferencia.Text = ExtraeCampo(Aplicacion.dsProyecto.ProyectoImpresion.Rows(0)("Referencia"), "", True)
                dtFecha.Value = ExtraeCampo(Aplicacion.dsProyecto.ProyectoImpresion.Rows(0)("Fecha"), Now, False)
                txtNombre.Text = ExtraeCampo(Aplicacion.dsProyecto.ProyectoImpresion.Rows(0)("Nombre"), "", True)
                lblExpediente.Text = ExtraeCampo(Aplicacion.dsProyecto.ProyectoImpresion.Rows(0)("Expediente"), "", True)
                lbIDExpediente.Text = ExtraeCampo(Aplicacion.dsProyecto.ProyectoImpresion.Rows(0)("IDExpediente"), "", True)
                lblNEmpresa.Text = ExtraeCampo(Aplicacion.dsProyecto.ProyectoImpresion.Rows(0)("NProveedor"), "", True)
                lblNomEmpresa.Text = ExtraeCampo(Aplicacion.dsProyecto.ProyectoImpresion.Rows(0)("NomProveedor"), "", True)
                lblTipoProveedor.Text = ExtraeCampo(Aplicacion.dsProyecto.ProyectoImpresion.Rows(0)("TipoProveedor"), "", True)
                lblDestino.Text = ExtraeCampo(Aplicacion.dsProyecto.ProyectoImpresion.Rows(0)("Destino"), "", True)

                If Aplicacion.dsProyecto.ElementosArticulosPedido.Rows.Count > 0 Then
                    CargarTablaArticulosPedido()
                End If

                If Aplicacion.dsProyecto.ArticulosCajasPalet.Rows.Count > 0 Then
                    ' Only one pallet-based grid is filled, chosen by the view option that is
                    ' currently selected.
                    If opVistaBultos.Checked Then CargarTablaBultos() Else CargarTablaPalets()
                End If

                ' Editing is enabled only after every field and grid has been filled.
                Habilitar(True)
            Else
                MsgBox("El proyecto cargado no contiene informacion. No se ha podido cargar", MsgBoxStyle.Exclamation)
            End If

        Catch ex As Exception
            ' A malformed or unreadable XML file ends up here.
            MsgBox("Error cargando proyecto de impresión: " + ex.Message + "." + vbCrLf + "Revise que se trate de un archivo de proyecto válido.", MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub frmProyectoImpresion_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The title-bar buttons are hidden again on every resize, so the form is closed through
        ' btnCerrar, Escape or code.
        Me.ControlBox = False
    End Sub

    Private Sub btnBuscarPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscarPedido.Click
        ' The warning appears only when articles are already listed, because loading replaces that
        ' list.
        If lstArticulosPedido.Items.Count > 0 Then
            If MsgBox("Actualmente tiene un pedido cargado. Si carga un nuevo pedido se eliminará la tabla de artículos actual." & vbCrLf _
                      & "¿Está seguro de continuar?", MsgBoxStyle.YesNo) = vbNo Then
                Exit Sub
            End If
        End If
        If ofdPedido.ShowDialog() = DialogResult.OK Then
            lblRutaPedido.Text = ofdPedido.FileName
            If File.Exists(lblRutaPedido.Text) Then
                ' The order file is read as a stream and closed after the article table has been
                ' filled from it.
                Dim Xml_Select As New FileStream(lblRutaPedido.Text, FileMode.Open)
                LeerPedidoXML(Xml_Select)
                CargarTablaArticulosPedido()
                Xml_Select.Close()
            End If

        End If
    End Sub

#End Region

End Class
