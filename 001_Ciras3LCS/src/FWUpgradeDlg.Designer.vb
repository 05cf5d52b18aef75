<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FWUpgradeDlg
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
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lvDetected = New System.Windows.Forms.ListView
        Me.chModule = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.chVersion = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.chDPartnum = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.lbDetected = New System.Windows.Forms.Label
        Me.lbAvailable = New System.Windows.Forms.Label
        Me.lvAvailable = New System.Windows.Forms.ListView
        Me.chAModule = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.chAFw = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.chAFile = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.lbStatusLog = New System.Windows.Forms.Label
        Me.tbStatusLog = New System.Windows.Forms.TextBox
        Me.pbUpgrade = New System.Windows.Forms.ProgressBar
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
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitle.Location = New System.Drawing.Point(3, 3)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(814, 33)
        Me.lblTitle.Text = "Upgrade Firmware"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lvDetected
        '
        Me.lvDetected.Columns.Add(Me.chModule)
        Me.lvDetected.Columns.Add(Me.chVersion)
        Me.lvDetected.Columns.Add(Me.chDPartnum)
        Me.lvDetected.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lvDetected.FullRowSelect = True
        Me.lvDetected.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem1.Text = "Console"
        ListViewItem1.SubItems.Add("v3.1")
        ListViewItem1.SubItems.Add("PC117-1")
        ListViewItem2.Text = "Air/Flow"
        ListViewItem2.SubItems.Add("v2.0, Not Upgradeable")
        ListViewItem2.SubItems.Add("PC111-1")
        ListViewItem3.Text = "PLC"
        ListViewItem3.SubItems.Add("v3.0")
        ListViewItem3.SubItems.Add("PC114-1")
        ListViewItem4.Text = "IRGA"
        ListViewItem4.SubItems.Add("v3.0")
        ListViewItem4.SubItems.Add("PC113-1")
        ListViewItem5.Text = "APA"
        ListViewItem5.SubItems.Add("Not Detected")
        ListViewItem5.SubItems.Add("PC122-1")
        Me.lvDetected.Items.Add(ListViewItem1)
        Me.lvDetected.Items.Add(ListViewItem2)
        Me.lvDetected.Items.Add(ListViewItem3)
        Me.lvDetected.Items.Add(ListViewItem4)
        Me.lvDetected.Items.Add(ListViewItem5)
        Me.lvDetected.Location = New System.Drawing.Point(12, 70)
        Me.lvDetected.Name = "lvDetected"
        Me.lvDetected.Size = New System.Drawing.Size(799, 129)
        Me.lvDetected.TabIndex = 2
        Me.lvDetected.TabStop = False
        Me.lvDetected.View = System.Windows.Forms.View.Details
        '
        'chModule
        '
        Me.chModule.Text = "Module"
        Me.chModule.Width = 211
        '
        'chVersion
        '
        Me.chVersion.Text = "Version"
        Me.chVersion.Width = 277
        '
        'chDPartnum
        '
        Me.chDPartnum.Text = "Part Number"
        Me.chDPartnum.Width = 262
        '
        'lbDetected
        '
        Me.lbDetected.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lbDetected.Location = New System.Drawing.Point(12, 40)
        Me.lbDetected.Name = "lbDetected"
        Me.lbDetected.Size = New System.Drawing.Size(552, 27)
        Me.lbDetected.Text = "Current Module and Firmware Version"
        '
        'lbAvailable
        '
        Me.lbAvailable.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lbAvailable.Location = New System.Drawing.Point(12, 212)
        Me.lbAvailable.Name = "lbAvailable"
        Me.lbAvailable.Size = New System.Drawing.Size(799, 27)
        Me.lbAvailable.Text = "Available Firmware Versions on USB Flash Drive"
        '
        'lvAvailable
        '
        Me.lvAvailable.CheckBoxes = True
        Me.lvAvailable.Columns.Add(Me.chAModule)
        Me.lvAvailable.Columns.Add(Me.chAFw)
        Me.lvAvailable.Columns.Add(Me.chAFile)
        Me.lvAvailable.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lvAvailable.FullRowSelect = True
        Me.lvAvailable.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem6.Text = "Console"
        ListViewItem6.SubItems.Add("v3.1")
        ListViewItem6.SubItems.Add("PC117-1SWR3_01")
        ListViewItem7.Text = "Console"
        ListViewItem7.SubItems.Add("v3.2")
        ListViewItem7.SubItems.Add("PC117-1SWR3_02")
        Me.lvAvailable.Items.Add(ListViewItem6)
        Me.lvAvailable.Items.Add(ListViewItem7)
        Me.lvAvailable.Location = New System.Drawing.Point(12, 240)
        Me.lvAvailable.Name = "lvAvailable"
        Me.lvAvailable.Size = New System.Drawing.Size(799, 128)
        Me.lvAvailable.TabIndex = 0
        Me.lvAvailable.View = System.Windows.Forms.View.Details
        '
        'chAModule
        '
        Me.chAModule.Text = "Module"
        Me.chAModule.Width = 211
        '
        'chAFw
        '
        Me.chAFw.Text = "Version"
        Me.chAFw.Width = 289
        '
        'chAFile
        '
        Me.chAFile.Text = "File Name"
        Me.chAFile.Width = 256
        '
        'lbStatusLog
        '
        Me.lbStatusLog.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lbStatusLog.Location = New System.Drawing.Point(12, 376)
        Me.lbStatusLog.Name = "lbStatusLog"
        Me.lbStatusLog.Size = New System.Drawing.Size(520, 27)
        Me.lbStatusLog.Text = "Status Log"
        '
        'tbStatusLog
        '
        Me.tbStatusLog.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.tbStatusLog.Location = New System.Drawing.Point(12, 405)
        Me.tbStatusLog.Multiline = True
        Me.tbStatusLog.Name = "tbStatusLog"
        Me.tbStatusLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbStatusLog.Size = New System.Drawing.Size(799, 132)
        Me.tbStatusLog.TabIndex = 1
        '
        'pbUpgrade
        '
        Me.pbUpgrade.Location = New System.Drawing.Point(12, 539)
        Me.pbUpgrade.Maximum = 256
        Me.pbUpgrade.Name = "pbUpgrade"
        Me.pbUpgrade.Size = New System.Drawing.Size(811, 20)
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
        Me.btn7.Text = "Scan USB>"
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
        Me.btn5.Text = "Advanced>"
        Me.btn5.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.btn3.Text = "Upgrade>"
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
        'FWUpgradeDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pbUpgrade)
        Me.Controls.Add(Me.tbStatusLog)
        Me.Controls.Add(Me.lbStatusLog)
        Me.Controls.Add(Me.lvAvailable)
        Me.Controls.Add(Me.lbAvailable)
        Me.Controls.Add(Me.lbDetected)
        Me.Controls.Add(Me.lvDetected)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FWUpgradeDlg"
        Me.Text = "Ciras3DialogTemplate"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lvDetected As System.Windows.Forms.ListView
    Friend WithEvents chModule As System.Windows.Forms.ColumnHeader
    Friend WithEvents chVersion As System.Windows.Forms.ColumnHeader
    Friend WithEvents lbDetected As System.Windows.Forms.Label
    Friend WithEvents lbAvailable As System.Windows.Forms.Label
    Friend WithEvents lvAvailable As System.Windows.Forms.ListView
    Friend WithEvents chAModule As System.Windows.Forms.ColumnHeader
    Friend WithEvents chAFw As System.Windows.Forms.ColumnHeader
    Friend WithEvents lbStatusLog As System.Windows.Forms.Label
    Friend WithEvents tbStatusLog As System.Windows.Forms.TextBox
    Friend WithEvents pbUpgrade As System.Windows.Forms.ProgressBar
    Friend WithEvents chDPartnum As System.Windows.Forms.ColumnHeader
    Friend WithEvents chAFile As System.Windows.Forms.ColumnHeader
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
