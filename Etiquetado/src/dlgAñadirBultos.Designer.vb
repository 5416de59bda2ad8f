<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAñadirBultos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgAñadirBultos))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PanelBultosSinPalet = New System.Windows.Forms.Panel
        Me.txtCrearBultos = New System.Windows.Forms.TextBox
        Me.opCrearBultos = New System.Windows.Forms.RadioButton
        Me.opCrearBultosArticulos = New System.Windows.Forms.RadioButton
        Me.txtTotalBultosLote = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtNBultoLote = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lstElementos = New System.Windows.Forms.ListView
        Me.cNElementoElemento = New System.Windows.Forms.ColumnHeader
        Me.cPendienteElemento = New System.Windows.Forms.ColumnHeader
        Me.cNAdjudicacionElemento = New System.Windows.Forms.ColumnHeader
        Me.cNLoteElemento = New System.Windows.Forms.ColumnHeader
        Me.cNArticuloElemento = New System.Windows.Forms.ColumnHeader
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnQuitar = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lstArticulos = New System.Windows.Forms.ListView
        Me.cNAdjudicacion = New System.Windows.Forms.ColumnHeader
        Me.cNLote = New System.Windows.Forms.ColumnHeader
        Me.cNArticulo = New System.Windows.Forms.ColumnHeader
        Me.cNomArticulo = New System.Windows.Forms.ColumnHeader
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtCantidadArticulos = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNBultosPalet = New System.Windows.Forms.TextBox
        Me.lblBultosPalet = New System.Windows.Forms.Label
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.PanelBultosSinPalet.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PanelBultosSinPalet)
        Me.GroupBox2.Controls.Add(Me.txtTotalBultosLote)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtNBultoLote)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.txtNBultosPalet)
        Me.GroupBox2.Controls.Add(Me.lblBultosPalet)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(661, 444)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Configuración de Bultos"
        '
        'PanelBultosSinPalet
        '
        Me.PanelBultosSinPalet.Controls.Add(Me.txtCrearBultos)
        Me.PanelBultosSinPalet.Controls.Add(Me.opCrearBultos)
        Me.PanelBultosSinPalet.Controls.Add(Me.opCrearBultosArticulos)
        Me.PanelBultosSinPalet.Location = New System.Drawing.Point(6, 384)
        Me.PanelBultosSinPalet.Name = "PanelBultosSinPalet"
        Me.PanelBultosSinPalet.Size = New System.Drawing.Size(648, 54)
        Me.PanelBultosSinPalet.TabIndex = 7
        '
        'txtCrearBultos
        '
        Me.txtCrearBultos.Location = New System.Drawing.Point(214, 25)
        Me.txtCrearBultos.MaxLength = 10
        Me.txtCrearBultos.Name = "txtCrearBultos"
        Me.txtCrearBultos.Size = New System.Drawing.Size(57, 20)
        Me.txtCrearBultos.TabIndex = 9
        Me.txtCrearBultos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCrearBultos.Visible = False
        '
        'opCrearBultos
        '
        Me.opCrearBultos.AutoSize = True
        Me.opCrearBultos.Location = New System.Drawing.Point(3, 26)
        Me.opCrearBultos.Name = "opCrearBultos"
        Me.opCrearBultos.Size = New System.Drawing.Size(205, 17)
        Me.opCrearBultos.TabIndex = 8
        Me.opCrearBultos.Text = "Crear Bultos Indicando el Nº de Bultos"
        Me.opCrearBultos.UseVisualStyleBackColor = True
        '
        'opCrearBultosArticulos
        '
        Me.opCrearBultosArticulos.AutoSize = True
        Me.opCrearBultosArticulos.Checked = True
        Me.opCrearBultosArticulos.Location = New System.Drawing.Point(3, 3)
        Me.opCrearBultosArticulos.Name = "opCrearBultosArticulos"
        Me.opCrearBultosArticulos.Size = New System.Drawing.Size(349, 17)
        Me.opCrearBultosArticulos.TabIndex = 7
        Me.opCrearBultosArticulos.TabStop = True
        Me.opCrearBultosArticulos.Text = "Crear Bultos de Todos los Artículos Indicados Pendientes de Asignar"
        Me.opCrearBultosArticulos.UseVisualStyleBackColor = True
        '
        'txtTotalBultosLote
        '
        Me.txtTotalBultosLote.Location = New System.Drawing.Point(501, 19)
        Me.txtTotalBultosLote.MaxLength = 10
        Me.txtTotalBultosLote.Name = "txtTotalBultosLote"
        Me.txtTotalBultosLote.Size = New System.Drawing.Size(35, 20)
        Me.txtTotalBultosLote.TabIndex = 2
        Me.txtTotalBultosLote.Text = "1"
        Me.txtTotalBultosLote.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(390, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Total Bultos en Lote:"
        '
        'txtNBultoLote
        '
        Me.txtNBultoLote.Location = New System.Drawing.Point(339, 19)
        Me.txtNBultoLote.MaxLength = 10
        Me.txtNBultoLote.Name = "txtNBultoLote"
        Me.txtNBultoLote.Size = New System.Drawing.Size(35, 20)
        Me.txtNBultoLote.TabIndex = 1
        Me.txtNBultoLote.Text = "1"
        Me.txtNBultoLote.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(230, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Nº de Bulto en Lote:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lstElementos)
        Me.GroupBox4.Controls.Add(Me.Panel1)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 204)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(649, 118)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Elementos del Artículo en el Bulto"
        '
        'lstElementos
        '
        Me.lstElementos.CheckBoxes = True
        Me.lstElementos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cNElementoElemento, Me.cPendienteElemento, Me.cNAdjudicacionElemento, Me.cNLoteElemento, Me.cNArticuloElemento})
        Me.lstElementos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstElementos.FullRowSelect = True
        Me.lstElementos.GridLines = True
        Me.lstElementos.Location = New System.Drawing.Point(3, 16)
        Me.lstElementos.MultiSelect = False
        Me.lstElementos.Name = "lstElementos"
        Me.lstElementos.Size = New System.Drawing.Size(606, 99)
        Me.lstElementos.TabIndex = 0
        Me.lstElementos.UseCompatibleStateImageBehavior = False
        Me.lstElementos.View = System.Windows.Forms.View.Details
        '
        'cNElementoElemento
        '
        Me.cNElementoElemento.Text = "Nº Serie |   Elemento"
        Me.cNElementoElemento.Width = 510
        '
        'cPendienteElemento
        '
        Me.cPendienteElemento.Text = "Pendiente"
        Me.cPendienteElemento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.cPendienteElemento.Width = 65
        '
        'cNAdjudicacionElemento
        '
        Me.cNAdjudicacionElemento.Text = "NAdjudicacion"
        Me.cNAdjudicacionElemento.Width = 0
        '
        'cNLoteElemento
        '
        Me.cNLoteElemento.Text = "NLote"
        Me.cNLoteElemento.Width = 0
        '
        'cNArticuloElemento
        '
        Me.cNArticuloElemento.Text = "Artículo"
        Me.cNArticuloElemento.Width = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnQuitar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(609, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(37, 99)
        Me.Panel1.TabIndex = 1
        '
        'btnQuitar
        '
        Me.btnQuitar.Image = CType(resources.GetObject("btnQuitar.Image"), System.Drawing.Image)
        Me.btnQuitar.Location = New System.Drawing.Point(3, 3)
        Me.btnQuitar.Name = "btnQuitar"
        Me.btnQuitar.Size = New System.Drawing.Size(31, 27)
        Me.btnQuitar.TabIndex = 0
        Me.btnQuitar.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnQuitar, "Quitar Elemento de la Lista")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lstArticulos)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 45)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(649, 153)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Seleccionar Artículo del pedido"
        '
        'lstArticulos
        '
        Me.lstArticulos.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cNAdjudicacion, Me.cNLote, Me.cNArticulo, Me.cNomArticulo})
        Me.lstArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstArticulos.FullRowSelect = True
        Me.lstArticulos.GridLines = True
        Me.lstArticulos.Location = New System.Drawing.Point(3, 16)
        Me.lstArticulos.MultiSelect = False
        Me.lstArticulos.Name = "lstArticulos"
        Me.lstArticulos.Size = New System.Drawing.Size(643, 134)
        Me.lstArticulos.TabIndex = 0
        Me.lstArticulos.UseCompatibleStateImageBehavior = False
        Me.lstArticulos.View = System.Windows.Forms.View.Details
        '
        'cNAdjudicacion
        '
        Me.cNAdjudicacion.Text = "Adj."
        Me.cNAdjudicacion.Width = 40
        '
        'cNLote
        '
        Me.cNLote.Text = "Lote"
        Me.cNLote.Width = 40
        '
        'cNArticulo
        '
        Me.cNArticulo.Text = "Artículo"
        Me.cNArticulo.Width = 85
        '
        'cNomArticulo
        '
        Me.cNomArticulo.Text = "Nombre"
        Me.cNomArticulo.Width = 450
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCantidadArticulos)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 328)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(649, 50)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Unidades del Artículo por Bulto"
        '
        'txtCantidadArticulos
        '
        Me.txtCantidadArticulos.Location = New System.Drawing.Point(108, 19)
        Me.txtCantidadArticulos.MaxLength = 10
        Me.txtCantidadArticulos.Name = "txtCantidadArticulos"
        Me.txtCantidadArticulos.Size = New System.Drawing.Size(58, 20)
        Me.txtCantidadArticulos.TabIndex = 0
        Me.txtCantidadArticulos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(47, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Unidades:"
        '
        'txtNBultosPalet
        '
        Me.txtNBultosPalet.Location = New System.Drawing.Point(132, 19)
        Me.txtNBultosPalet.MaxLength = 10
        Me.txtNBultosPalet.Name = "txtNBultosPalet"
        Me.txtNBultosPalet.Size = New System.Drawing.Size(58, 20)
        Me.txtNBultosPalet.TabIndex = 0
        Me.txtNBultosPalet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBultosPalet
        '
        Me.lblBultosPalet.AutoSize = True
        Me.lblBultosPalet.Location = New System.Drawing.Point(15, 22)
        Me.lblBultosPalet.Name = "lblBultosPalet"
        Me.lblBultosPalet.Size = New System.Drawing.Size(111, 13)
        Me.lblBultosPalet.TabIndex = 0
        Me.lblBultosPalet.Text = "Nº de Bultos por Palé:"
        '
        'btnAceptar
        '
        Me.btnAceptar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Image = CType(resources.GetObject("btnAceptar.Image"), System.Drawing.Image)
        Me.btnAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.Location = New System.Drawing.Point(255, 462)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(85, 27)
        Me.btnAceptar.TabIndex = 1
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancelar
        '
        Me.btnCancelar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.Image = CType(resources.GetObject("btnCancelar.Image"), System.Drawing.Image)
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(346, 462)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(85, 27)
        Me.btnCancelar.TabIndex = 2
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dlgAñadirBultos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 501)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.btnCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAñadirBultos"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Añadir Bultos"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.PanelBultosSinPalet.ResumeLayout(False)
        Me.PanelBultosSinPalet.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNBultosPalet As System.Windows.Forms.TextBox
    Friend WithEvents lblBultosPalet As System.Windows.Forms.Label
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCantidadArticulos As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lstArticulos As System.Windows.Forms.ListView
    Friend WithEvents cNAdjudicacion As System.Windows.Forms.ColumnHeader
    Friend WithEvents cNLote As System.Windows.Forms.ColumnHeader
    Friend WithEvents cNArticulo As System.Windows.Forms.ColumnHeader
    Friend WithEvents cNomArticulo As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lstElementos As System.Windows.Forms.ListView
    Friend WithEvents cNArticuloElemento As System.Windows.Forms.ColumnHeader
    Friend WithEvents cNElementoElemento As System.Windows.Forms.ColumnHeader
    Friend WithEvents cPendienteElemento As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnQuitar As System.Windows.Forms.Button
    Friend WithEvents txtNBultoLote As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTotalBultosLote As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cNAdjudicacionElemento As System.Windows.Forms.ColumnHeader
    Friend WithEvents cNLoteElemento As System.Windows.Forms.ColumnHeader
    Friend WithEvents PanelBultosSinPalet As System.Windows.Forms.Panel
    Friend WithEvents txtCrearBultos As System.Windows.Forms.TextBox
    Friend WithEvents opCrearBultos As System.Windows.Forms.RadioButton
    Friend WithEvents opCrearBultosArticulos As System.Windows.Forms.RadioButton
End Class
