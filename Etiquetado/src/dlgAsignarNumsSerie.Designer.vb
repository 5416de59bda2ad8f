<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAsignarNumsSerie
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgAsignarNumsSerie))
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtNPalet = New System.Windows.Forms.TextBox
        Me.opNPalet = New System.Windows.Forms.RadioButton
        Me.opAutomático = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAceptar
        '
        Me.btnAceptar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Image = CType(resources.GetObject("btnAceptar.Image"), System.Drawing.Image)
        Me.btnAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.Location = New System.Drawing.Point(260, 91)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(85, 27)
        Me.btnAceptar.TabIndex = 112
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancelar
        '
        Me.btnCancelar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.Image = CType(resources.GetObject("btnCancelar.Image"), System.Drawing.Image)
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(351, 91)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(85, 27)
        Me.btnCancelar.TabIndex = 113
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtNPalet)
        Me.GroupBox1.Controls.Add(Me.opNPalet)
        Me.GroupBox1.Controls.Add(Me.opAutomático)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(673, 73)
        Me.GroupBox1.TabIndex = 111
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Información de Palet"
        '
        'txtNPalet
        '
        Me.txtNPalet.Location = New System.Drawing.Point(239, 41)
        Me.txtNPalet.MaxLength = 100
        Me.txtNPalet.Name = "txtNPalet"
        Me.txtNPalet.Size = New System.Drawing.Size(61, 20)
        Me.txtNPalet.TabIndex = 4
        Me.txtNPalet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNPalet.Visible = False
        '
        'opNPalet
        '
        Me.opNPalet.AutoSize = True
        Me.opNPalet.Location = New System.Drawing.Point(6, 42)
        Me.opNPalet.Name = "opNPalet"
        Me.opNPalet.Size = New System.Drawing.Size(227, 17)
        Me.opNPalet.TabIndex = 3
        Me.opNPalet.Text = "Asignar Números de Serie a Partir del Palet"
        Me.opNPalet.UseVisualStyleBackColor = True
        '
        'opAutomático
        '
        Me.opAutomático.AutoSize = True
        Me.opAutomático.Checked = True
        Me.opAutomático.Location = New System.Drawing.Point(6, 19)
        Me.opAutomático.Name = "opAutomático"
        Me.opAutomático.Size = New System.Drawing.Size(356, 17)
        Me.opAutomático.TabIndex = 0
        Me.opAutomático.TabStop = True
        Me.opAutomático.Text = "Asignar Números de Serie Automaticamente Por Nº de Palet,Bulto,etc."
        Me.opAutomático.UseVisualStyleBackColor = True
        '
        'dlgAsignarNumsSerie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(698, 128)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAsignarNumsSerie"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asignar Números de Serie"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents opNPalet As System.Windows.Forms.RadioButton
    Friend WithEvents opAutomático As System.Windows.Forms.RadioButton
    Friend WithEvents txtNPalet As System.Windows.Forms.TextBox
End Class
