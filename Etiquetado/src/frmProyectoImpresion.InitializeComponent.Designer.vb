Partial Class frmProyectoImpresion
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProyectoImpresion))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnBuscar = New System.Windows.Forms.ToolStripButton()
        Me.btnNuevo = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCerrar = New System.Windows.Forms.ToolStripButton()
        Me.Barra = New System.Windows.Forms.ToolStrip()
        Me.btnGuardar = New System.Windows.Forms.ToolStripButton()
        Me.btnCancelar = New System.Windows.Forms.ToolStripButton()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnBuscarNumSerie = New System.Windows.Forms.Button()
        Me.btnBuscarPedido = New System.Windows.Forms.Button()
        Me.btnAñadirPalets = New System.Windows.Forms.Button()
        Me.btnEliminarPalets = New System.Windows.Forms.Button()
        Me.btnImprimirPalet = New System.Windows.Forms.Button()
        Me.btnAñadirBultos = New System.Windows.Forms.Button()
        Me.btnEliminarBultos = New System.Windows.Forms.Button()
        Me.btnImprimirBultos = New System.Windows.Forms.Button()
        Me.btnDesplegarPalets = New System.Windows.Forms.Button()
        Me.btnAsignarPalets = New System.Windows.Forms.Button()
        Me.btnModEmpresa = New System.Windows.Forms.Button()
        Me.btnAñadirElementoPedido = New System.Windows.Forms.Button()
        Me.btnEliminarElementoPedido = New System.Windows.Forms.Button()
        Me.btnModificarElementoPedido = New System.Windows.Forms.Button()
        Me.btnSeleccionarTodoBultos = New System.Windows.Forms.Button()
        Me.btnImprimirPaletPDF = New System.Windows.Forms.Button()
        Me.btnImprimirBultosPDF = New System.Windows.Forms.Button()
        Me.btnGenerarXMLEtiquetasBultos = New System.Windows.Forms.Button()
        Me.gbDatos = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbIDExpediente = New System.Windows.Forms.Label()
        Me.lblRutaProyecto = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblDestino = New System.Windows.Forms.Label()
        Me.lblExpediente = New System.Windows.Forms.Label()
        Me.dtFecha = New System.Windows.Forms.DateTimePicker()
        Me.lblTipoProveedor = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblNomEmpresa = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblNEmpresa = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.gbPedido = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lstArticulosPedido = New System.Windows.Forms.ListView()
        Me.cAdjudicacion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cNLote = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cNArticulo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cNomArticuloPedido = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cNElementoPedido = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cCantidad = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cPendiente = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblRutaPedido = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.gbArchivoNumSerie = New System.Windows.Forms.GroupBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.lblRutaNumSerie = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.opModoAutomatico = New System.Windows.Forms.RadioButton()
        Me.opModoManual = New System.Windows.Forms.RadioButton()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.opVistaPalets = New System.Windows.Forms.RadioButton()
        Me.opVistaBultos = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.gbImpresionBultos = New System.Windows.Forms.GroupBox()
        Me.dgBultos = New System.Windows.Forms.DataGridView()
        Me.cNBultoBultos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNBultoLoteBultos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cTotalBultosLoteBultos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNPaletBultos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNBultoPaletBultos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNAdjudicacionBultos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNLoteBultos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNArticuloBultos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNomArticuloBultos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cDescArticuloBultos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cElementoBultos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNSerieBultos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIDBultos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cConNSerieBultos = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cTipoArticuloBultos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mnuOpcionesVistaBultos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEliminarBultosVista = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuImprimirEtiquetasBultosVista = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImprimirEtiquetasBultosPDFVista = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGenerarEtiquetasBultosXMLVista = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAsignarBultosPalet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeleccionarTodosBultos = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.PanelProgreso2 = New System.Windows.Forms.Panel()
        Me.lblProgreso2 = New System.Windows.Forms.Label()
        Me.pbProgreso2 = New System.Windows.Forms.ProgressBar()
        Me.PanelOperBultosPedido = New System.Windows.Forms.Panel()
        Me.gbImpresionPalets = New System.Windows.Forms.GroupBox()
        Me.dgPalets = New AdvancedDataGridView.TreeGridView()
        Me.cNodo = New AdvancedDataGridView.TreeGridColumn()
        Me.cTipoElementoPalets = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNPaletPalets = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNCajaPalets = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNAdjudicacionPalets = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNLotePalets = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNArticuloPalets = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNomArticuloPalets = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNElementoPalets = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNSerieArticuloPalets = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cIDPalets = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cNBultoLotePalets = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cTotalBultosLotePalets = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cConNSeriePalets = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CTipoArticuloPalets = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.PanelProgreso = New System.Windows.Forms.Panel()
        Me.lblProgreso = New System.Windows.Forms.Label()
        Me.pbProgreso = New System.Windows.Forms.ProgressBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ofdNumSerie = New System.Windows.Forms.OpenFileDialog()
        Me.ofdPedido = New System.Windows.Forms.OpenFileDialog()
        Me.sfdGuardar = New System.Windows.Forms.SaveFileDialog()
        Me.ofdProyecto = New System.Windows.Forms.OpenFileDialog()
        Me.mnuOpcionesPalet = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEliminarPalet = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAñadirCajasPalet = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuImprimirEtiquetasPalet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImprimirEtiquetasPaletPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeleccionarTodosPalets = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpcionesBulto = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEliminarBultos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuImprimirEtiquetasBulto = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImprimirEtiquetasBultoPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.Impresora = New System.Windows.Forms.PrintDialog()
        Me.DataMatrix = New Barcodes.DataMatrix.DataMatrixControl()
        Me.PdF417 = New Barcodes.PDF417.PDF417Control()
        Me.sfdGuardarPDF = New System.Windows.Forms.SaveFileDialog()
        Me.sfdGuardarEtiquetasXML = New System.Windows.Forms.SaveFileDialog()
        Me.btnGenerarXMLEtiquetasPalet = New System.Windows.Forms.Button()
        Me.mnuGenerarEtiquetasPaletXML = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGenerarEtiquetasBultoXML = New System.Windows.Forms.ToolStripMenuItem()
        Me.Barra.SuspendLayout()
        Me.gbDatos.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.gbPedido.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.gbArchivoNumSerie.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.gbImpresionBultos.SuspendLayout()
        CType(Me.dgBultos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuOpcionesVistaBultos.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.PanelProgreso2.SuspendLayout()
        Me.PanelOperBultosPedido.SuspendLayout()
        Me.gbImpresionPalets.SuspendLayout()
        CType(Me.dgPalets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.PanelProgreso.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.mnuOpcionesPalet.SuspendLayout()
        Me.mnuOpcionesBulto.SuspendLayout()
        CType(Me.DataMatrix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PdF417, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnBuscar
        '
        Me.btnBuscar.Image = CType(resources.GetObject("btnBuscar.Image"), System.Drawing.Image)
        Me.btnBuscar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(34, 33)
        Me.btnBuscar.Text = "Abrir"
        Me.btnBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnBuscar.ToolTipText = "Abrir Proyecto de Impresión (F7)"
        '
        'btnNuevo
        '
        Me.btnNuevo.Image = CType(resources.GetObject("btnNuevo.Image"), System.Drawing.Image)
        Me.btnNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(42, 33)
        Me.btnNuevo.Text = "Nuevo"
        Me.btnNuevo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnNuevo.ToolTipText = "Nuevo (F3)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 13)
        Me.Label1.TabIndex = 124
        Me.Label1.Text = "Nombre del Proyecto:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 36)
        '
        'btnCerrar
        '
        Me.btnCerrar.Image = CType(resources.GetObject("btnCerrar.Image"), System.Drawing.Image)
        Me.btnCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(42, 33)
        Me.btnCerrar.Text = "Cerrar"
        Me.btnCerrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCerrar.ToolTipText = "Cerrar"
        '
        'Barra
        '
        Me.Barra.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCerrar, Me.ToolStripSeparator1, Me.btnNuevo, Me.btnGuardar, Me.btnCancelar, Me.ToolStripSeparator2, Me.btnBuscar})
        Me.Barra.Location = New System.Drawing.Point(0, 0)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(1006, 36)
        Me.Barra.TabIndex = 0
        Me.Barra.Text = "ToolStrip1"
        '
        'btnGuardar
        '
        Me.btnGuardar.Image = CType(resources.GetObject("btnGuardar.Image"), System.Drawing.Image)
        Me.btnGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(50, 33)
        Me.btnGuardar.Text = "Guardar"
        Me.btnGuardar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnGuardar.ToolTipText = "Guardar (F4)"
        '
        'btnCancelar
        '
        Me.btnCancelar.Image = CType(resources.GetObject("btnCancelar.Image"), System.Drawing.Image)
        Me.btnCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(53, 33)
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnCancelar.ToolTipText = "Cancelar (Esc)"
        '
        'txtNombre
        '
        Me.txtNombre.Location = New System.Drawing.Point(7, 113)
        Me.txtNombre.MaxLength = 100
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(332, 20)
        Me.txtNombre.TabIndex = 2
        '
        'btnBuscarNumSerie
        '
        Me.btnBuscarNumSerie.Image = CType(resources.GetObject("btnBuscarNumSerie.Image"), System.Drawing.Image)
        Me.btnBuscarNumSerie.Location = New System.Drawing.Point(566, 16)
        Me.btnBuscarNumSerie.Name = "btnBuscarNumSerie"
        Me.btnBuscarNumSerie.Size = New System.Drawing.Size(31, 27)
        Me.btnBuscarNumSerie.TabIndex = 0
        Me.btnBuscarNumSerie.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnBuscarNumSerie, "Buscar Archivo de Números de Serie")
        '
        'btnBuscarPedido
        '
        Me.btnBuscarPedido.Image = CType(resources.GetObject("btnBuscarPedido.Image"), System.Drawing.Image)
        Me.btnBuscarPedido.Location = New System.Drawing.Point(566, 2)
        Me.btnBuscarPedido.Name = "btnBuscarPedido"
        Me.btnBuscarPedido.Size = New System.Drawing.Size(31, 27)
        Me.btnBuscarPedido.TabIndex = 0
        Me.btnBuscarPedido.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnBuscarPedido, "Cargar Archivo de Pedido")
        '
        'btnAñadirPalets
        '
        Me.btnAñadirPalets.Image = CType(resources.GetObject("btnAñadirPalets.Image"), System.Drawing.Image)
        Me.btnAñadirPalets.Location = New System.Drawing.Point(3, 3)
        Me.btnAñadirPalets.Name = "btnAñadirPalets"
        Me.btnAñadirPalets.Size = New System.Drawing.Size(31, 29)
        Me.btnAñadirPalets.TabIndex = 0
        Me.btnAñadirPalets.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnAñadirPalets, "Añadir Palés al Proyecto")
        '
        'btnEliminarPalets
        '
        Me.btnEliminarPalets.Image = CType(resources.GetObject("btnEliminarPalets.Image"), System.Drawing.Image)
        Me.btnEliminarPalets.Location = New System.Drawing.Point(40, 3)
        Me.btnEliminarPalets.Name = "btnEliminarPalets"
        Me.btnEliminarPalets.Size = New System.Drawing.Size(31, 29)
        Me.btnEliminarPalets.TabIndex = 1
        Me.btnEliminarPalets.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnEliminarPalets, "Eliminar Palés")
        '
        'btnImprimirPalet
        '
        Me.btnImprimirPalet.Image = CType(resources.GetObject("btnImprimirPalet.Image"), System.Drawing.Image)
        Me.btnImprimirPalet.Location = New System.Drawing.Point(77, 3)
        Me.btnImprimirPalet.Name = "btnImprimirPalet"
        Me.btnImprimirPalet.Size = New System.Drawing.Size(31, 29)
        Me.btnImprimirPalet.TabIndex = 2
        Me.btnImprimirPalet.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnImprimirPalet, "Imprimir Etiquetas de Palés Seleccionados")
        '
        'btnAñadirBultos
        '
        Me.btnAñadirBultos.Image = CType(resources.GetObject("btnAñadirBultos.Image"), System.Drawing.Image)
        Me.btnAñadirBultos.Location = New System.Drawing.Point(3, 3)
        Me.btnAñadirBultos.Name = "btnAñadirBultos"
        Me.btnAñadirBultos.Size = New System.Drawing.Size(31, 27)
        Me.btnAñadirBultos.TabIndex = 0
        Me.btnAñadirBultos.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnAñadirBultos, "Añadir Bultos")
        '
        'btnEliminarBultos
        '
        Me.btnEliminarBultos.Image = CType(resources.GetObject("btnEliminarBultos.Image"), System.Drawing.Image)
        Me.btnEliminarBultos.Location = New System.Drawing.Point(40, 3)
        Me.btnEliminarBultos.Name = "btnEliminarBultos"
        Me.btnEliminarBultos.Size = New System.Drawing.Size(31, 27)
        Me.btnEliminarBultos.TabIndex = 1
        Me.btnEliminarBultos.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnEliminarBultos, "Eliminar Bultos")
        '
        'btnImprimirBultos
        '
        Me.btnImprimirBultos.Image = CType(resources.GetObject("btnImprimirBultos.Image"), System.Drawing.Image)
        Me.btnImprimirBultos.Location = New System.Drawing.Point(77, 3)
        Me.btnImprimirBultos.Name = "btnImprimirBultos"
        Me.btnImprimirBultos.Size = New System.Drawing.Size(31, 27)
        Me.btnImprimirBultos.TabIndex = 2
        Me.btnImprimirBultos.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnImprimirBultos, "Imprimir Etiquetas de Bultos Seleccionados")
        '
        'btnDesplegarPalets
        '
        Me.btnDesplegarPalets.Image = CType(resources.GetObject("btnDesplegarPalets.Image"), System.Drawing.Image)
        Me.btnDesplegarPalets.Location = New System.Drawing.Point(188, 3)
        Me.btnDesplegarPalets.Name = "btnDesplegarPalets"
        Me.btnDesplegarPalets.Size = New System.Drawing.Size(31, 29)
        Me.btnDesplegarPalets.TabIndex = 3
        Me.btnDesplegarPalets.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnDesplegarPalets, "Desplegar Palés Seleccionados")
        '
        'btnAsignarPalets
        '
        Me.btnAsignarPalets.Image = CType(resources.GetObject("btnAsignarPalets.Image"), System.Drawing.Image)
        Me.btnAsignarPalets.Location = New System.Drawing.Point(188, 3)
        Me.btnAsignarPalets.Name = "btnAsignarPalets"
        Me.btnAsignarPalets.Size = New System.Drawing.Size(31, 27)
        Me.btnAsignarPalets.TabIndex = 3
        Me.btnAsignarPalets.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnAsignarPalets, "Asignar/Desasignar Bultos a Palé")
        '
        'btnModEmpresa
        '
        Me.btnModEmpresa.Image = CType(resources.GetObject("btnModEmpresa.Image"), System.Drawing.Image)
        Me.btnModEmpresa.Location = New System.Drawing.Point(312, 161)
        Me.btnModEmpresa.Name = "btnModEmpresa"
        Me.btnModEmpresa.Size = New System.Drawing.Size(27, 27)
        Me.btnModEmpresa.TabIndex = 3
        Me.btnModEmpresa.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnModEmpresa, "Modificar Datos de Empresa y Expediente")
        '
        'btnAñadirElementoPedido
        '
        Me.btnAñadirElementoPedido.Image = CType(resources.GetObject("btnAñadirElementoPedido.Image"), System.Drawing.Image)
        Me.btnAñadirElementoPedido.Location = New System.Drawing.Point(3, 0)
        Me.btnAñadirElementoPedido.Name = "btnAñadirElementoPedido"
        Me.btnAñadirElementoPedido.Size = New System.Drawing.Size(27, 27)
        Me.btnAñadirElementoPedido.TabIndex = 0
        Me.btnAñadirElementoPedido.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnAñadirElementoPedido, "Añadir Elemento de Pedido")
        '
        'btnEliminarElementoPedido
        '
        Me.btnEliminarElementoPedido.Image = CType(resources.GetObject("btnEliminarElementoPedido.Image"), System.Drawing.Image)
        Me.btnEliminarElementoPedido.Location = New System.Drawing.Point(3, 33)
        Me.btnEliminarElementoPedido.Name = "btnEliminarElementoPedido"
        Me.btnEliminarElementoPedido.Size = New System.Drawing.Size(27, 27)
        Me.btnEliminarElementoPedido.TabIndex = 1
        Me.btnEliminarElementoPedido.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnEliminarElementoPedido, "Eliminar Elemento de Pedido")
        '
        'btnModificarElementoPedido
        '
        Me.btnModificarElementoPedido.Image = CType(resources.GetObject("btnModificarElementoPedido.Image"), System.Drawing.Image)
        Me.btnModificarElementoPedido.Location = New System.Drawing.Point(3, 66)
        Me.btnModificarElementoPedido.Name = "btnModificarElementoPedido"
        Me.btnModificarElementoPedido.Size = New System.Drawing.Size(27, 27)
        Me.btnModificarElementoPedido.TabIndex = 2
        Me.btnModificarElementoPedido.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnModificarElementoPedido, "Modificar Elemento de Pedido")
        '
        'btnSeleccionarTodoBultos
        '
        Me.btnSeleccionarTodoBultos.Image = CType(resources.GetObject("btnSeleccionarTodoBultos.Image"), System.Drawing.Image)
        Me.btnSeleccionarTodoBultos.Location = New System.Drawing.Point(225, 3)
        Me.btnSeleccionarTodoBultos.Name = "btnSeleccionarTodoBultos"
        Me.btnSeleccionarTodoBultos.Size = New System.Drawing.Size(31, 27)
        Me.btnSeleccionarTodoBultos.TabIndex = 4
        Me.btnSeleccionarTodoBultos.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnSeleccionarTodoBultos, "Seleccionar Todos los Bultos")
        '
        'btnImprimirPaletPDF
        '
        Me.btnImprimirPaletPDF.Image = CType(resources.GetObject("btnImprimirPaletPDF.Image"), System.Drawing.Image)
        Me.btnImprimirPaletPDF.Location = New System.Drawing.Point(114, 3)
        Me.btnImprimirPaletPDF.Name = "btnImprimirPaletPDF"
        Me.btnImprimirPaletPDF.Size = New System.Drawing.Size(31, 29)
        Me.btnImprimirPaletPDF.TabIndex = 4
        Me.btnImprimirPaletPDF.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnImprimirPaletPDF, "Generar PDF de Etiquetas de Palés Seleccionados")
        '
        'btnImprimirBultosPDF
        '
        Me.btnImprimirBultosPDF.Image = CType(resources.GetObject("btnImprimirBultosPDF.Image"), System.Drawing.Image)
        Me.btnImprimirBultosPDF.Location = New System.Drawing.Point(114, 3)
        Me.btnImprimirBultosPDF.Name = "btnImprimirBultosPDF"
        Me.btnImprimirBultosPDF.Size = New System.Drawing.Size(31, 27)
        Me.btnImprimirBultosPDF.TabIndex = 5
        Me.btnImprimirBultosPDF.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnImprimirBultosPDF, "Generar PDF de Etiquetas de Palés Seleccionados")
        '
        'btnGenerarXMLEtiquetasBultos
        '
        Me.btnGenerarXMLEtiquetasBultos.Image = CType(resources.GetObject("btnGenerarXMLEtiquetasBultos.Image"), System.Drawing.Image)
        Me.btnGenerarXMLEtiquetasBultos.Location = New System.Drawing.Point(151, 3)
        Me.btnGenerarXMLEtiquetasBultos.Name = "btnGenerarXMLEtiquetasBultos"
        Me.btnGenerarXMLEtiquetasBultos.Size = New System.Drawing.Size(31, 27)
        Me.btnGenerarXMLEtiquetasBultos.TabIndex = 6
        Me.btnGenerarXMLEtiquetasBultos.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnGenerarXMLEtiquetasBultos, "Generar XML de Etiquetas de Palés Seleccionados")
        '
        'gbDatos
        '
        Me.gbDatos.Controls.Add(Me.Label8)
        Me.gbDatos.Controls.Add(Me.lbIDExpediente)
        Me.gbDatos.Controls.Add(Me.btnModEmpresa)
        Me.gbDatos.Controls.Add(Me.lblRutaProyecto)
        Me.gbDatos.Controls.Add(Me.Label3)
        Me.gbDatos.Controls.Add(Me.Label5)
        Me.gbDatos.Controls.Add(Me.lblDestino)
        Me.gbDatos.Controls.Add(Me.lblExpediente)
        Me.gbDatos.Controls.Add(Me.dtFecha)
        Me.gbDatos.Controls.Add(Me.lblTipoProveedor)
        Me.gbDatos.Controls.Add(Me.Label2)
        Me.gbDatos.Controls.Add(Me.txtReferencia)
        Me.gbDatos.Controls.Add(Me.Label14)
        Me.gbDatos.Controls.Add(Me.lblNomEmpresa)
        Me.gbDatos.Controls.Add(Me.txtNombre)
        Me.gbDatos.Controls.Add(Me.Label6)
        Me.gbDatos.Controls.Add(Me.lblNEmpresa)
        Me.gbDatos.Controls.Add(Me.Label1)
        Me.gbDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbDatos.Location = New System.Drawing.Point(5, 5)
        Me.gbDatos.Name = "gbDatos"
        Me.gbDatos.Size = New System.Drawing.Size(343, 194)
        Me.gbDatos.TabIndex = 0
        Me.gbDatos.TabStop = False
        Me.gbDatos.Text = "Datos Generales"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(226, 168)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 13)
        Me.Label8.TabIndex = 243
        Me.Label8.Text = "ID:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbIDExpediente
        '
        Me.lbIDExpediente.BackColor = System.Drawing.Color.LightYellow
        Me.lbIDExpediente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbIDExpediente.Location = New System.Drawing.Point(250, 164)
        Me.lbIDExpediente.Name = "lbIDExpediente"
        Me.lbIDExpediente.Size = New System.Drawing.Size(60, 21)
        Me.lbIDExpediente.TabIndex = 242
        Me.lbIDExpediente.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRutaProyecto
        '
        Me.lblRutaProyecto.BackColor = System.Drawing.Color.LightYellow
        Me.lblRutaProyecto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRutaProyecto.Location = New System.Drawing.Point(7, 31)
        Me.lblRutaProyecto.Name = "lblRutaProyecto"
        Me.lblRutaProyecto.Size = New System.Drawing.Size(332, 21)
        Me.lblRutaProyecto.TabIndex = 234
        Me.lblRutaProyecto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(241, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 231
        Me.Label3.Text = "Fecha:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 237
        Me.Label5.Text = "Expediente:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDestino
        '
        Me.lblDestino.BackColor = System.Drawing.Color.LightYellow
        Me.lblDestino.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDestino.Location = New System.Drawing.Point(186, 138)
        Me.lblDestino.Name = "lblDestino"
        Me.lblDestino.Size = New System.Drawing.Size(15, 21)
        Me.lblDestino.TabIndex = 241
        Me.lblDestino.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDestino.Visible = False
        '
        'lblExpediente
        '
        Me.lblExpediente.BackColor = System.Drawing.Color.LightYellow
        Me.lblExpediente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExpediente.Location = New System.Drawing.Point(68, 164)
        Me.lblExpediente.Name = "lblExpediente"
        Me.lblExpediente.Size = New System.Drawing.Size(150, 21)
        Me.lblExpediente.TabIndex = 236
        Me.lblExpediente.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtFecha
        '
        Me.dtFecha.CustomFormat = "dd/MM/yyyy"
        Me.dtFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFecha.Location = New System.Drawing.Point(242, 74)
        Me.dtFecha.Name = "dtFecha"
        Me.dtFecha.Size = New System.Drawing.Size(97, 20)
        Me.dtFecha.TabIndex = 1
        '
        'lblTipoProveedor
        '
        Me.lblTipoProveedor.BackColor = System.Drawing.Color.LightYellow
        Me.lblTipoProveedor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTipoProveedor.Location = New System.Drawing.Point(165, 138)
        Me.lblTipoProveedor.Name = "lblTipoProveedor"
        Me.lblTipoProveedor.Size = New System.Drawing.Size(15, 21)
        Me.lblTipoProveedor.TabIndex = 240
        Me.lblTipoProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTipoProveedor.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 229
        Me.Label2.Text = "Referencia:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtReferencia
        '
        Me.txtReferencia.Location = New System.Drawing.Point(7, 74)
        Me.txtReferencia.MaxLength = 100
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(229, 20)
        Me.txtReferencia.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(95, 13)
        Me.Label14.TabIndex = 130
        Me.Label14.Text = "Ruta del Proyecto:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNomEmpresa
        '
        Me.lblNomEmpresa.BackColor = System.Drawing.Color.LightYellow
        Me.lblNomEmpresa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNomEmpresa.Location = New System.Drawing.Point(112, 138)
        Me.lblNomEmpresa.Name = "lblNomEmpresa"
        Me.lblNomEmpresa.Size = New System.Drawing.Size(227, 21)
        Me.lblNomEmpresa.TabIndex = 235
        Me.lblNomEmpresa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 142)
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
        Me.lblNEmpresa.Location = New System.Drawing.Point(68, 138)
        Me.lblNEmpresa.Name = "lblNEmpresa"
        Me.lblNEmpresa.Size = New System.Drawing.Size(45, 21)
        Me.lblNEmpresa.TabIndex = 233
        Me.lblNEmpresa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel11)
        Me.Panel2.Controls.Add(Me.Panel12)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 36)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1006, 253)
        Me.Panel2.TabIndex = 1
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.gbPedido)
        Me.Panel11.Controls.Add(Me.gbArchivoNumSerie)
        Me.Panel11.Controls.Add(Me.GroupBox3)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(353, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel11.Size = New System.Drawing.Size(653, 253)
        Me.Panel11.TabIndex = 1
        '
        'gbPedido
        '
        Me.gbPedido.Controls.Add(Me.GroupBox2)
        Me.gbPedido.Controls.Add(Me.Panel4)
        Me.gbPedido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbPedido.Location = New System.Drawing.Point(5, 45)
        Me.gbPedido.Name = "gbPedido"
        Me.gbPedido.Size = New System.Drawing.Size(643, 203)
        Me.gbPedido.TabIndex = 1
        Me.gbPedido.TabStop = False
        Me.gbPedido.Text = "Archivo de Pedido"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lstArticulosPedido)
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(637, 152)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Detalle del Pedido"
        '
        'lstArticulosPedido
        '
        Me.lstArticulosPedido.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cAdjudicacion, Me.cNLote, Me.cNArticulo, Me.cNomArticuloPedido, Me.cNElementoPedido, Me.cCantidad, Me.cPendiente})
        Me.lstArticulosPedido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstArticulosPedido.FullRowSelect = True
        Me.lstArticulosPedido.GridLines = True
        Me.lstArticulosPedido.Location = New System.Drawing.Point(3, 16)
        Me.lstArticulosPedido.Name = "lstArticulosPedido"
        Me.lstArticulosPedido.ShowItemToolTips = True
        Me.lstArticulosPedido.Size = New System.Drawing.Size(599, 133)
        Me.lstArticulosPedido.TabIndex = 0
        Me.lstArticulosPedido.UseCompatibleStateImageBehavior = False
        Me.lstArticulosPedido.View = System.Windows.Forms.View.Details
        '
        'cAdjudicacion
        '
        Me.cAdjudicacion.Text = "Adj."
        Me.cAdjudicacion.Width = 35
        '
        'cNLote
        '
        Me.cNLote.Text = "Lote"
        Me.cNLote.Width = 40
        '
        'cNArticulo
        '
        Me.cNArticulo.Text = "Nº Articulo"
        Me.cNArticulo.Width = 70
        '
        'cNomArticuloPedido
        '
        Me.cNomArticuloPedido.Text = "Artículo"
        Me.cNomArticuloPedido.Width = 205
        '
        'cNElementoPedido
        '
        Me.cNElementoPedido.Text = "Elemento"
        Me.cNElementoPedido.Width = 120
        '
        'cCantidad
        '
        Me.cCantidad.Text = "Cant."
        Me.cCantidad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.cCantidad.Width = 50
        '
        'cPendiente
        '
        Me.cPendiente.Text = "Pend."
        Me.cPendiente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.cPendiente.Width = 50
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnModificarElementoPedido)
        Me.Panel3.Controls.Add(Me.btnEliminarElementoPedido)
        Me.Panel3.Controls.Add(Me.btnAñadirElementoPedido)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(602, 16)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(32, 133)
        Me.Panel3.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblRutaPedido)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.btnBuscarPedido)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(3, 16)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(637, 32)
        Me.Panel4.TabIndex = 0
        '
        'lblRutaPedido
        '
        Me.lblRutaPedido.BackColor = System.Drawing.Color.LightYellow
        Me.lblRutaPedido.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRutaPedido.Location = New System.Drawing.Point(51, 3)
        Me.lblRutaPedido.Name = "lblRutaPedido"
        Me.lblRutaPedido.Size = New System.Drawing.Size(509, 24)
        Me.lblRutaPedido.TabIndex = 232
        Me.lblRutaPedido.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 242
        Me.Label7.Text = "Ruta:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbArchivoNumSerie
        '
        Me.gbArchivoNumSerie.Controls.Add(Me.Panel6)
        Me.gbArchivoNumSerie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbArchivoNumSerie.Location = New System.Drawing.Point(5, 45)
        Me.gbArchivoNumSerie.Name = "gbArchivoNumSerie"
        Me.gbArchivoNumSerie.Size = New System.Drawing.Size(643, 203)
        Me.gbArchivoNumSerie.TabIndex = 1
        Me.gbArchivoNumSerie.TabStop = False
        Me.gbArchivoNumSerie.Text = "Importar Archivo de Nº de Serie"
        Me.gbArchivoNumSerie.Visible = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.lblRutaNumSerie)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.btnBuscarNumSerie)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(3, 16)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(637, 50)
        Me.Panel6.TabIndex = 1
        '
        'lblRutaNumSerie
        '
        Me.lblRutaNumSerie.BackColor = System.Drawing.Color.LightYellow
        Me.lblRutaNumSerie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRutaNumSerie.Location = New System.Drawing.Point(4, 19)
        Me.lblRutaNumSerie.Name = "lblRutaNumSerie"
        Me.lblRutaNumSerie.Size = New System.Drawing.Size(556, 21)
        Me.lblRutaNumSerie.TabIndex = 233
        Me.lblRutaNumSerie.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(191, 13)
        Me.Label4.TabIndex = 230
        Me.Label4.Text = "Ruta del Archivo de Números de Serie:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.opModoAutomatico)
        Me.GroupBox3.Controls.Add(Me.opModoManual)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(643, 40)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Generación de Bultos y Palés"
        '
        'opModoAutomatico
        '
        Me.opModoAutomatico.AutoSize = True
        Me.opModoAutomatico.Location = New System.Drawing.Point(190, 15)
        Me.opModoAutomatico.Name = "opModoAutomatico"
        Me.opModoAutomatico.Size = New System.Drawing.Size(108, 17)
        Me.opModoAutomatico.TabIndex = 1
        Me.opModoAutomatico.Text = "Modo Automático"
        Me.opModoAutomatico.UseVisualStyleBackColor = True
        '
        'opModoManual
        '
        Me.opModoManual.AutoSize = True
        Me.opModoManual.Checked = True
        Me.opModoManual.Location = New System.Drawing.Point(10, 15)
        Me.opModoManual.Name = "opModoManual"
        Me.opModoManual.Size = New System.Drawing.Size(90, 17)
        Me.opModoManual.TabIndex = 0
        Me.opModoManual.TabStop = True
        Me.opModoManual.Text = "Modo Manual"
        Me.opModoManual.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.gbDatos)
        Me.Panel12.Controls.Add(Me.GroupBox1)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel12.Size = New System.Drawing.Size(353, 253)
        Me.Panel12.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.opVistaPalets)
        Me.GroupBox1.Controls.Add(Me.opVistaBultos)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(5, 199)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(343, 49)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Vista de Bultos y Palés"
        '
        'opVistaPalets
        '
        Me.opVistaPalets.AutoSize = True
        Me.opVistaPalets.Location = New System.Drawing.Point(182, 20)
        Me.opVistaPalets.Name = "opVistaPalets"
        Me.opVistaPalets.Size = New System.Drawing.Size(144, 17)
        Me.opVistaPalets.TabIndex = 1
        Me.opVistaPalets.Text = "Ver y Organizar por Palés"
        Me.opVistaPalets.UseVisualStyleBackColor = True
        '
        'opVistaBultos
        '
        Me.opVistaBultos.AutoSize = True
        Me.opVistaBultos.Checked = True
        Me.opVistaBultos.Location = New System.Drawing.Point(10, 20)
        Me.opVistaBultos.Name = "opVistaBultos"
        Me.opVistaBultos.Size = New System.Drawing.Size(147, 17)
        Me.opVistaBultos.TabIndex = 0
        Me.opVistaBultos.TabStop = True
        Me.opVistaBultos.Text = "Ver y Organizar por Bultos"
        Me.opVistaBultos.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.gbImpresionPalets)
        Me.Panel5.Controls.Add(Me.gbImpresionBultos)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 289)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.Panel5.Size = New System.Drawing.Size(1006, 395)
        Me.Panel5.TabIndex = 3
        '
        'gbImpresionBultos
        '
        Me.gbImpresionBultos.Controls.Add(Me.dgBultos)
        Me.gbImpresionBultos.Controls.Add(Me.Panel7)
        Me.gbImpresionBultos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbImpresionBultos.Location = New System.Drawing.Point(5, 0)
        Me.gbImpresionBultos.Name = "gbImpresionBultos"
        Me.gbImpresionBultos.Size = New System.Drawing.Size(996, 390)
        Me.gbImpresionBultos.TabIndex = 1
        Me.gbImpresionBultos.TabStop = False
        Me.gbImpresionBultos.Text = "Impresión de Bultos"
        '
        'dgBultos
        '
        Me.dgBultos.AllowUserToAddRows = False
        Me.dgBultos.AllowUserToDeleteRows = False
        Me.dgBultos.AllowUserToResizeRows = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgBultos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgBultos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgBultos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cNBultoBultos, Me.cNBultoLoteBultos, Me.cTotalBultosLoteBultos, Me.cNPaletBultos, Me.cNBultoPaletBultos, Me.cNAdjudicacionBultos, Me.cNLoteBultos, Me.cNArticuloBultos, Me.cNomArticuloBultos, Me.cDescArticuloBultos, Me.cElementoBultos, Me.cNSerieBultos, Me.cIDBultos, Me.cConNSerieBultos, Me.cTipoArticuloBultos})
        Me.dgBultos.ContextMenuStrip = Me.mnuOpcionesVistaBultos
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgBultos.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgBultos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgBultos.Location = New System.Drawing.Point(3, 51)
        Me.dgBultos.Name = "dgBultos"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgBultos.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgBultos.RowHeadersVisible = False
        Me.dgBultos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgBultos.Size = New System.Drawing.Size(990, 336)
        Me.dgBultos.TabIndex = 1
        '
        'cNBultoBultos
        '
        Me.cNBultoBultos.HeaderText = "Nº Bulto"
        Me.cNBultoBultos.Name = "cNBultoBultos"
        Me.cNBultoBultos.ReadOnly = True
        Me.cNBultoBultos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNBultoBultos.Width = 70
        '
        'cNBultoLoteBultos
        '
        Me.cNBultoLoteBultos.HeaderText = "Bulto Lote"
        Me.cNBultoLoteBultos.Name = "cNBultoLoteBultos"
        Me.cNBultoLoteBultos.ReadOnly = True
        Me.cNBultoLoteBultos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNBultoLoteBultos.Width = 70
        '
        'cTotalBultosLoteBultos
        '
        Me.cTotalBultosLoteBultos.HeaderText = "Total Lote"
        Me.cTotalBultosLoteBultos.Name = "cTotalBultosLoteBultos"
        Me.cTotalBultosLoteBultos.ReadOnly = True
        Me.cTotalBultosLoteBultos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cTotalBultosLoteBultos.Width = 70
        '
        'cNPaletBultos
        '
        Me.cNPaletBultos.HeaderText = "Nº Palé"
        Me.cNPaletBultos.Name = "cNPaletBultos"
        Me.cNPaletBultos.ReadOnly = True
        Me.cNPaletBultos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNPaletBultos.Width = 60
        '
        'cNBultoPaletBultos
        '
        Me.cNBultoPaletBultos.HeaderText = "Bulto Palet"
        Me.cNBultoPaletBultos.Name = "cNBultoPaletBultos"
        Me.cNBultoPaletBultos.ReadOnly = True
        Me.cNBultoPaletBultos.Visible = False
        '
        'cNAdjudicacionBultos
        '
        Me.cNAdjudicacionBultos.HeaderText = "Adjudicacion"
        Me.cNAdjudicacionBultos.Name = "cNAdjudicacionBultos"
        Me.cNAdjudicacionBultos.ReadOnly = True
        Me.cNAdjudicacionBultos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNAdjudicacionBultos.Visible = False
        Me.cNAdjudicacionBultos.Width = 70
        '
        'cNLoteBultos
        '
        Me.cNLoteBultos.HeaderText = "Lote"
        Me.cNLoteBultos.Name = "cNLoteBultos"
        Me.cNLoteBultos.ReadOnly = True
        Me.cNLoteBultos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNLoteBultos.Visible = False
        Me.cNLoteBultos.Width = 60
        '
        'cNArticuloBultos
        '
        Me.cNArticuloBultos.HeaderText = "NArticulo"
        Me.cNArticuloBultos.Name = "cNArticuloBultos"
        Me.cNArticuloBultos.ReadOnly = True
        Me.cNArticuloBultos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNArticuloBultos.Visible = False
        '
        'cNomArticuloBultos
        '
        Me.cNomArticuloBultos.HeaderText = "Nom Artículo"
        Me.cNomArticuloBultos.Name = "cNomArticuloBultos"
        Me.cNomArticuloBultos.ReadOnly = True
        Me.cNomArticuloBultos.Visible = False
        '
        'cDescArticuloBultos
        '
        Me.cDescArticuloBultos.HeaderText = "Artículo"
        Me.cDescArticuloBultos.Name = "cDescArticuloBultos"
        Me.cDescArticuloBultos.ReadOnly = True
        Me.cDescArticuloBultos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cDescArticuloBultos.Width = 340
        '
        'cElementoBultos
        '
        Me.cElementoBultos.HeaderText = "Elemento"
        Me.cElementoBultos.Name = "cElementoBultos"
        Me.cElementoBultos.ReadOnly = True
        Me.cElementoBultos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cElementoBultos.Width = 170
        '
        'cNSerieBultos
        '
        Me.cNSerieBultos.HeaderText = "Nº Serie"
        Me.cNSerieBultos.MaxInputLength = 30
        Me.cNSerieBultos.Name = "cNSerieBultos"
        Me.cNSerieBultos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNSerieBultos.Width = 180
        '
        'cIDBultos
        '
        Me.cIDBultos.HeaderText = "ID"
        Me.cIDBultos.Name = "cIDBultos"
        Me.cIDBultos.ReadOnly = True
        Me.cIDBultos.Visible = False
        '
        'cConNSerieBultos
        '
        Me.cConNSerieBultos.HeaderText = "ConNSerie"
        Me.cConNSerieBultos.Name = "cConNSerieBultos"
        Me.cConNSerieBultos.ReadOnly = True
        Me.cConNSerieBultos.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cConNSerieBultos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.cConNSerieBultos.Visible = False
        '
        'cTipoArticuloBultos
        '
        Me.cTipoArticuloBultos.HeaderText = "Tipo Articulo"
        Me.cTipoArticuloBultos.Name = "cTipoArticuloBultos"
        Me.cTipoArticuloBultos.ReadOnly = True
        Me.cTipoArticuloBultos.Visible = False
        '
        'mnuOpcionesVistaBultos
        '
        Me.mnuOpcionesVistaBultos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEliminarBultosVista, Me.ToolStripSeparator9, Me.mnuImprimirEtiquetasBultosVista, Me.mnuImprimirEtiquetasBultosPDFVista, Me.mnuGenerarEtiquetasBultosXMLVista, Me.mnuAsignarBultosPalet, Me.mnuSeleccionarTodosBultos})
        Me.mnuOpcionesVistaBultos.Name = "mnuOpcionesPalet"
        Me.mnuOpcionesVistaBultos.Size = New System.Drawing.Size(332, 142)
        '
        'mnuEliminarBultosVista
        '
        Me.mnuEliminarBultosVista.Image = CType(resources.GetObject("mnuEliminarBultosVista.Image"), System.Drawing.Image)
        Me.mnuEliminarBultosVista.Name = "mnuEliminarBultosVista"
        Me.mnuEliminarBultosVista.Size = New System.Drawing.Size(331, 22)
        Me.mnuEliminarBultosVista.Text = "Eliminar los Bultos Seleccionados"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(328, 6)
        '
        'mnuImprimirEtiquetasBultosVista
        '
        Me.mnuImprimirEtiquetasBultosVista.Image = CType(resources.GetObject("mnuImprimirEtiquetasBultosVista.Image"), System.Drawing.Image)
        Me.mnuImprimirEtiquetasBultosVista.Name = "mnuImprimirEtiquetasBultosVista"
        Me.mnuImprimirEtiquetasBultosVista.Size = New System.Drawing.Size(331, 22)
        Me.mnuImprimirEtiquetasBultosVista.Text = "Imprimir Etiquetas de Bultos Seleccionados"
        '
        'mnuImprimirEtiquetasBultosPDFVista
        '
        Me.mnuImprimirEtiquetasBultosPDFVista.Image = CType(resources.GetObject("mnuImprimirEtiquetasBultosPDFVista.Image"), System.Drawing.Image)
        Me.mnuImprimirEtiquetasBultosPDFVista.Name = "mnuImprimirEtiquetasBultosPDFVista"
        Me.mnuImprimirEtiquetasBultosPDFVista.Size = New System.Drawing.Size(331, 22)
        Me.mnuImprimirEtiquetasBultosPDFVista.Text = "Generar PDF con Etiquetas de Bultos Seleccionados"
        '
        'mnuGenerarEtiquetasBultosXMLVista
        '
        Me.mnuGenerarEtiquetasBultosXMLVista.Image = CType(resources.GetObject("mnuGenerarEtiquetasBultosXMLVista.Image"), System.Drawing.Image)
        Me.mnuGenerarEtiquetasBultosXMLVista.Name = "mnuGenerarEtiquetasBultosXMLVista"
        Me.mnuGenerarEtiquetasBultosXMLVista.Size = New System.Drawing.Size(331, 22)
        Me.mnuGenerarEtiquetasBultosXMLVista.Text = "Generar XML con Etiquetas de Bultos Seleccionados"
        '
        'mnuAsignarBultosPalet
        '
        Me.mnuAsignarBultosPalet.Image = CType(resources.GetObject("mnuAsignarBultosPalet.Image"), System.Drawing.Image)
        Me.mnuAsignarBultosPalet.Name = "mnuAsignarBultosPalet"
        Me.mnuAsignarBultosPalet.Size = New System.Drawing.Size(331, 22)
        Me.mnuAsignarBultosPalet.Text = "Asignar Bultos a Palet"
        '
        'mnuSeleccionarTodosBultos
        '
        Me.mnuSeleccionarTodosBultos.Image = CType(resources.GetObject("mnuSeleccionarTodosBultos.Image"), System.Drawing.Image)
        Me.mnuSeleccionarTodosBultos.Name = "mnuSeleccionarTodosBultos"
        Me.mnuSeleccionarTodosBultos.Size = New System.Drawing.Size(331, 22)
        Me.mnuSeleccionarTodosBultos.Text = "Seleccionar Todos los Bultos"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.PanelProgreso2)
        Me.Panel7.Controls.Add(Me.PanelOperBultosPedido)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(3, 16)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(990, 35)
        Me.Panel7.TabIndex = 0
        '
        'PanelProgreso2
        '
        Me.PanelProgreso2.Controls.Add(Me.lblProgreso2)
        Me.PanelProgreso2.Controls.Add(Me.pbProgreso2)
        Me.PanelProgreso2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelProgreso2.Location = New System.Drawing.Point(267, 0)
        Me.PanelProgreso2.Name = "PanelProgreso2"
        Me.PanelProgreso2.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelProgreso2.Size = New System.Drawing.Size(723, 35)
        Me.PanelProgreso2.TabIndex = 5
        Me.PanelProgreso2.Visible = False
        '
        'lblProgreso2
        '
        Me.lblProgreso2.AutoSize = True
        Me.lblProgreso2.Location = New System.Drawing.Point(2, 2)
        Me.lblProgreso2.Name = "lblProgreso2"
        Me.lblProgreso2.Size = New System.Drawing.Size(79, 13)
        Me.lblProgreso2.TabIndex = 235
        Me.lblProgreso2.Text = "Texto Progreso"
        Me.lblProgreso2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pbProgreso2
        '
        Me.pbProgreso2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbProgreso2.Location = New System.Drawing.Point(3, 17)
        Me.pbProgreso2.Name = "pbProgreso2"
        Me.pbProgreso2.Size = New System.Drawing.Size(717, 15)
        Me.pbProgreso2.TabIndex = 0
        '
        'PanelOperBultosPedido
        '
        Me.PanelOperBultosPedido.Controls.Add(Me.btnGenerarXMLEtiquetasBultos)
        Me.PanelOperBultosPedido.Controls.Add(Me.btnImprimirBultosPDF)
        Me.PanelOperBultosPedido.Controls.Add(Me.btnSeleccionarTodoBultos)
        Me.PanelOperBultosPedido.Controls.Add(Me.btnAsignarPalets)
        Me.PanelOperBultosPedido.Controls.Add(Me.btnAñadirBultos)
        Me.PanelOperBultosPedido.Controls.Add(Me.btnEliminarBultos)
        Me.PanelOperBultosPedido.Controls.Add(Me.btnImprimirBultos)
        Me.PanelOperBultosPedido.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelOperBultosPedido.Location = New System.Drawing.Point(0, 0)
        Me.PanelOperBultosPedido.Name = "PanelOperBultosPedido"
        Me.PanelOperBultosPedido.Size = New System.Drawing.Size(267, 35)
        Me.PanelOperBultosPedido.TabIndex = 4
        '
        'gbImpresionPalets
        '
        Me.gbImpresionPalets.Controls.Add(Me.dgPalets)
        Me.gbImpresionPalets.Controls.Add(Me.Panel9)
        Me.gbImpresionPalets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbImpresionPalets.Location = New System.Drawing.Point(5, 0)
        Me.gbImpresionPalets.Name = "gbImpresionPalets"
        Me.gbImpresionPalets.Size = New System.Drawing.Size(996, 390)
        Me.gbImpresionPalets.TabIndex = 0
        Me.gbImpresionPalets.TabStop = False
        Me.gbImpresionPalets.Text = "Impresión de Palés y Bultos"
        '
        'dgPalets
        '
        Me.dgPalets.AllowUserToAddRows = False
        Me.dgPalets.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgPalets.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgPalets.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cNodo, Me.cTipoElementoPalets, Me.cNPaletPalets, Me.cNCajaPalets, Me.cNAdjudicacionPalets, Me.cNLotePalets, Me.cNArticuloPalets, Me.cNomArticuloPalets, Me.cNElementoPalets, Me.cNSerieArticuloPalets, Me.cIDPalets, Me.cNBultoLotePalets, Me.cTotalBultosLotePalets, Me.cConNSeriePalets, Me.CTipoArticuloPalets})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgPalets.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgPalets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgPalets.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgPalets.ImageList = Nothing
        Me.dgPalets.Location = New System.Drawing.Point(3, 51)
        Me.dgPalets.Name = "dgPalets"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgPalets.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgPalets.RowHeadersVisible = False
        Me.dgPalets.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgPalets.Size = New System.Drawing.Size(990, 336)
        Me.dgPalets.TabIndex = 0
        '
        'cNodo
        '
        Me.cNodo.DefaultNodeImage = Nothing
        Me.cNodo.HeaderText = "Palé, Bulto, Artículo"
        Me.cNodo.Name = "cNodo"
        Me.cNodo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cNodo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNodo.Width = 600
        '
        'cTipoElementoPalets
        '
        Me.cTipoElementoPalets.HeaderText = "Tipo"
        Me.cTipoElementoPalets.Name = "cTipoElementoPalets"
        Me.cTipoElementoPalets.ReadOnly = True
        Me.cTipoElementoPalets.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cTipoElementoPalets.Visible = False
        '
        'cNPaletPalets
        '
        Me.cNPaletPalets.HeaderText = "NPalé"
        Me.cNPaletPalets.Name = "cNPaletPalets"
        Me.cNPaletPalets.ReadOnly = True
        Me.cNPaletPalets.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNPaletPalets.Visible = False
        '
        'cNCajaPalets
        '
        Me.cNCajaPalets.HeaderText = "NCaja"
        Me.cNCajaPalets.Name = "cNCajaPalets"
        Me.cNCajaPalets.ReadOnly = True
        Me.cNCajaPalets.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNCajaPalets.Visible = False
        '
        'cNAdjudicacionPalets
        '
        Me.cNAdjudicacionPalets.HeaderText = "NAdjudicacion"
        Me.cNAdjudicacionPalets.Name = "cNAdjudicacionPalets"
        Me.cNAdjudicacionPalets.ReadOnly = True
        Me.cNAdjudicacionPalets.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNAdjudicacionPalets.Visible = False
        '
        'cNLotePalets
        '
        Me.cNLotePalets.HeaderText = "NLote"
        Me.cNLotePalets.Name = "cNLotePalets"
        Me.cNLotePalets.ReadOnly = True
        Me.cNLotePalets.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNLotePalets.Visible = False
        '
        'cNArticuloPalets
        '
        Me.cNArticuloPalets.HeaderText = "NArtículo"
        Me.cNArticuloPalets.Name = "cNArticuloPalets"
        Me.cNArticuloPalets.ReadOnly = True
        Me.cNArticuloPalets.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNArticuloPalets.Visible = False
        '
        'cNomArticuloPalets
        '
        Me.cNomArticuloPalets.HeaderText = "NomArticulo"
        Me.cNomArticuloPalets.Name = "cNomArticuloPalets"
        Me.cNomArticuloPalets.ReadOnly = True
        Me.cNomArticuloPalets.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNomArticuloPalets.Visible = False
        '
        'cNElementoPalets
        '
        Me.cNElementoPalets.HeaderText = "NElemento"
        Me.cNElementoPalets.Name = "cNElementoPalets"
        Me.cNElementoPalets.ReadOnly = True
        Me.cNElementoPalets.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNElementoPalets.Visible = False
        '
        'cNSerieArticuloPalets
        '
        Me.cNSerieArticuloPalets.HeaderText = "Nº Serie"
        Me.cNSerieArticuloPalets.MaxInputLength = 30
        Me.cNSerieArticuloPalets.Name = "cNSerieArticuloPalets"
        Me.cNSerieArticuloPalets.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNSerieArticuloPalets.Width = 200
        '
        'cIDPalets
        '
        Me.cIDPalets.HeaderText = "ID"
        Me.cIDPalets.Name = "cIDPalets"
        Me.cIDPalets.ReadOnly = True
        Me.cIDPalets.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cIDPalets.Visible = False
        '
        'cNBultoLotePalets
        '
        Me.cNBultoLotePalets.HeaderText = "NBultoLote"
        Me.cNBultoLotePalets.Name = "cNBultoLotePalets"
        Me.cNBultoLotePalets.ReadOnly = True
        Me.cNBultoLotePalets.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cNBultoLotePalets.Visible = False
        '
        'cTotalBultosLotePalets
        '
        Me.cTotalBultosLotePalets.HeaderText = "TotalBultosLote"
        Me.cTotalBultosLotePalets.Name = "cTotalBultosLotePalets"
        Me.cTotalBultosLotePalets.ReadOnly = True
        Me.cTotalBultosLotePalets.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cTotalBultosLotePalets.Visible = False
        '
        'cConNSeriePalets
        '
        Me.cConNSeriePalets.HeaderText = "Con Nº Serie"
        Me.cConNSeriePalets.Name = "cConNSeriePalets"
        Me.cConNSeriePalets.ReadOnly = True
        Me.cConNSeriePalets.Visible = False
        '
        'CTipoArticuloPalets
        '
        Me.CTipoArticuloPalets.HeaderText = "TipoArticulo"
        Me.CTipoArticuloPalets.Name = "CTipoArticuloPalets"
        Me.CTipoArticuloPalets.ReadOnly = True
        Me.CTipoArticuloPalets.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CTipoArticuloPalets.Visible = False
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.PanelProgreso)
        Me.Panel9.Controls.Add(Me.Panel1)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(3, 16)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(990, 35)
        Me.Panel9.TabIndex = 0
        '
        'PanelProgreso
        '
        Me.PanelProgreso.Controls.Add(Me.lblProgreso)
        Me.PanelProgreso.Controls.Add(Me.pbProgreso)
        Me.PanelProgreso.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelProgreso.Location = New System.Drawing.Point(227, 0)
        Me.PanelProgreso.Name = "PanelProgreso"
        Me.PanelProgreso.Padding = New System.Windows.Forms.Padding(3)
        Me.PanelProgreso.Size = New System.Drawing.Size(763, 35)
        Me.PanelProgreso.TabIndex = 1
        Me.PanelProgreso.Visible = False
        '
        'lblProgreso
        '
        Me.lblProgreso.AutoSize = True
        Me.lblProgreso.Location = New System.Drawing.Point(2, 2)
        Me.lblProgreso.Name = "lblProgreso"
        Me.lblProgreso.Size = New System.Drawing.Size(79, 13)
        Me.lblProgreso.TabIndex = 235
        Me.lblProgreso.Text = "Texto Progreso"
        Me.lblProgreso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pbProgreso
        '
        Me.pbProgreso.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbProgreso.Location = New System.Drawing.Point(3, 17)
        Me.pbProgreso.Name = "pbProgreso"
        Me.pbProgreso.Size = New System.Drawing.Size(757, 15)
        Me.pbProgreso.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnGenerarXMLEtiquetasPalet)
        Me.Panel1.Controls.Add(Me.btnImprimirPaletPDF)
        Me.Panel1.Controls.Add(Me.btnDesplegarPalets)
        Me.Panel1.Controls.Add(Me.btnAñadirPalets)
        Me.Panel1.Controls.Add(Me.btnEliminarPalets)
        Me.Panel1.Controls.Add(Me.btnImprimirPalet)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(227, 35)
        Me.Panel1.TabIndex = 0
        '
        'ofdNumSerie
        '
        Me.ofdNumSerie.Filter = "Datos Separados por Punto y Coma|*.csv"
        '
        'ofdPedido
        '
        Me.ofdPedido.Filter = "Archivo XML de Proyecto|*.xml"
        Me.ofdPedido.Title = "Archivo de Pedido"
        '
        'sfdGuardar
        '
        Me.sfdGuardar.DefaultExt = "xml"
        Me.sfdGuardar.Filter = "Archivo Xml de Proyecto|*.XML"
        Me.sfdGuardar.Title = "Guardar Proyecto de Impresión de Etiquetas"
        '
        'ofdProyecto
        '
        Me.ofdProyecto.Filter = "Archivo XML de Proyecto|*.xml"
        Me.ofdProyecto.Title = "Archivo de Proyecto"
        '
        'mnuOpcionesPalet
        '
        Me.mnuOpcionesPalet.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEliminarPalet, Me.ToolStripSeparator3, Me.mnuAñadirCajasPalet, Me.ToolStripSeparator5, Me.mnuImprimirEtiquetasPalet, Me.mnuImprimirEtiquetasPaletPDF, Me.mnuGenerarEtiquetasPaletXML, Me.mnuSeleccionarTodosPalets})
        Me.mnuOpcionesPalet.Name = "mnuOpcionesPalet"
        Me.mnuOpcionesPalet.Size = New System.Drawing.Size(328, 148)
        '
        'mnuEliminarPalet
        '
        Me.mnuEliminarPalet.Image = CType(resources.GetObject("mnuEliminarPalet.Image"), System.Drawing.Image)
        Me.mnuEliminarPalet.Name = "mnuEliminarPalet"
        Me.mnuEliminarPalet.Size = New System.Drawing.Size(327, 22)
        Me.mnuEliminarPalet.Text = "Eliminar Palés Seleccionados"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(324, 6)
        '
        'mnuAñadirCajasPalet
        '
        Me.mnuAñadirCajasPalet.Image = CType(resources.GetObject("mnuAñadirCajasPalet.Image"), System.Drawing.Image)
        Me.mnuAñadirCajasPalet.Name = "mnuAñadirCajasPalet"
        Me.mnuAñadirCajasPalet.Size = New System.Drawing.Size(327, 22)
        Me.mnuAñadirCajasPalet.Text = "Añadir Bultos al Palé Seleccionado"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(324, 6)
        '
        'mnuImprimirEtiquetasPalet
        '
        Me.mnuImprimirEtiquetasPalet.Image = CType(resources.GetObject("mnuImprimirEtiquetasPalet.Image"), System.Drawing.Image)
        Me.mnuImprimirEtiquetasPalet.Name = "mnuImprimirEtiquetasPalet"
        Me.mnuImprimirEtiquetasPalet.Size = New System.Drawing.Size(327, 22)
        Me.mnuImprimirEtiquetasPalet.Text = "Imprimir Etiquetas de Palés Seleccionados"
        '
        'mnuImprimirEtiquetasPaletPDF
        '
        Me.mnuImprimirEtiquetasPaletPDF.Image = CType(resources.GetObject("mnuImprimirEtiquetasPaletPDF.Image"), System.Drawing.Image)
        Me.mnuImprimirEtiquetasPaletPDF.Name = "mnuImprimirEtiquetasPaletPDF"
        Me.mnuImprimirEtiquetasPaletPDF.Size = New System.Drawing.Size(327, 22)
        Me.mnuImprimirEtiquetasPaletPDF.Text = "Generar PDF con Etiquetas de Palés Seleccionados"
        '
        'mnuSeleccionarTodosPalets
        '
        Me.mnuSeleccionarTodosPalets.Image = CType(resources.GetObject("mnuSeleccionarTodosPalets.Image"), System.Drawing.Image)
        Me.mnuSeleccionarTodosPalets.Name = "mnuSeleccionarTodosPalets"
        Me.mnuSeleccionarTodosPalets.Size = New System.Drawing.Size(327, 22)
        Me.mnuSeleccionarTodosPalets.Text = "Seleccionar Todos los Palés"
        '
        'mnuOpcionesBulto
        '
        Me.mnuOpcionesBulto.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEliminarBultos, Me.ToolStripSeparator4, Me.mnuImprimirEtiquetasBulto, Me.mnuImprimirEtiquetasBultoPDF, Me.mnuGenerarEtiquetasBultoXML})
        Me.mnuOpcionesBulto.Name = "mnuOpcionesPalet"
        Me.mnuOpcionesBulto.Size = New System.Drawing.Size(332, 120)
        '
        'mnuEliminarBultos
        '
        Me.mnuEliminarBultos.Image = CType(resources.GetObject("mnuEliminarBultos.Image"), System.Drawing.Image)
        Me.mnuEliminarBultos.Name = "mnuEliminarBultos"
        Me.mnuEliminarBultos.Size = New System.Drawing.Size(331, 22)
        Me.mnuEliminarBultos.Text = "Eliminar Bultos Seleccionados"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(328, 6)
        '
        'mnuImprimirEtiquetasBulto
        '
        Me.mnuImprimirEtiquetasBulto.Image = CType(resources.GetObject("mnuImprimirEtiquetasBulto.Image"), System.Drawing.Image)
        Me.mnuImprimirEtiquetasBulto.Name = "mnuImprimirEtiquetasBulto"
        Me.mnuImprimirEtiquetasBulto.Size = New System.Drawing.Size(331, 22)
        Me.mnuImprimirEtiquetasBulto.Text = "Imprimir Etiquetas de Bultos Seleccionados"
        '
        'mnuImprimirEtiquetasBultoPDF
        '
        Me.mnuImprimirEtiquetasBultoPDF.Image = CType(resources.GetObject("mnuImprimirEtiquetasBultoPDF.Image"), System.Drawing.Image)
        Me.mnuImprimirEtiquetasBultoPDF.Name = "mnuImprimirEtiquetasBultoPDF"
        Me.mnuImprimirEtiquetasBultoPDF.Size = New System.Drawing.Size(331, 22)
        Me.mnuImprimirEtiquetasBultoPDF.Text = "Generar PDF con Etiquetas de Bultos Seleccionados"
        '
        'Impresora
        '
        Me.Impresora.UseEXDialog = True
        '
        'DataMatrix
        '
        Me.DataMatrix.AlignH = Barcodes.DataMatrix.HorizontalAlignment.hLeft
        Me.DataMatrix.AlignV = Barcodes.DataMatrix.VerticalAlignment.vTop
        Me.DataMatrix.DataToEncode = "1234567"
        Me.DataMatrix.EncodingMode = Barcodes.DataMatrix.EncodingModes.eBASE256
        Me.DataMatrix.FreezeEncode = False
        Me.DataMatrix.JPEGQuality = 100
        Me.DataMatrix.Location = New System.Drawing.Point(307, 0)
        Me.DataMatrix.Name = "DataMatrix"
        Me.DataMatrix.Orientation = Barcodes.DataMatrix.Orientations.Degrees0
        Me.DataMatrix.PreferredFormat = Barcodes.DataMatrix.PreferredFormats.fAuto
        Me.DataMatrix.QuietZone = True
        Me.DataMatrix.QuietZoneSize = 1
        Me.DataMatrix.Size = New System.Drawing.Size(601, 601)
        Me.DataMatrix.StructuredAppend = False
        Me.DataMatrix.StructuredAppendID = 1
        Me.DataMatrix.StructuredAppendPos = 1
        Me.DataMatrix.StructuredAppendTotal = 2
        Me.DataMatrix.TabIndex = 4
        Me.DataMatrix.Text = "DataMatrixControl1"
        Me.DataMatrix.Transparent = False
        '
        'PdF417
        '
        Me.PdF417.AlignH = Barcodes.PDF417.HorizontalAlignment.hCenter
        Me.PdF417.AlignV = Barcodes.PDF417.VerticalAlignment.vCenter
        Me.PdF417.CompactionMode = Barcodes.PDF417.CompactionModes.cmByte
        Me.PdF417.CompactPDF = False
        Me.PdF417.DataColumns = 6
        Me.PdF417.DataRows = 0
        Me.PdF417.DataToEncode = resources.GetString("PdF417.DataToEncode")
        Me.PdF417.ErrorCorrectionLevel = Barcodes.PDF417.ErrorCorrectionLevels.ecl_0
        Me.PdF417.FreezeEncode = False
        Me.PdF417.JPEGQuality = 100
        Me.PdF417.Location = New System.Drawing.Point(206, 42)
        Me.PdF417.MacroPDF = False
        Me.PdF417.MacroPDFAddressee = ""
        Me.PdF417.MacroPDFChecksum = -1
        Me.PdF417.MacroPDFFileID = "#001"
        Me.PdF417.MacroPDFFileName = ""
        Me.PdF417.MacroPDFFileSize = -1
        Me.PdF417.MacroPDFSegmentCount = 2
        Me.PdF417.MacroPDFSegmentIdx = 1
        Me.PdF417.MacroPDFSender = ""
        Me.PdF417.MacroPDFTimeStamp = ""
        Me.PdF417.Name = "PdF417"
        Me.PdF417.Orientation = Barcodes.PDF417.Orientations.g0
        Me.PdF417.QuietZone = True
        Me.PdF417.Size = New System.Drawing.Size(600, 600)
        Me.PdF417.TabIndex = 39
        Me.PdF417.Text = "PdF417Control1"
        Me.PdF417.Transparent = False
        Me.PdF417.Y2XRatio = 2.0R
        '
        'sfdGuardarPDF
        '
        Me.sfdGuardarPDF.DefaultExt = "pdf"
        Me.sfdGuardarPDF.Filter = "Documento PDF|*.pdf"
        Me.sfdGuardarPDF.Title = "Guardar Documento PDF"
        '
        'sfdGuardarEtiquetasXML
        '
        Me.sfdGuardarEtiquetasXML.DefaultExt = "xml"
        Me.sfdGuardarEtiquetasXML.Filter = "Archivo Xml de Etiquetas|*.XML"
        Me.sfdGuardarEtiquetasXML.Title = "Guardar Archivo XML de Etiquetas"
        '
        'btnGenerarXMLEtiquetasPalet
        '
        Me.btnGenerarXMLEtiquetasPalet.Image = CType(resources.GetObject("btnGenerarXMLEtiquetasPalet.Image"), System.Drawing.Image)
        Me.btnGenerarXMLEtiquetasPalet.Location = New System.Drawing.Point(151, 4)
        Me.btnGenerarXMLEtiquetasPalet.Name = "btnGenerarXMLEtiquetasPalet"
        Me.btnGenerarXMLEtiquetasPalet.Size = New System.Drawing.Size(31, 27)
        Me.btnGenerarXMLEtiquetasPalet.TabIndex = 7
        Me.btnGenerarXMLEtiquetasPalet.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnGenerarXMLEtiquetasPalet, "Generar XML de Etiquetas de Palés Seleccionados")
        '
        'mnuGenerarEtiquetasPaletXML
        '
        Me.mnuGenerarEtiquetasPaletXML.Image = CType(resources.GetObject("mnuGenerarEtiquetasPaletXML.Image"), System.Drawing.Image)
        Me.mnuGenerarEtiquetasPaletXML.Name = "mnuGenerarEtiquetasPaletXML"
        Me.mnuGenerarEtiquetasPaletXML.Size = New System.Drawing.Size(327, 22)
        Me.mnuGenerarEtiquetasPaletXML.Text = "Generar XML con Etiquetas de Palés Seleccionados"
        '
        'mnuGenerarEtiquetasBultoXML
        '
        Me.mnuGenerarEtiquetasBultoXML.Image = CType(resources.GetObject("mnuGenerarEtiquetasBultoXML.Image"), System.Drawing.Image)
        Me.mnuGenerarEtiquetasBultoXML.Name = "mnuGenerarEtiquetasBultoXML"
        Me.mnuGenerarEtiquetasBultoXML.Size = New System.Drawing.Size(331, 22)
        Me.mnuGenerarEtiquetasBultoXML.Text = "Generar XML con Etiquetas de Bultos Seleccionados"
        '
        'frmProyectoImpresion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 684)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Barra)
        Me.Controls.Add(Me.DataMatrix)
        Me.Controls.Add(Me.PdF417)
        Me.KeyPreview = True
        Me.Name = "frmProyectoImpresion"
        Me.ShowIcon = False
        Me.Text = "Proyecto Impresión"
        Me.Barra.ResumeLayout(False)
        Me.Barra.PerformLayout()
        Me.gbDatos.ResumeLayout(False)
        Me.gbDatos.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.gbPedido.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.gbArchivoNumSerie.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.gbImpresionBultos.ResumeLayout(False)
        CType(Me.dgBultos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuOpcionesVistaBultos.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.PanelProgreso2.ResumeLayout(False)
        Me.PanelProgreso2.PerformLayout()
        Me.PanelOperBultosPedido.ResumeLayout(False)
        Me.gbImpresionPalets.ResumeLayout(False)
        CType(Me.dgPalets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.PanelProgreso.ResumeLayout(False)
        Me.PanelProgreso.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.mnuOpcionesPalet.ResumeLayout(False)
        Me.mnuOpcionesBulto.ResumeLayout(False)
        CType(Me.DataMatrix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PdF417, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
