<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpDlg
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
        Me.btnF7 = New System.Windows.Forms.Label
        Me.btnF8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.lbLog = New System.Windows.Forms.ListBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btn7 = New System.Windows.Forms.Label
        Me.btn8 = New System.Windows.Forms.Label
        Me.btn5 = New System.Windows.Forms.Label
        Me.btnF4 = New System.Windows.Forms.Label
        Me.btnF3 = New System.Windows.Forms.Label
        Me.btn2 = New System.Windows.Forms.Label
        Me.btn1 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnF7
        '
        Me.btnF7.Enabled = False
        Me.btnF7.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnF7.Location = New System.Drawing.Point(837, 467)
        Me.btnF7.Name = "btnF7"
        Me.btnF7.Size = New System.Drawing.Size(182, 27)
        Me.btnF7.Visible = False
        '
        'btnF8
        '
        Me.btnF8.Enabled = False
        Me.btnF8.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Bold)
        Me.btnF8.Location = New System.Drawing.Point(837, 539)
        Me.btnF8.Name = "btnF8"
        Me.btnF8.Size = New System.Drawing.Size(182, 27)
        Me.btnF8.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(808, 40)
        Me.Label1.Text = "Help"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(3, 46)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(798, 500)
        '
        'lbLog
        '
        Me.lbLog.Location = New System.Drawing.Point(3, 38)
        Me.lbLog.Name = "lbLog"
        Me.lbLog.Size = New System.Drawing.Size(808, 546)
        Me.lbLog.TabIndex = 8
        Me.lbLog.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btn7)
        Me.Panel1.Controls.Add(Me.btn8)
        Me.Panel1.Controls.Add(Me.btn5)
        Me.Panel1.Controls.Add(Me.btnF4)
        Me.Panel1.Controls.Add(Me.btnF3)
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
        Me.btn7.Text = " "
        Me.btn7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn7.Visible = False
        '
        'btn8
        '
        Me.btn8.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn8.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn8.Location = New System.Drawing.Point(6, 538)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(202, 34)
        Me.btn8.Text = " "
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
        Me.btn5.Text = "Display Log>"
        Me.btn5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF4
        '
        Me.btnF4.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btnF4.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF4.Location = New System.Drawing.Point(5, 254)
        Me.btnF4.Name = "btnF4"
        Me.btnF4.Size = New System.Drawing.Size(202, 34)
        Me.btnF4.Text = "Page Down>"
        Me.btnF4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF3
        '
        Me.btnF3.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btnF3.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF3.Location = New System.Drawing.Point(5, 183)
        Me.btnF3.Name = "btnF3"
        Me.btnF3.Size = New System.Drawing.Size(202, 34)
        Me.btnF3.Text = "Page Up>"
        Me.btnF3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn2
        '
        Me.btn2.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn2.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn2.Location = New System.Drawing.Point(5, 106)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(202, 34)
        Me.btn2.Text = "About>"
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
        Me.btn1.Text = "Quit>"
        Me.btn1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'HelpDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lbLog)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnF8)
        Me.Controls.Add(Me.btnF7)
        Me.Controls.Add(Me.WebBrowser1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HelpDlg"
        Me.Text = "HelpDlg"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnF7 As System.Windows.Forms.Label
    Friend WithEvents btnF8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents lbLog As System.Windows.Forms.ListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn7 As System.Windows.Forms.Label
    Friend WithEvents btn8 As System.Windows.Forms.Label
    Friend WithEvents btn5 As System.Windows.Forms.Label
    Friend WithEvents btnF4 As System.Windows.Forms.Label
    Friend WithEvents btnF3 As System.Windows.Forms.Label
    Friend WithEvents btn2 As System.Windows.Forms.Label
    Friend WithEvents btn1 As System.Windows.Forms.Label
End Class
