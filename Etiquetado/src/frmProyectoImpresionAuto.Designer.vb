<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProyectoImpresionAuto
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProyectoImpresionAuto))
        Me.gbNumSerie = New System.Windows.Forms.GroupBox
        Me.lstNumSerie = New System.Windows.Forms.ListView
        Me.cNPaletSerie = New System.Windows.Forms.ColumnHeader
        Me.cNBultoPaletSerie = New System.Windows.Forms.ColumnHeader
        Me.cNAdjudicacionSerie = New System.Windows.Forms.ColumnHeader
        Me.cNLoteSerie = New System.Windows.Forms.ColumnHeader
        Me.cNArticuloSerie = New System.Windows.Forms.ColumnHeader
        Me.cNomArticuloSerie = New System.Windows.Forms.ColumnHeader
        Me.cIDSerie = New System.Windows.Forms.ColumnHeader
        Me.cElementoSerie = New System.Windows.Forms.ColumnHeader
        Me.cNSerieSerie = New System.Windows.Forms.ColumnHeader
        Me.mnuNumSerie = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAsignarNumsSerie = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMarcarAsignadoNumSerie = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDesmarcarAsignadoNumSerie = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSeleccionarNumSerie = New System.Windows.Forms.ToolStripMenuItem
        Me.ofdNumSerie = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Barra = New System.Windows.Forms.ToolStrip
        Me.btnCerrar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnBuscar = New System.Windows.Forms.ToolStripButton
        Me.gbPedido = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblDestino = New System.Windows.Forms.Label
        Me.lblTipoProveedor = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblExpediente = New System.Windows.Forms.Label
        Me.lblNomEmpresa = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblNEmpresa = New System.Windows.Forms.Label
        Me.lblRutaPedido = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cNBultoGeneralSerie = New System.Windows.Forms.ColumnHeader
        Me.gbNumSerie.SuspendLayout()
        Me.mnuNumSerie.SuspendLayout()
        Me.Barra.SuspendLayout()
        Me.gbPedido.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbNumSerie
        '
        Me.gbNumSerie.Controls.Add(Me.lstNumSerie)
        Me.gbNumSerie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbNumSerie.Location = New System.Drawing.Point(5, 94)
        Me.gbNumSerie.Name = "gbNumSerie"
        Me.gbNumSerie.Size = New System.Drawing.Size(996, 490)
        Me.gbNumSerie.TabIndex = 4
        Me.gbNumSerie.TabStop = False
        Me.gbNumSerie.Text = "Tabla de Palets, Bultos y Nº de Serie"
        '
        'lstNumSerie
        '
        Me.lstNumSerie.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cNPaletSerie, Me.cNBultoPaletSerie, Me.cNBultoGeneralSerie, Me.cNAdjudicacionSerie, Me.cNLoteSerie, Me.cNArticuloSerie, Me.cNomArticuloSerie, Me.cIDSerie, Me.cElementoSerie, Me.cNSerieSerie})
        Me.lstNumSerie.ContextMenuStrip = Me.mnuNumSerie
        Me.lstNumSerie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstNumSerie.FullRowSelect = True
        Me.lstNumSerie.GridLines = True
        Me.lstNumSerie.Location = New System.Drawing.Point(3, 16)
        Me.lstNumSerie.Name = "lstNumSerie"
        Me.lstNumSerie.Size = New System.Drawing.Size(990, 471)
        Me.lstNumSerie.TabIndex = 0
        Me.lstNumSerie.UseCompatibleStateImageBehavior = False
        Me.lstNumSerie.View = System.Windows.Forms.View.Details
        '
        'cNPaletSerie
        '
        Me.cNPaletSerie.Text = "Palet"
        Me.cNPaletSerie.Width = 40
        '
        'cNBultoPaletSerie
        '
        Me.cNBultoPaletSerie.Text = "Bulto"
        Me.cNBultoPaletSerie.Width = 40
        '
        'cNAdjudicacionSerie
        '
        Me.cNAdjudicacionSerie.Text = "Adjudicación"
        Me.cNAdjudicacionSerie.Width = 80
        '
        'cNLoteSerie
        '
        Me.cNLoteSerie.Text = "Lote"
        Me.cNLoteSerie.Width = 50
        '
        'cNArticuloSerie
        '
        Me.cNArticuloSerie.Text = "Nº Art."
        '
        'cNomArticuloSerie
        '
        Me.cNomArticuloSerie.Text = "Nombre"
        Me.cNomArticuloSerie.Width = 300
        '
        'cIDSerie
        '
        Me.cIDSerie.Text = "Unidad"
        '
        'cElementoSerie
        '
        Me.cElementoSerie.Text = "Elemento"
        Me.cElementoSerie.Width = 200
        '
        'cNSerieSerie
        '
        Me.cNSerieSerie.Text = "Nº Serie"
        Me.cNSerieSerie.Width = 150
        '
        'mnuNumSerie
        '
        Me.mnuNumSerie.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAsignarNumsSerie, Me.ToolStripSeparator7, Me.mnuMarcarAsignadoNumSerie, Me.mnuDesmarcarAsignadoNumSerie, Me.ToolStripSeparator6, Me.mnuSeleccionarNumSerie})
        Me.mnuNumSerie.Name = "mnuOpcionesPalet"
        Me.mnuNumSerie.Size = New System.Drawing.Size(353, 104)
        '
        'mnuAsignarNumsSerie
        '
        Me.mnuAsignarNumsSerie.Image = CType(resources.GetObject("mnuAsignarNumsSerie.Image"), System.Drawing.Image)
        Me.mnuAsignarNumsSerie.Name = "mnuAsignarNumsSerie"
        Me.mnuAsignarNumsSerie.Size = New System.Drawing.Size(352, 22)
        Me.mnuAsignarNumsSerie.Text = "Asignar Números Seleccionados"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(349, 6)
        '
        'mnuMarcarAsignadoNumSerie
        '
        Me.mnuMarcarAsignadoNumSerie.Image = CType(resources.GetObject("mnuMarcarAsignadoNumSerie.Image"), System.Drawing.Image)
        Me.mnuMarcarAsignadoNumSerie.Name = "mnuMarcarAsignadoNumSerie"
        Me.mnuMarcarAsignadoNumSerie.Size = New System.Drawing.Size(352, 22)
        Me.mnuMarcarAsignadoNumSerie.Text = "Marcar como Asignados Números Seleccionados"
        '
        'mnuDesmarcarAsignadoNumSerie
        '
        Me.mnuDesmarcarAsignadoNumSerie.Image = CType(resources.GetObject("mnuDesmarcarAsignadoNumSerie.Image"), System.Drawing.Image)
        Me.mnuDesmarcarAsignadoNumSerie.Name = "mnuDesmarcarAsignadoNumSerie"
        Me.mnuDesmarcarAsignadoNumSerie.Size = New System.Drawing.Size(352, 22)
        Me.mnuDesmarcarAsignadoNumSerie.Text = "Desmarcar como Asignados Números Seleccionados"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(349, 6)
        '
        'mnuSeleccionarNumSerie
        '
        Me.mnuSeleccionarNumSerie.Image = CType(resources.GetObject("mnuSeleccionarNumSerie.Image"), System.Drawing.Image)
        Me.mnuSeleccionarNumSerie.Name = "mnuSeleccionarNumSerie"
        Me.mnuSeleccionarNumSerie.Size = New System.Drawing.Size(352, 22)
        Me.mnuSeleccionarNumSerie.Text = "Seleccionar Todos los Números de Serie"
        '
        'ofdNumSerie
        '
        Me.ofdNumSerie.Filter = "Datos Separados por Punto y Coma|*.csv"
        '
        'Barra
        '
        Me.Barra.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCerrar, Me.ToolStripSeparator1, Me.ToolStripSeparator2, Me.btnBuscar})
        Me.Barra.Location = New System.Drawing.Point(0, 0)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(1006, 25)
        Me.Barra.TabIndex = 2
        Me.Barra.Text = "ToolStrip1"
        '
        'btnCerrar
        '
        Me.btnCerrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCerrar.Image = CType(resources.GetObject("btnCerrar.Image"), System.Drawing.Image)
        Me.btnCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(23, 22)
        Me.btnCerrar.Text = "ToolStripButton1"
        Me.btnCerrar.ToolTipText = "Cerrar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnBuscar
        '
        Me.btnBuscar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBuscar.Image = CType(resources.GetObject("btnBuscar.Image"), System.Drawing.Image)
        Me.btnBuscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(23, 22)
        Me.btnBuscar.Text = "ToolStripButton1"
        Me.btnBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btnBuscar.ToolTipText = "Buscar (F7)"
        '
        'gbPedido
        '
        Me.gbPedido.Controls.Add(Me.Panel4)
        Me.gbPedido.Dock = System.Windows.Forms.DockStyle.Top
        Me.gbPedido.Location = New System.Drawing.Point(5, 5)
        Me.gbPedido.Name = "gbPedido"
        Me.gbPedido.Size = New System.Drawing.Size(996, 84)
        Me.gbPedido.TabIndex = 3
        Me.gbPedido.TabStop = False
        Me.gbPedido.Text = "Archivo de Pedido"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.lblDestino)
        Me.Panel4.Controls.Add(Me.lblTipoProveedor)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.lblExpediente)
        Me.Panel4.Controls.Add(Me.lblNomEmpresa)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.lblNEmpresa)
        Me.Panel4.Controls.Add(Me.lblRutaPedido)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(3, 16)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(990, 62)
        Me.Panel4.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(33, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 242
        Me.Label7.Text = "Ruta:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDestino
        '
        Me.lblDestino.BackColor = System.Drawing.Color.LightYellow
        Me.lblDestino.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDestino.Location = New System.Drawing.Point(190, 33)
        Me.lblDestino.Name = "lblDestino"
        Me.lblDestino.Size = New System.Drawing.Size(15, 21)
        Me.lblDestino.TabIndex = 241
        Me.lblDestino.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDestino.Visible = False
        '
        'lblTipoProveedor
        '
        Me.lblTipoProveedor.BackColor = System.Drawing.Color.LightYellow
        Me.lblTipoProveedor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTipoProveedor.Location = New System.Drawing.Point(169, 33)
        Me.lblTipoProveedor.Name = "lblTipoProveedor"
        Me.lblTipoProveedor.Size = New System.Drawing.Size(15, 21)
        Me.lblTipoProveedor.TabIndex = 240
        Me.lblTipoProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTipoProveedor.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(355, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 237
        Me.Label5.Text = "Expediente:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblExpediente
        '
        Me.lblExpediente.BackColor = System.Drawing.Color.LightYellow
        Me.lblExpediente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExpediente.Location = New System.Drawing.Point(424, 33)
        Me.lblExpediente.Name = "lblExpediente"
        Me.lblExpediente.Size = New System.Drawing.Size(176, 21)
        Me.lblExpediente.TabIndex = 236
        Me.lblExpediente.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNomEmpresa
        '
        Me.lblNomEmpresa.BackColor = System.Drawing.Color.LightYellow
        Me.lblNomEmpresa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNomEmpresa.Location = New System.Drawing.Point(125, 33)
        Me.lblNomEmpresa.Name = "lblNomEmpresa"
        Me.lblNomEmpresa.Size = New System.Drawing.Size(224, 21)
        Me.lblNomEmpresa.TabIndex = 235
        Me.lblNomEmpresa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 234
        Me.Label6.Text = "Empresa:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNEmpresa
        '
        Me.lblNEmpresa.BackColor = System.Drawing.Color.LightYellow
        Me.lblNEmpresa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNEmpresa.Location = New System.Drawing.Point(72, 33)
        Me.lblNEmpresa.Name = "lblNEmpresa"
        Me.lblNEmpresa.Size = New System.Drawing.Size(47, 21)
        Me.lblNEmpresa.TabIndex = 233
        Me.lblNEmpresa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRutaPedido
        '
        Me.lblRutaPedido.BackColor = System.Drawing.Color.LightYellow
        Me.lblRutaPedido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRutaPedido.Location = New System.Drawing.Point(72, 4)
        Me.lblRutaPedido.Name = "lblRutaPedido"
        Me.lblRutaPedido.Size = New System.Drawing.Size(528, 24)
        Me.lblRutaPedido.TabIndex = 232
        Me.lblRutaPedido.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.gbNumSerie)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.gbPedido)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(1006, 589)
        Me.Panel1.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(5, 89)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Panel2.Size = New System.Drawing.Size(996, 5)
        Me.Panel2.TabIndex = 5
        '
        'cNBultoGeneralSerie
        '
        Me.cNBultoGeneralSerie.Text = "Bulto"
        Me.cNBultoGeneralSerie.Width = 40
        '
        'frmProyectoImpresionAuto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 614)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Barra)
        Me.KeyPreview = True
        Me.Name = "frmProyectoImpresionAuto"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Proyecto de Impresion Automatizado"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.gbNumSerie.ResumeLayout(False)
        Me.mnuNumSerie.ResumeLayout(False)
        Me.Barra.ResumeLayout(False)
        Me.Barra.PerformLayout()
        Me.gbPedido.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbNumSerie As System.Windows.Forms.GroupBox
    Friend WithEvents lstNumSerie As System.Windows.Forms.ListView
    Friend WithEvents cNPaletSerie As System.Windows.Forms.ColumnHeader
    Friend WithEvents cNBultoPaletSerie As System.Windows.Forms.ColumnHeader
    Friend WithEvents cNAdjudicacionSerie As System.Windows.Forms.ColumnHeader
    Friend WithEvents cNLoteSerie As System.Windows.Forms.ColumnHeader
    Friend WithEvents cNArticuloSerie As System.Windows.Forms.ColumnHeader
    Friend WithEvents cNomArticuloSerie As System.Windows.Forms.ColumnHeader
    Friend WithEvents cIDSerie As System.Windows.Forms.ColumnHeader
    Friend WithEvents cElementoSerie As System.Windows.Forms.ColumnHeader
    Friend WithEvents cNSerieSerie As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuNumSerie As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAsignarNumsSerie As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMarcarAsignadoNumSerie As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDesmarcarAsignadoNumSerie As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSeleccionarNumSerie As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ofdNumSerie As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Barra As System.Windows.Forms.ToolStrip
    Friend WithEvents btnCerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnBuscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbPedido As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblDestino As System.Windows.Forms.Label
    Friend WithEvents lblTipoProveedor As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblExpediente As System.Windows.Forms.Label
    Friend WithEvents lblNomEmpresa As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblNEmpresa As System.Windows.Forms.Label
    Friend WithEvents lblRutaPedido As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cNBultoGeneralSerie As System.Windows.Forms.ColumnHeader

End Class
