<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordDlg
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
        Me.lbStartRec = New System.Windows.Forms.Label
        Me.rbUI = New System.Windows.Forms.RadioButton
        Me.rbStorageCard = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbStartRec = New System.Windows.Forms.TextBox
        Me.lbContinue = New System.Windows.Forms.Label
        Me.lboxFiles = New System.Windows.Forms.ListBox
        Me.lbFolderName = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.cbRecordingInterval = New System.Windows.Forms.ComboBox
        Me.pnlRecOptions = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbRspFile = New System.Windows.Forms.ComboBox
        Me.rbManualRecording = New System.Windows.Forms.RadioButton
        Me.rbRspCrv = New System.Windows.Forms.RadioButton
        Me.rbTimedOptions = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btn7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btn5 = New System.Windows.Forms.Label
        Me.btn6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btn3 = New System.Windows.Forms.Label
        Me.btn2 = New System.Windows.Forms.Label
        Me.btn1 = New System.Windows.Forms.Label
        Me.pnlRecOptions.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbStartRec
        '
        Me.lbStartRec.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lbStartRec.Location = New System.Drawing.Point(7, 229)
        Me.lbStartRec.Name = "lbStartRec"
        Me.lbStartRec.Size = New System.Drawing.Size(260, 24)
        Me.lbStartRec.Text = "Start Recording Data File"
        '
        'rbUI
        '
        Me.rbUI.Checked = True
        Me.rbUI.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbUI.Location = New System.Drawing.Point(212, 202)
        Me.rbUI.Name = "rbUI"
        Me.rbUI.Size = New System.Drawing.Size(207, 20)
        Me.rbUI.TabIndex = 5
        Me.rbUI.Text = "Internal Memory"
        '
        'rbStorageCard
        '
        Me.rbStorageCard.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbStorageCard.Location = New System.Drawing.Point(425, 202)
        Me.rbStorageCard.Name = "rbStorageCard"
        Me.rbStorageCard.Size = New System.Drawing.Size(206, 20)
        Me.rbStorageCard.TabIndex = 6
        Me.rbStorageCard.TabStop = False
        Me.rbStorageCard.Text = "USB Flash Drive"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(7, 202)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(175, 20)
        Me.Label2.Text = "Data File Folder"
        '
        'tbStartRec
        '
        Me.tbStartRec.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbStartRec.Location = New System.Drawing.Point(265, 228)
        Me.tbStartRec.Name = "tbStartRec"
        Me.tbStartRec.Size = New System.Drawing.Size(536, 29)
        Me.tbStartRec.TabIndex = 7
        '
        'lbContinue
        '
        Me.lbContinue.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lbContinue.Location = New System.Drawing.Point(7, 258)
        Me.lbContinue.Name = "lbContinue"
        Me.lbContinue.Size = New System.Drawing.Size(794, 26)
        Me.lbContinue.Text = "Continue Recording Data File: 00_2012.xml"
        Me.lbContinue.Visible = False
        '
        'lboxFiles
        '
        Me.lboxFiles.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lboxFiles.Location = New System.Drawing.Point(7, 321)
        Me.lboxFiles.Name = "lboxFiles"
        Me.lboxFiles.Size = New System.Drawing.Size(794, 230)
        Me.lboxFiles.TabIndex = 8
        '
        'lbFolderName
        '
        Me.lbFolderName.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lbFolderName.Location = New System.Drawing.Point(94, 285)
        Me.lbFolderName.Name = "lbFolderName"
        Me.lbFolderName.Size = New System.Drawing.Size(707, 24)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(7, 287)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 20)
        Me.Label1.Text = "Folder"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitle.Location = New System.Drawing.Point(0, 1)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(817, 36)
        Me.lblTitle.Text = "Recording in Progress"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cbRecordingInterval
        '
        Me.cbRecordingInterval.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbRecordingInterval.Items.Add("2 seconds")
        Me.cbRecordingInterval.Items.Add("10 seconds")
        Me.cbRecordingInterval.Items.Add("20 seconds")
        Me.cbRecordingInterval.Items.Add("30 seconds")
        Me.cbRecordingInterval.Items.Add("1 minute")
        Me.cbRecordingInterval.Items.Add("2 minutes")
        Me.cbRecordingInterval.Items.Add("3 minutes")
        Me.cbRecordingInterval.Items.Add("4 minutes")
        Me.cbRecordingInterval.Items.Add("5 minutes")
        Me.cbRecordingInterval.Items.Add("10 minutes")
        Me.cbRecordingInterval.Items.Add("20 minutes")
        Me.cbRecordingInterval.Items.Add("30 minutes")
        Me.cbRecordingInterval.Location = New System.Drawing.Point(4, 58)
        Me.cbRecordingInterval.Name = "cbRecordingInterval"
        Me.cbRecordingInterval.Size = New System.Drawing.Size(794, 29)
        Me.cbRecordingInterval.TabIndex = 3
        '
        'pnlRecOptions
        '
        Me.pnlRecOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlRecOptions.Controls.Add(Me.Label5)
        Me.pnlRecOptions.Controls.Add(Me.Label4)
        Me.pnlRecOptions.Controls.Add(Me.cbRspFile)
        Me.pnlRecOptions.Controls.Add(Me.rbManualRecording)
        Me.pnlRecOptions.Controls.Add(Me.rbRspCrv)
        Me.pnlRecOptions.Controls.Add(Me.rbTimedOptions)
        Me.pnlRecOptions.Controls.Add(Me.cbRecordingInterval)
        Me.pnlRecOptions.Location = New System.Drawing.Point(3, 36)
        Me.pnlRecOptions.Name = "pnlRecOptions"
        Me.pnlRecOptions.Size = New System.Drawing.Size(808, 163)
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(4, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(260, 22)
        Me.Label5.Text = "Response Curve Scripts"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(4, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(192, 22)
        Me.Label4.Text = "Time Intervals"
        '
        'cbRspFile
        '
        Me.cbRspFile.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbRspFile.Items.Add("no response curves found")
        Me.cbRspFile.Location = New System.Drawing.Point(4, 121)
        Me.cbRspFile.Name = "cbRspFile"
        Me.cbRspFile.Size = New System.Drawing.Size(794, 29)
        Me.cbRspFile.TabIndex = 4
        '
        'rbManualRecording
        '
        Me.rbManualRecording.Checked = True
        Me.rbManualRecording.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbManualRecording.Location = New System.Drawing.Point(29, 6)
        Me.rbManualRecording.Name = "rbManualRecording"
        Me.rbManualRecording.Size = New System.Drawing.Size(209, 24)
        Me.rbManualRecording.TabIndex = 0
        Me.rbManualRecording.Text = "Manual Recording"
        '
        'rbRspCrv
        '
        Me.rbRspCrv.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbRspCrv.Location = New System.Drawing.Point(587, 6)
        Me.rbRspCrv.Name = "rbRspCrv"
        Me.rbRspCrv.Size = New System.Drawing.Size(205, 24)
        Me.rbRspCrv.TabIndex = 2
        Me.rbRspCrv.TabStop = False
        Me.rbRspCrv.Text = "Response Curves"
        '
        'rbTimedOptions
        '
        Me.rbTimedOptions.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbTimedOptions.Location = New System.Drawing.Point(308, 6)
        Me.rbTimedOptions.Name = "rbTimedOptions"
        Me.rbTimedOptions.Size = New System.Drawing.Size(209, 24)
        Me.rbTimedOptions.TabIndex = 1
        Me.rbTimedOptions.TabStop = False
        Me.rbTimedOptions.Text = "Timed Recording"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btn7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.btn5)
        Me.Panel1.Controls.Add(Me.btn6)
        Me.Panel1.Controls.Add(Me.Label9)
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
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label6.Location = New System.Drawing.Point(6, 538)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(202, 34)
        Me.Label6.Text = "Help>"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn5
        '
        Me.btn5.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn5.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn5.Location = New System.Drawing.Point(5, 326)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(202, 34)
        Me.btn5.Text = "Edit Rsp Crv>"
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
        Me.btn6.Text = "Transfer>"
        Me.btn6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label9.Location = New System.Drawing.Point(5, 254)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(202, 34)
        Me.Label9.Text = "Expand List>"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn3
        '
        Me.btn3.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn3.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn3.Location = New System.Drawing.Point(5, 183)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(202, 34)
        Me.btn3.Text = "Pause/Resm>"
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
        Me.btn2.Text = "Stop>"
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
        Me.btn1.Text = "Continue>"
        Me.btn1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RecordDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlRecOptions)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbFolderName)
        Me.Controls.Add(Me.lboxFiles)
        Me.Controls.Add(Me.lbContinue)
        Me.Controls.Add(Me.tbStartRec)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.rbStorageCard)
        Me.Controls.Add(Me.rbUI)
        Me.Controls.Add(Me.lbStartRec)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RecordDlg"
        Me.Text = "RecordDlg"
        Me.TopMost = True
        Me.pnlRecOptions.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbStartRec As System.Windows.Forms.Label
    Friend WithEvents rbUI As System.Windows.Forms.RadioButton
    Friend WithEvents rbStorageCard As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbStartRec As System.Windows.Forms.TextBox
    Friend WithEvents lbContinue As System.Windows.Forms.Label
    Friend WithEvents lboxFiles As System.Windows.Forms.ListBox
    Friend WithEvents lbFolderName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents cbRecordingInterval As System.Windows.Forms.ComboBox
    Friend WithEvents pnlRecOptions As System.Windows.Forms.Panel
    Friend WithEvents rbTimedOptions As System.Windows.Forms.RadioButton
    Friend WithEvents cbRspFile As System.Windows.Forms.ComboBox
    Friend WithEvents rbRspCrv As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rbManualRecording As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btn5 As System.Windows.Forms.Label
    Friend WithEvents btn6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btn3 As System.Windows.Forms.Label
    Friend WithEvents btn2 As System.Windows.Forms.Label
    Friend WithEvents btn1 As System.Windows.Forms.Label
End Class
