<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProyectoImpresion
    Inherits System.Windows.Forms.Form

    Private dsXMLPedido As DataSet

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents btnBuscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Barra As System.Windows.Forms.ToolStrip
    Friend WithEvents btnGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents gbDatos As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtReferencia As System.Windows.Forms.TextBox
    Friend WithEvents dtFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents gbArchivoNumSerie As System.Windows.Forms.GroupBox
    Friend WithEvents gbPedido As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents gbImpresionPalets As System.Windows.Forms.GroupBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents btnBuscarNumSerie As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnBuscarPedido As System.Windows.Forms.Button
    Friend WithEvents ofdNumSerie As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ofdPedido As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblRutaPedido As System.Windows.Forms.Label
    Friend WithEvents lblNomEmpresa As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblNEmpresa As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblExpediente As System.Windows.Forms.Label
    Friend WithEvents lblRutaProyecto As System.Windows.Forms.Label
    Friend WithEvents lblRutaNumSerie As System.Windows.Forms.Label
    Friend WithEvents sfdGuardar As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblTipoProveedor As System.Windows.Forms.Label
    Friend WithEvents btnAñadirPalets As System.Windows.Forms.Button
    Friend WithEvents btnEliminarPalets As System.Windows.Forms.Button
    Friend WithEvents btnImprimirPalet As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents dgPalets As AdvancedDataGridView.TreeGridView
    Friend WithEvents ofdProyecto As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lstArticulosPedido As System.Windows.Forms.ListView
    Friend WithEvents cNArticulo As System.Windows.Forms.ColumnHeader
    Friend WithEvents cCantidad As System.Windows.Forms.ColumnHeader
    Friend WithEvents cPendiente As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuOpcionesPalet As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAñadirCajasPalet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEliminarPalet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuImprimirEtiquetasPalet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDestino As System.Windows.Forms.Label
    Friend WithEvents PanelProgreso As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents mnuOpcionesBulto As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuEliminarBultos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuImprimirEtiquetasBulto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSeleccionarTodosPalets As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Impresora As System.Windows.Forms.PrintDialog
    Friend WithEvents DataMatrix As Barcodes.DataMatrix.DataMatrixControl
    Friend WithEvents PdF417 As Barcodes.PDF417.PDF417Control
    Friend WithEvents pbProgreso As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProgreso As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cNElementoPedido As System.Windows.Forms.ColumnHeader
    Friend WithEvents gbImpresionBultos As System.Windows.Forms.GroupBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents PanelProgreso2 As System.Windows.Forms.Panel
    Friend WithEvents lblProgreso2 As System.Windows.Forms.Label
    Friend WithEvents pbProgreso2 As System.Windows.Forms.ProgressBar
    Friend WithEvents PanelOperBultosPedido As System.Windows.Forms.Panel
    Friend WithEvents btnAñadirBultos As System.Windows.Forms.Button
    Friend WithEvents btnEliminarBultos As System.Windows.Forms.Button
    Friend WithEvents btnImprimirBultos As System.Windows.Forms.Button
    Friend WithEvents opVistaPalets As System.Windows.Forms.RadioButton
    Friend WithEvents opVistaBultos As System.Windows.Forms.RadioButton
    Friend WithEvents btnDesplegarPalets As System.Windows.Forms.Button
    Friend WithEvents dgBultos As System.Windows.Forms.DataGridView
    Friend WithEvents btnAsignarPalets As System.Windows.Forms.Button
    Friend WithEvents mnuOpcionesVistaBultos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuEliminarBultosVista As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuImprimirEtiquetasBultosVista As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeleccionarTodosBultos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents opModoAutomatico As System.Windows.Forms.RadioButton
    Friend WithEvents opModoManual As System.Windows.Forms.RadioButton
    Friend WithEvents btnModEmpresa As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnModificarElementoPedido As System.Windows.Forms.Button
    Friend WithEvents btnEliminarElementoPedido As System.Windows.Forms.Button
    Friend WithEvents btnAñadirElementoPedido As System.Windows.Forms.Button
    Friend WithEvents cAdjudicacion As System.Windows.Forms.ColumnHeader
    Friend WithEvents cNLote As System.Windows.Forms.ColumnHeader
    Friend WithEvents cNomArticuloPedido As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSeleccionarTodoBultos As System.Windows.Forms.Button
    Friend WithEvents mnuAsignarBultosPalet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cNBultoBultos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNBultoLoteBultos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cTotalBultosLoteBultos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNPaletBultos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNBultoPaletBultos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNAdjudicacionBultos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNLoteBultos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNArticuloBultos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNomArticuloBultos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cDescArticuloBultos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cElementoBultos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNSerieBultos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIDBultos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cConNSerieBultos As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cTipoArticuloBultos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNodo As AdvancedDataGridView.TreeGridColumn
    Friend WithEvents cTipoElementoPalets As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNPaletPalets As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNCajaPalets As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNAdjudicacionPalets As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNLotePalets As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNArticuloPalets As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNomArticuloPalets As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNElementoPalets As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNSerieArticuloPalets As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cIDPalets As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cNBultoLotePalets As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cTotalBultosLotePalets As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cConNSeriePalets As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CTipoArticuloPalets As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnImprimirPaletPDF As System.Windows.Forms.Button
    Friend WithEvents sfdGuardarPDF As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuImprimirEtiquetasPaletPDF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImprimirEtiquetasBultoPDF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImprimirEtiquetasBultosPDFVista As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnImprimirBultosPDF As System.Windows.Forms.Button
    Friend WithEvents lbIDExpediente As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents sfdGuardarEtiquetasXML As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnGenerarXMLEtiquetasBultos As System.Windows.Forms.Button
    Friend WithEvents mnuGenerarEtiquetasBultosXMLVista As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGenerarXMLEtiquetasPalet As System.Windows.Forms.Button
    Friend WithEvents mnuGenerarEtiquetasPaletXML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGenerarEtiquetasBultoXML As System.Windows.Forms.ToolStripMenuItem
End Class
