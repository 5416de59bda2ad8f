<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgAsignarPalet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgAsignarPalet))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PanelAsignar = New System.Windows.Forms.Panel
        Me.opNuevoPalet = New System.Windows.Forms.RadioButton
        Me.opPaletExistente = New System.Windows.Forms.RadioButton
        Me.txtNPalet = New System.Windows.Forms.TextBox
        Me.opDesasignarPalet = New System.Windows.Forms.RadioButton
        Me.opAsignarPalet = New System.Windows.Forms.RadioButton
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.PanelAsignar.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PanelAsignar)
        Me.GroupBox1.Controls.Add(Me.opDesasignarPalet)
        Me.GroupBox1.Controls.Add(Me.opAsignarPalet)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(369, 85)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'PanelAsignar
        '
        Me.PanelAsignar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PanelAsignar.Controls.Add(Me.opNuevoPalet)
        Me.PanelAsignar.Controls.Add(Me.opPaletExistente)
        Me.PanelAsignar.Controls.Add(Me.txtNPalet)
        Me.PanelAsignar.Location = New System.Drawing.Point(108, 13)
        Me.PanelAsignar.Name = "PanelAsignar"
        Me.PanelAsignar.Size = New System.Drawing.Size(255, 29)
        Me.PanelAsignar.TabIndex = 1
        '
        'opNuevoPalet
        '
        Me.opNuevoPalet.AutoSize = True
        Me.opNuevoPalet.Checked = True
        Me.opNuevoPalet.Location = New System.Drawing.Point(12, 4)
        Me.opNuevoPalet.Name = "opNuevoPalet"
        Me.opNuevoPalet.Size = New System.Drawing.Size(57, 17)
        Me.opNuevoPalet.TabIndex = 0
        Me.opNuevoPalet.TabStop = True
        Me.opNuevoPalet.Text = "Nuevo"
        Me.opNuevoPalet.UseVisualStyleBackColor = True
        '
        'opPaletExistente
        '
        Me.opPaletExistente.AutoSize = True
        Me.opPaletExistente.Location = New System.Drawing.Point(102, 4)
        Me.opPaletExistente.Name = "opPaletExistente"
        Me.opPaletExistente.Size = New System.Drawing.Size(68, 17)
        Me.opPaletExistente.TabIndex = 1
        Me.opPaletExistente.Text = "Existente"
        Me.opPaletExistente.UseVisualStyleBackColor = True
        '
        'txtNPalet
        '
        Me.txtNPalet.Location = New System.Drawing.Point(176, 3)
        Me.txtNPalet.MaxLength = 10
        Me.txtNPalet.Name = "txtNPalet"
        Me.txtNPalet.Size = New System.Drawing.Size(57, 20)
        Me.txtNPalet.TabIndex = 2
        Me.txtNPalet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNPalet.Visible = False
        '
        'opDesasignarPalet
        '
        Me.opDesasignarPalet.AutoSize = True
        Me.opDesasignarPalet.Location = New System.Drawing.Point(6, 55)
        Me.opDesasignarPalet.Name = "opDesasignarPalet"
        Me.opDesasignarPalet.Size = New System.Drawing.Size(102, 17)
        Me.opDesasignarPalet.TabIndex = 2
        Me.opDesasignarPalet.Text = "Desasignar Palé"
        Me.opDesasignarPalet.UseVisualStyleBackColor = True
        '
        'opAsignarPalet
        '
        Me.opAsignarPalet.AutoSize = True
        Me.opAsignarPalet.Checked = True
        Me.opAsignarPalet.Location = New System.Drawing.Point(6, 19)
        Me.opAsignarPalet.Name = "opAsignarPalet"
        Me.opAsignarPalet.Size = New System.Drawing.Size(93, 17)
        Me.opAsignarPalet.TabIndex = 0
        Me.opAsignarPalet.TabStop = True
        Me.opAsignarPalet.Text = "Asignar a Palé"
        Me.opAsignarPalet.UseVisualStyleBackColor = True
        '
        'btnAceptar
        '
        Me.btnAceptar.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAceptar.Image = CType(resources.GetObject("btnAceptar.Image"), System.Drawing.Image)
        Me.btnAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAceptar.Location = New System.Drawing.Point(108, 103)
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
        Me.btnCancelar.Location = New System.Drawing.Point(199, 103)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(85, 27)
        Me.btnCancelar.TabIndex = 2
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dlgAsignarPalet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(393, 143)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgAsignarPalet"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asignar/Desasignar Palé"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelAsignar.ResumeLayout(False)
        Me.PanelAsignar.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents txtNPalet As System.Windows.Forms.TextBox
    Friend WithEvents opDesasignarPalet As System.Windows.Forms.RadioButton
    Friend WithEvents opAsignarPalet As System.Windows.Forms.RadioButton
    Friend WithEvents PanelAsignar As System.Windows.Forms.Panel
    Friend WithEvents opNuevoPalet As System.Windows.Forms.RadioButton
    Friend WithEvents opPaletExistente As System.Windows.Forms.RadioButton
End Class
