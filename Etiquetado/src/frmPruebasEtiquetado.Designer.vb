<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPruebasEtiquetado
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
        Me.Button1 = New System.Windows.Forms.Button
        Me.lblDescomprimida = New System.Windows.Forms.Label
        Me.lblPrevia = New System.Windows.Forms.Label
        Me.lblComprimida = New System.Windows.Forms.Label
        Me.txtSerie = New System.Windows.Forms.TextBox
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txtEnviado = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.DataMatrix = New Barcodes.DataMatrix.DataMatrixControl
        Me.Button3 = New System.Windows.Forms.Button
        Me.PdF417 = New Barcodes.PDF417.PDF417Control
        CType(Me.DataMatrix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PdF417, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(180, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblDescomprimida
        '
        Me.lblDescomprimida.AutoSize = True
        Me.lblDescomprimida.Location = New System.Drawing.Point(17, 17)
        Me.lblDescomprimida.Name = "lblDescomprimida"
        Me.lblDescomprimida.Size = New System.Drawing.Size(39, 13)
        Me.lblDescomprimida.TabIndex = 6
        Me.lblDescomprimida.Text = "Label1"
        '
        'lblPrevia
        '
        Me.lblPrevia.AutoSize = True
        Me.lblPrevia.Location = New System.Drawing.Point(125, 17)
        Me.lblPrevia.Name = "lblPrevia"
        Me.lblPrevia.Size = New System.Drawing.Size(39, 13)
        Me.lblPrevia.TabIndex = 5
        Me.lblPrevia.Text = "Label1"
        '
        'lblComprimida
        '
        Me.lblComprimida.AutoSize = True
        Me.lblComprimida.Location = New System.Drawing.Point(71, 17)
        Me.lblComprimida.Name = "lblComprimida"
        Me.lblComprimida.Size = New System.Drawing.Size(39, 13)
        Me.lblComprimida.TabIndex = 4
        Me.lblComprimida.Text = "Label1"
        '
        'txtSerie
        '
        Me.txtSerie.Location = New System.Drawing.Point(12, 356)
        Me.txtSerie.Multiline = True
        Me.txtSerie.Name = "txtSerie"
        Me.txtSerie.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSerie.Size = New System.Drawing.Size(699, 298)
        Me.txtSerie.TabIndex = 32
        '
        'SerialPort1
        '
        Me.SerialPort1.PortName = "COM2"
        Me.SerialPort1.ReadBufferSize = 8192
        Me.SerialPort1.ReadTimeout = 100
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 200
        '
        'txtEnviado
        '
        Me.txtEnviado.Location = New System.Drawing.Point(12, 52)
        Me.txtEnviado.Multiline = True
        Me.txtEnviado.Name = "txtEnviado"
        Me.txtEnviado.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEnviado.Size = New System.Drawing.Size(699, 298)
        Me.txtEnviado.TabIndex = 33
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(821, 23)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 35
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'DataMatrix
        '
        Me.DataMatrix.AlignH = Barcodes.DataMatrix.HorizontalAlignment.hCenter
        Me.DataMatrix.AlignV = Barcodes.DataMatrix.VerticalAlignment.vCenter
        Me.DataMatrix.DataToEncode = "1234567"
        Me.DataMatrix.EncodingMode = Barcodes.DataMatrix.EncodingModes.ASCII
        Me.DataMatrix.FreezeEncode = False
        Me.DataMatrix.JPEGQuality = 100
        Me.DataMatrix.Location = New System.Drawing.Point(733, 97)
        Me.DataMatrix.Name = "DataMatrix"
        Me.DataMatrix.Orientation = Barcodes.DataMatrix.Orientations.Degrees0
        Me.DataMatrix.PreferredFormat = Barcodes.DataMatrix.PreferredFormats.fAuto
        Me.DataMatrix.QuietZone = True
        Me.DataMatrix.QuietZoneSize = 1
        Me.DataMatrix.Size = New System.Drawing.Size(315, 332)
        Me.DataMatrix.StructuredAppend = False
        Me.DataMatrix.StructuredAppendID = 1
        Me.DataMatrix.StructuredAppendPos = 1
        Me.DataMatrix.StructuredAppendTotal = 2
        Me.DataMatrix.TabIndex = 36
        Me.DataMatrix.Text = "DataMatrixControl1"
        Me.DataMatrix.Transparent = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(717, 455)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 37
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'PdF417
        '
        Me.PdF417.AlignH = Barcodes.PDF417.HorizontalAlignment.hCenter
        Me.PdF417.AlignV = Barcodes.PDF417.VerticalAlignment.vCenter
        Me.PdF417.CompactionMode = Barcodes.PDF417.CompactionModes.cmAuto
        Me.PdF417.CompactPDF = False
        Me.PdF417.DataColumns = 6
        Me.PdF417.DataRows = 0
        Me.PdF417.DataToEncode = "0123456789"
        Me.PdF417.ErrorCorrectionLevel = Barcodes.PDF417.ErrorCorrectionLevels.ecl_1
        Me.PdF417.FreezeEncode = False
        Me.PdF417.JPEGQuality = 100
        Me.PdF417.Location = New System.Drawing.Point(516, 54)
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
        Me.PdF417.TabIndex = 38
        Me.PdF417.Text = "PdF417Control1"
        Me.PdF417.Transparent = False
        Me.PdF417.Y2XRatio = 2.0R
        '
        'frmPruebasEtiquetado
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1161, 688)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.DataMatrix)
        Me.Controls.Add(Me.txtEnviado)
        Me.Controls.Add(Me.txtSerie)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblDescomprimida)
        Me.Controls.Add(Me.lblPrevia)
        Me.Controls.Add(Me.lblComprimida)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.PdF417)
        Me.Name = "frmPruebasEtiquetado"
        Me.Text = "frmPruebasEtiquetado"
        CType(Me.DataMatrix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PdF417, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblDescomprimida As System.Windows.Forms.Label
    Friend WithEvents lblPrevia As System.Windows.Forms.Label
    Friend WithEvents lblComprimida As System.Windows.Forms.Label
    Friend WithEvents txtSerie As System.Windows.Forms.TextBox
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents txtEnviado As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DataMatrix As Barcodes.DataMatrix.DataMatrixControl
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PdF417 As Barcodes.PDF417.PDF417Control
End Class
