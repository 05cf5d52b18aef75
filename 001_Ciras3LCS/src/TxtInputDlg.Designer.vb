<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TxtInputDlg
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim lBlue As System.Drawing.Color = System.Drawing.Color.FromArgb(52, 109, 152)
        Me.lblTitle = New System.Windows.Forms.Label
        Me.tbInput = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btn1 = New System.Windows.Forms.Label
        Me.btn2 = New System.Windows.Forms.Label
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 20.0!)
        Me.lblTitle.Location = New System.Drawing.Point(3, 3)
        Me.lblTitle.Size = New System.Drawing.Size(808, 40)
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tbInput.Font = New System.Drawing.Font("Verdana", 16.0!)
        Me.tbInput.Location = New System.Drawing.Point(20, 120)
        Me.tbInput.Size = New System.Drawing.Size(780, 40)
        Me.btn1.Font = New System.Drawing.Font("Verdana", 20.0!)
        Me.btn1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn1.Location = New System.Drawing.Point(0, 36)
        Me.btn1.Size = New System.Drawing.Size(199, 34)
        Me.btn1.Text = "Cancel>"
        Me.btn1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn2.Font = New System.Drawing.Font("Verdana", 20.0!)
        Me.btn2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn2.Location = New System.Drawing.Point(0, 106)
        Me.btn2.Size = New System.Drawing.Size(199, 34)
        Me.btn2.Text = "Accept>"
        Me.btn2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Panel1.BackColor = lBlue
        Me.Panel1.Controls.Add(Me.btn1)
        Me.Panel1.Controls.Add(Me.btn2)
        Me.Panel1.Location = New System.Drawing.Point(817, 0)
        Me.Panel1.Size = New System.Drawing.Size(202, 605)
        Me.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.tbInput)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Location = New System.Drawing.Point(0, 0)
        Me.TopMost = True
    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents tbInput As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn1 As System.Windows.Forms.Label
    Friend WithEvents btn2 As System.Windows.Forms.Label
End Class
