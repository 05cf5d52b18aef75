<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CFMControlsDlg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbModLightLevel = New System.Windows.Forms.TextBox
        Me.tbModLightGainPc = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbSatPulseIntensity = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbSatPulseDuration = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.tbJfIIVal = New System.Windows.Forms.TextBox
        Me.tbJaVal = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btn7 = New System.Windows.Forms.Label
        Me.btn8 = New System.Windows.Forms.Label
        Me.btn5 = New System.Windows.Forms.Label
        Me.btn6 = New System.Windows.Forms.Label
        Me.btn4 = New System.Windows.Forms.Label
        Me.btn3 = New System.Windows.Forms.Label
        Me.btn2 = New System.Windows.Forms.Label
        Me.btn1 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitle.Location = New System.Drawing.Point(3, 3)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(826, 27)
        Me.lblTitle.Text = "CFM-3 Controls Version 2"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(211, 427)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 26)
        Me.Label1.Text = "Gain"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbModLightLevel
        '
        Me.tbModLightLevel.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbModLightLevel.Location = New System.Drawing.Point(337, 475)
        Me.tbModLightLevel.Name = "tbModLightLevel"
        Me.tbModLightLevel.Size = New System.Drawing.Size(100, 29)
        Me.tbModLightLevel.TabIndex = 5
        Me.tbModLightLevel.Text = "1"
        '
        'tbModLightGainPc
        '
        Me.tbModLightGainPc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbModLightGainPc.Location = New System.Drawing.Point(337, 426)
        Me.tbModLightGainPc.Name = "tbModLightGainPc"
        Me.tbModLightGainPc.Size = New System.Drawing.Size(100, 29)
        Me.tbModLightGainPc.TabIndex = 4
        Me.tbModLightGainPc.Text = "0"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(80, 476)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(250, 26)
        Me.Label5.Text = "Modulation Level 1 to 4"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbSatPulseIntensity
        '
        Me.tbSatPulseIntensity.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbSatPulseIntensity.Location = New System.Drawing.Point(337, 305)
        Me.tbSatPulseIntensity.Name = "tbSatPulseIntensity"
        Me.tbSatPulseIntensity.Size = New System.Drawing.Size(100, 29)
        Me.tbSatPulseIntensity.TabIndex = 3
        Me.tbSatPulseIntensity.Text = "0"
        Me.tbSatPulseIntensity.Visible = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(217, 306)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 26)
        Me.Label7.Text = "Intensity"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label7.Visible = False
        '
        'tbSatPulseDuration
        '
        Me.tbSatPulseDuration.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbSatPulseDuration.Location = New System.Drawing.Point(337, 251)
        Me.tbSatPulseDuration.Name = "tbSatPulseDuration"
        Me.tbSatPulseDuration.Size = New System.Drawing.Size(100, 29)
        Me.tbSatPulseDuration.TabIndex = 2
        Me.tbSatPulseDuration.Text = "0"
        Me.tbSatPulseDuration.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(211, 252)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 26)
        Me.Label8.Text = "Duration"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label8.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(18, 218)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(768, 24)
        Me.Label2.Text = "Saturating Pulse"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(18, 383)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(768, 24)
        Me.Label3.Text = "Modulating Light                 (Apply with F6 or F7 Keys)"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(447, 305)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(161, 29)
        Me.Label12.Text = "(μmol m-2 s-1)"
        Me.Label12.Visible = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(447, 426)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 29)
        Me.Label13.Text = "(%)"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(447, 251)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 29)
        Me.Label14.Text = "(s)"
        Me.Label14.Visible = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label17.Location = New System.Drawing.Point(18, 155)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(312, 26)
        Me.Label17.Text = "PSII Abs. Fraction (Beta)"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbJfIIVal
        '
        Me.tbJfIIVal.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbJfIIVal.Location = New System.Drawing.Point(337, 154)
        Me.tbJfIIVal.Name = "tbJfIIVal"
        Me.tbJfIIVal.Size = New System.Drawing.Size(100, 29)
        Me.tbJfIIVal.TabIndex = 1
        Me.tbJfIIVal.Text = "0.5"
        '
        'tbJaVal
        '
        Me.tbJaVal.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbJaVal.Location = New System.Drawing.Point(337, 102)
        Me.tbJaVal.Name = "tbJaVal"
        Me.tbJaVal.Size = New System.Drawing.Size(100, 29)
        Me.tbJaVal.TabIndex = 0
        Me.tbJaVal.Text = "0.84"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(90, 103)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(241, 26)
        Me.Label16.Text = "Leaf Abs. Factor (Alpha)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(18, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(768, 24)
        Me.Label4.Text = "J Parameters"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btn7)
        Me.Panel1.Controls.Add(Me.btn8)
        Me.Panel1.Controls.Add(Me.btn5)
        Me.Panel1.Controls.Add(Me.btn6)
        Me.Panel1.Controls.Add(Me.btn4)
        Me.Panel1.Controls.Add(Me.btn3)
        Me.Panel1.Controls.Add(Me.btn2)
        Me.Panel1.Controls.Add(Me.btn1)
        Me.Panel1.Location = New System.Drawing.Point(817, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(202, 605)
        '
        'btn7
        '
        Me.btn7.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn7.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn7.Location = New System.Drawing.Point(5, 476)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(202, 34)
        Me.btn7.Text = "Mod Lt On>"
        Me.btn7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn8
        '
        Me.btn8.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn8.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn8.Location = New System.Drawing.Point(6, 538)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(202, 34)
        Me.btn8.Text = "Help>"
        Me.btn8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn5
        '
        Me.btn5.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn5.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn5.Location = New System.Drawing.Point(5, 326)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(202, 34)
        Me.btn5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn5.Visible = False
        '
        'btn6
        '
        Me.btn6.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn6.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn6.Location = New System.Drawing.Point(5, 402)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(202, 34)
        Me.btn6.Text = "Mod Lt Off>"
        Me.btn6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn4
        '
        Me.btn4.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn4.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn4.Location = New System.Drawing.Point(5, 254)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(202, 34)
        Me.btn4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn3
        '
        Me.btn3.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn3.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn3.Location = New System.Drawing.Point(5, 183)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(202, 34)
        Me.btn3.Text = "End Dark A>"
        Me.btn3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn2
        '
        Me.btn2.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn2.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn2.Location = New System.Drawing.Point(5, 106)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(202, 34)
        Me.btn2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn1
        '
        Me.btn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn1.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn1.Location = New System.Drawing.Point(6, 36)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(199, 34)
        Me.btn1.Text = "Back>"
        Me.btn1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CFMControlsDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.tbJfIIVal)
        Me.Controls.Add(Me.tbJaVal)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbModLightLevel)
        Me.Controls.Add(Me.tbModLightGainPc)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tbSatPulseIntensity)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tbSatPulseDuration)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CFMControlsDlg"
        Me.Text = "Ciras3DialogTemplate"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbModLightLevel As System.Windows.Forms.TextBox
    Friend WithEvents tbModLightGainPc As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbSatPulseIntensity As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbSatPulseDuration As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbJfIIVal As System.Windows.Forms.TextBox
    Friend WithEvents tbJaVal As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn7 As System.Windows.Forms.Label
    Friend WithEvents btn8 As System.Windows.Forms.Label
    Friend WithEvents btn5 As System.Windows.Forms.Label
    Friend WithEvents btn6 As System.Windows.Forms.Label
    Friend WithEvents btn4 As System.Windows.Forms.Label
    Friend WithEvents btn3 As System.Windows.Forms.Label
    Friend WithEvents btn2 As System.Windows.Forms.Label
    Friend WithEvents btn1 As System.Windows.Forms.Label
End Class
