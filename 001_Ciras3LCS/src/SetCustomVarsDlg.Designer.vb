Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class SetCustomVarsDlg
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cbDisp41 = New System.Windows.Forms.ComboBox
        Me.btn1 = New System.Windows.Forms.Label
        Me.btn2 = New System.Windows.Forms.Label
        Me.btn3 = New System.Windows.Forms.Label
        Me.btn8 = New System.Windows.Forms.Label
        Me.cbDisp11 = New System.Windows.Forms.ComboBox
        Me.cbDisp12 = New System.Windows.Forms.ComboBox
        Me.cbDisp13 = New System.Windows.Forms.ComboBox
        Me.cbDisp14 = New System.Windows.Forms.ComboBox
        Me.cbDisp15 = New System.Windows.Forms.ComboBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.btn4 = New System.Windows.Forms.Label
        Me.btn7 = New System.Windows.Forms.Label
        Me.btn6 = New System.Windows.Forms.Label
        Me.btn5 = New System.Windows.Forms.Label
        Me.cbDisp25 = New System.Windows.Forms.ComboBox
        Me.cbDisp24 = New System.Windows.Forms.ComboBox
        Me.cbDisp23 = New System.Windows.Forms.ComboBox
        Me.cbDisp22 = New System.Windows.Forms.ComboBox
        Me.cbDisp21 = New System.Windows.Forms.ComboBox
        Me.cbDisp45 = New System.Windows.Forms.ComboBox
        Me.cbDisp44 = New System.Windows.Forms.ComboBox
        Me.cbDisp43 = New System.Windows.Forms.ComboBox
        Me.cbDisp42 = New System.Windows.Forms.ComboBox
        Me.cbDisp35 = New System.Windows.Forms.ComboBox
        Me.cbDisp34 = New System.Windows.Forms.ComboBox
        Me.cbDisp33 = New System.Windows.Forms.ComboBox
        Me.cbDisp32 = New System.Windows.Forms.ComboBox
        Me.cbDisp31 = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbDisp41
        '
        Me.cbDisp41.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp41.Location = New System.Drawing.Point(18, 349)
        Me.cbDisp41.Name = "cbDisp41"
        Me.cbDisp41.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp41.TabIndex = 73
        '
        'btn1
        '
        Me.btn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn1.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn1.Location = New System.Drawing.Point(6, 36)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(199, 34)
        Me.btn1.Text = "Cancel>"
        Me.btn1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn2
        '
        Me.btn2.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn2.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn2.Location = New System.Drawing.Point(5, 106)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(202, 34)
        Me.btn2.Text = "Accept>"
        Me.btn2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn3
        '
        Me.btn3.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn3.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn3.Location = New System.Drawing.Point(5, 183)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(202, 34)
        Me.btn3.Text = "3>"
        Me.btn3.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        'cbDisp11
        '
        Me.cbDisp11.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp11.Location = New System.Drawing.Point(18, 81)
        Me.cbDisp11.Name = "cbDisp11"
        Me.cbDisp11.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp11.TabIndex = 0
        '
        'cbDisp12
        '
        Me.cbDisp12.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp12.Location = New System.Drawing.Point(178, 81)
        Me.cbDisp12.Name = "cbDisp12"
        Me.cbDisp12.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp12.TabIndex = 1
        '
        'cbDisp13
        '
        Me.cbDisp13.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp13.Location = New System.Drawing.Point(338, 81)
        Me.cbDisp13.Name = "cbDisp13"
        Me.cbDisp13.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp13.TabIndex = 2
        '
        'cbDisp14
        '
        Me.cbDisp14.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp14.Location = New System.Drawing.Point(501, 81)
        Me.cbDisp14.Name = "cbDisp14"
        Me.cbDisp14.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp14.TabIndex = 3
        '
        'cbDisp15
        '
        Me.cbDisp15.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp15.Location = New System.Drawing.Point(657, 81)
        Me.cbDisp15.Name = "cbDisp15"
        Me.cbDisp15.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp15.TabIndex = 4
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitle.Location = New System.Drawing.Point(3, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(808, 31)
        Me.lblTitle.Text = "Set Custom Data"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btn4
        '
        Me.btn4.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn4.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn4.Location = New System.Drawing.Point(5, 254)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(202, 34)
        Me.btn4.Text = "Expand List>"
        Me.btn4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn7
        '
        Me.btn7.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn7.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn7.Location = New System.Drawing.Point(5, 476)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(202, 34)
        Me.btn7.Text = "7>"
        Me.btn7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn7.Visible = False
        '
        'btn6
        '
        Me.btn6.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn6.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn6.Location = New System.Drawing.Point(5, 402)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(202, 34)
        Me.btn6.Text = "6>"
        Me.btn6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn6.Visible = False
        '
        'btn5
        '
        Me.btn5.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn5.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn5.Location = New System.Drawing.Point(5, 326)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(202, 34)
        Me.btn5.Text = "5>"
        Me.btn5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn5.Visible = False
        '
        'cbDisp25
        '
        Me.cbDisp25.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp25.Location = New System.Drawing.Point(657, 173)
        Me.cbDisp25.Name = "cbDisp25"
        Me.cbDisp25.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp25.TabIndex = 52
        '
        'cbDisp24
        '
        Me.cbDisp24.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp24.Location = New System.Drawing.Point(501, 173)
        Me.cbDisp24.Name = "cbDisp24"
        Me.cbDisp24.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp24.TabIndex = 51
        '
        'cbDisp23
        '
        Me.cbDisp23.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp23.Location = New System.Drawing.Point(338, 173)
        Me.cbDisp23.Name = "cbDisp23"
        Me.cbDisp23.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp23.TabIndex = 50
        '
        'cbDisp22
        '
        Me.cbDisp22.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp22.Location = New System.Drawing.Point(178, 173)
        Me.cbDisp22.Name = "cbDisp22"
        Me.cbDisp22.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp22.TabIndex = 49
        '
        'cbDisp21
        '
        Me.cbDisp21.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp21.Location = New System.Drawing.Point(18, 173)
        Me.cbDisp21.Name = "cbDisp21"
        Me.cbDisp21.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp21.TabIndex = 48
        '
        'cbDisp45
        '
        Me.cbDisp45.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp45.Location = New System.Drawing.Point(657, 349)
        Me.cbDisp45.Name = "cbDisp45"
        Me.cbDisp45.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp45.TabIndex = 77
        '
        'cbDisp44
        '
        Me.cbDisp44.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp44.Location = New System.Drawing.Point(501, 349)
        Me.cbDisp44.Name = "cbDisp44"
        Me.cbDisp44.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp44.TabIndex = 76
        '
        'cbDisp43
        '
        Me.cbDisp43.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp43.Location = New System.Drawing.Point(338, 349)
        Me.cbDisp43.Name = "cbDisp43"
        Me.cbDisp43.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp43.TabIndex = 75
        '
        'cbDisp42
        '
        Me.cbDisp42.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp42.Location = New System.Drawing.Point(178, 349)
        Me.cbDisp42.Name = "cbDisp42"
        Me.cbDisp42.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp42.TabIndex = 74
        '
        'cbDisp35
        '
        Me.cbDisp35.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp35.Location = New System.Drawing.Point(657, 259)
        Me.cbDisp35.Name = "cbDisp35"
        Me.cbDisp35.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp35.TabIndex = 72
        '
        'cbDisp34
        '
        Me.cbDisp34.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp34.Location = New System.Drawing.Point(501, 259)
        Me.cbDisp34.Name = "cbDisp34"
        Me.cbDisp34.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp34.TabIndex = 71
        '
        'cbDisp33
        '
        Me.cbDisp33.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp33.Location = New System.Drawing.Point(338, 259)
        Me.cbDisp33.Name = "cbDisp33"
        Me.cbDisp33.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp33.TabIndex = 70
        '
        'cbDisp32
        '
        Me.cbDisp32.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp32.Location = New System.Drawing.Point(178, 259)
        Me.cbDisp32.Name = "cbDisp32"
        Me.cbDisp32.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp32.TabIndex = 69
        '
        'cbDisp31
        '
        Me.cbDisp31.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular)
        Me.cbDisp31.Location = New System.Drawing.Point(18, 259)
        Me.cbDisp31.Name = "cbDisp31"
        Me.cbDisp31.Size = New System.Drawing.Size(131, 36)
        Me.cbDisp31.TabIndex = 68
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
        'SetCustomVarsDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cbDisp45)
        Me.Controls.Add(Me.cbDisp44)
        Me.Controls.Add(Me.cbDisp43)
        Me.Controls.Add(Me.cbDisp42)
        Me.Controls.Add(Me.cbDisp41)
        Me.Controls.Add(Me.cbDisp35)
        Me.Controls.Add(Me.cbDisp34)
        Me.Controls.Add(Me.cbDisp33)
        Me.Controls.Add(Me.cbDisp32)
        Me.Controls.Add(Me.cbDisp31)
        Me.Controls.Add(Me.cbDisp25)
        Me.Controls.Add(Me.cbDisp24)
        Me.Controls.Add(Me.cbDisp23)
        Me.Controls.Add(Me.cbDisp22)
        Me.Controls.Add(Me.cbDisp21)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.cbDisp15)
        Me.Controls.Add(Me.cbDisp14)
        Me.Controls.Add(Me.cbDisp13)
        Me.Controls.Add(Me.cbDisp12)
        Me.Controls.Add(Me.cbDisp11)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetCustomVarsDlg"
        Me.Text = "SetCustomVarsDlg"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn1 As System.Windows.Forms.Label
    Friend WithEvents btn2 As System.Windows.Forms.Label
    Friend WithEvents btn3 As System.Windows.Forms.Label
    Friend WithEvents btn8 As System.Windows.Forms.Label
    Friend WithEvents cbDisp11 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp12 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp13 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp14 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp15 As System.Windows.Forms.ComboBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btn4 As System.Windows.Forms.Label
    Friend WithEvents btn7 As System.Windows.Forms.Label
    Friend WithEvents btn6 As System.Windows.Forms.Label
    Friend WithEvents btn5 As System.Windows.Forms.Label
    Friend WithEvents cbDisp25 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp24 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp23 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp22 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp21 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp45 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp44 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp43 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp42 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp35 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp34 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp33 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp32 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp31 As System.Windows.Forms.ComboBox
    Friend WithEvents cbDisp41 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
#End Region
End Class
