<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClockDialog
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents btnF1 As System.Windows.Forms.Label
	Friend WithEvents btnF2 As System.Windows.Forms.Label
	Friend WithEvents btnF3 As System.Windows.Forms.Label
	Friend WithEvents btnF4 As System.Windows.Forms.Label
	Friend WithEvents btnF5 As System.Windows.Forms.Label
	Friend WithEvents btnF6 As System.Windows.Forms.Label
	Friend WithEvents btnF7 As System.Windows.Forms.Label
	Friend WithEvents btnF8 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnF1 = New System.Windows.Forms.Label
        Me.btnF2 = New System.Windows.Forms.Label
        Me.btnF3 = New System.Windows.Forms.Label
        Me.btnF4 = New System.Windows.Forms.Label
        Me.btnF5 = New System.Windows.Forms.Label
        Me.btnF6 = New System.Windows.Forms.Label
        Me.btnF7 = New System.Windows.Forms.Label
        Me.btnF8 = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Date1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Time1 = New System.Windows.Forms.DateTimePicker
        Me.SuspendLayout()
        '
        'btnF1
        '
        Me.btnF1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnF1.Location = New System.Drawing.Point(837, 32)
        Me.btnF1.Name = "btnF1"
        Me.btnF1.Size = New System.Drawing.Size(182, 27)
        Me.btnF1.Text = "Cancel--->"
        Me.btnF1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF2
        '
        Me.btnF2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnF2.Location = New System.Drawing.Point(837, 97)
        Me.btnF2.Name = "btnF2"
        Me.btnF2.Size = New System.Drawing.Size(182, 27)
        Me.btnF2.Text = "Accept--->"
        Me.btnF2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF3
        '
        Me.btnF3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnF3.Location = New System.Drawing.Point(837, 172)
        Me.btnF3.Name = "btnF3"
        Me.btnF3.Size = New System.Drawing.Size(182, 27)
        Me.btnF3.Text = "3--->"
        Me.btnF3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF3.Visible = False
        '
        'btnF4
        '
        Me.btnF4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnF4.Location = New System.Drawing.Point(837, 241)
        Me.btnF4.Name = "btnF4"
        Me.btnF4.Size = New System.Drawing.Size(182, 27)
        Me.btnF4.Text = "4--->"
        Me.btnF4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF4.Visible = False
        '
        'btnF5
        '
        Me.btnF5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnF5.Location = New System.Drawing.Point(837, 313)
        Me.btnF5.Name = "btnF5"
        Me.btnF5.Size = New System.Drawing.Size(182, 27)
        Me.btnF5.Text = "5--->"
        Me.btnF5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF5.Visible = False
        '
        'btnF6
        '
        Me.btnF6.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnF6.Location = New System.Drawing.Point(837, 393)
        Me.btnF6.Name = "btnF6"
        Me.btnF6.Size = New System.Drawing.Size(182, 27)
        Me.btnF6.Text = "6--->"
        Me.btnF6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF6.Visible = False
        '
        'btnF7
        '
        Me.btnF7.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnF7.Location = New System.Drawing.Point(837, 467)
        Me.btnF7.Name = "btnF7"
        Me.btnF7.Size = New System.Drawing.Size(182, 27)
        Me.btnF7.Text = "7--->"
        Me.btnF7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF7.Visible = False
        '
        'btnF8
        '
        Me.btnF8.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnF8.Location = New System.Drawing.Point(837, 539)
        Me.btnF8.Name = "btnF8"
        Me.btnF8.Size = New System.Drawing.Size(182, 27)
        Me.btnF8.Text = "Help--->"
        Me.btnF8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTitle.Location = New System.Drawing.Point(3, 3)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(826, 27)
        Me.lblTitle.Text = "Set System Clock"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Date1
        '
        Me.Date1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Date1.Location = New System.Drawing.Point(305, 114)
        Me.Date1.Name = "Date1"
        Me.Date1.ShowUpDown = True
        Me.Date1.Size = New System.Drawing.Size(486, 27)
        Me.Date1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(162, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.Text = "Date:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(162, 193)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.Text = "Time:"
        '
        'Time1
        '
        Me.Time1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Time1.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.Time1.Location = New System.Drawing.Point(305, 190)
        Me.Time1.Name = "Time1"
        Me.Time1.ShowUpDown = True
        Me.Time1.Size = New System.Drawing.Size(486, 27)
        Me.Time1.TabIndex = 1
        '
        'ClockDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.Time1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Date1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.btnF3)
        Me.Controls.Add(Me.btnF4)
        Me.Controls.Add(Me.btnF5)
        Me.Controls.Add(Me.btnF1)
        Me.Controls.Add(Me.btnF2)
        Me.Controls.Add(Me.btnF6)
        Me.Controls.Add(Me.btnF7)
        Me.Controls.Add(Me.btnF8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ClockDialog"
        Me.Text = "Ciras3DialogTemplate"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Date1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Time1 As System.Windows.Forms.DateTimePicker
#End Region
End Class
