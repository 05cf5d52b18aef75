<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PARcalibrationDlg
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnF4 = New System.Windows.Forms.Label
        Me.btnF6 = New System.Windows.Forms.Label
        Me.lblParE = New System.Windows.Forms.Label
        Me.lblParI = New System.Windows.Forms.Label
        Me.lblObsv = New System.Windows.Forms.Label
        Me.lblUserPar = New System.Windows.Forms.Label
        Me.lblPareCurFactor = New System.Windows.Forms.Label
        Me.lblPareNewFactor = New System.Windows.Forms.Label
        Me.tbPARtarget = New System.Windows.Forms.TextBox
        Me.lblPariObsv = New System.Windows.Forms.Label
        Me.lblPariNewFactor = New System.Windows.Forms.Label
        Me.lblPariCurFactor = New System.Windows.Forms.Label
        Me.rbCalFlex = New System.Windows.Forms.RadioButton
        Me.rbPlain = New System.Windows.Forms.RadioButton
        Me.rbNone = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnF7 = New System.Windows.Forms.Label
        Me.btnF8 = New System.Windows.Forms.Label
        Me.btn5 = New System.Windows.Forms.Label
        Me.btn6 = New System.Windows.Forms.Label
        Me.btn4 = New System.Windows.Forms.Label
        Me.btnF3 = New System.Windows.Forms.Label
        Me.btnF2 = New System.Windows.Forms.Label
        Me.btnF1 = New System.Windows.Forms.Label
        Me.lblPareObsvVal = New System.Windows.Forms.Label
        Me.lblPareCurFactorVal = New System.Windows.Forms.Label
        Me.lblPareNewFactorVal = New System.Windows.Forms.Label
        Me.lblPariCurFactorVal = New System.Windows.Forms.Label
        Me.lblPariObsvVal = New System.Windows.Forms.Label
        Me.lblPariCorrectedTargetVal = New System.Windows.Forms.Label
        Me.lblPariNewFactorVal = New System.Windows.Forms.Label
        Me.lblCorPARiTarget = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(217, Byte), CType(231, Byte), CType(242, Byte))
        Me.Label1.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(829, 27)
        Me.Label1.Text = "PAR Calibration"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnF4
        '
        Me.btnF4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnF4.Location = New System.Drawing.Point(784, 241)
        Me.btnF4.Name = "btnF4"
        Me.btnF4.Size = New System.Drawing.Size(236, 27)
        Me.btnF4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF4.Visible = False
        '
        'btnF6
        '
        Me.btnF6.Enabled = False
        Me.btnF6.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnF6.Location = New System.Drawing.Point(838, 393)
        Me.btnF6.Name = "btnF6"
        Me.btnF6.Size = New System.Drawing.Size(182, 27)
        Me.btnF6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF6.Visible = False
        '
        'lblParE
        '
        Me.lblParE.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Regular)
        Me.lblParE.Location = New System.Drawing.Point(44, 193)
        Me.lblParE.Name = "lblParE"
        Me.lblParE.Size = New System.Drawing.Size(305, 37)
        Me.lblParE.Text = "External PAR Calculation"
        '
        'lblParI
        '
        Me.lblParI.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Regular)
        Me.lblParI.Location = New System.Drawing.Point(416, 193)
        Me.lblParI.Name = "lblParI"
        Me.lblParI.Size = New System.Drawing.Size(305, 37)
        Me.lblParI.Text = "Internal PAR Calculation"
        '
        'lblObsv
        '
        Me.lblObsv.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblObsv.Location = New System.Drawing.Point(44, 233)
        Me.lblObsv.Name = "lblObsv"
        Me.lblObsv.Size = New System.Drawing.Size(165, 20)
        Me.lblObsv.Text = "Observed PAR"
        '
        'lblUserPar
        '
        Me.lblUserPar.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblUserPar.Location = New System.Drawing.Point(44, 60)
        Me.lblUserPar.Name = "lblUserPar"
        Me.lblUserPar.Size = New System.Drawing.Size(233, 24)
        Me.lblUserPar.Text = "Reference PAR Sensor"
        '
        'lblPareCurFactor
        '
        Me.lblPareCurFactor.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblPareCurFactor.Location = New System.Drawing.Point(44, 269)
        Me.lblPareCurFactor.Name = "lblPareCurFactor"
        Me.lblPareCurFactor.Size = New System.Drawing.Size(165, 25)
        Me.lblPareCurFactor.Text = "Starting Factor"
        '
        'lblPareNewFactor
        '
        Me.lblPareNewFactor.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblPareNewFactor.Location = New System.Drawing.Point(44, 305)
        Me.lblPareNewFactor.Name = "lblPareNewFactor"
        Me.lblPareNewFactor.Size = New System.Drawing.Size(165, 20)
        Me.lblPareNewFactor.Text = "New Factor"
        '
        'tbPARtarget
        '
        Me.tbPARtarget.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbPARtarget.Location = New System.Drawing.Point(267, 57)
        Me.tbPARtarget.Name = "tbPARtarget"
        Me.tbPARtarget.Size = New System.Drawing.Size(113, 29)
        Me.tbPARtarget.TabIndex = 0
        '
        'lblPariObsv
        '
        Me.lblPariObsv.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblPariObsv.Location = New System.Drawing.Point(416, 265)
        Me.lblPariObsv.Name = "lblPariObsv"
        Me.lblPariObsv.Size = New System.Drawing.Size(202, 20)
        Me.lblPariObsv.Text = "Observed PAR"
        '
        'lblPariNewFactor
        '
        Me.lblPariNewFactor.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblPariNewFactor.Location = New System.Drawing.Point(416, 333)
        Me.lblPariNewFactor.Name = "lblPariNewFactor"
        Me.lblPariNewFactor.Size = New System.Drawing.Size(211, 20)
        Me.lblPariNewFactor.Text = "New Factor"
        '
        'lblPariCurFactor
        '
        Me.lblPariCurFactor.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblPariCurFactor.Location = New System.Drawing.Point(416, 299)
        Me.lblPariCurFactor.Name = "lblPariCurFactor"
        Me.lblPariCurFactor.Size = New System.Drawing.Size(211, 29)
        Me.lblPariCurFactor.Text = "Starting Factor"
        '
        'rbCalFlex
        '
        Me.rbCalFlex.Checked = True
        Me.rbCalFlex.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbCalFlex.Location = New System.Drawing.Point(44, 120)
        Me.rbCalFlex.Name = "rbCalFlex"
        Me.rbCalFlex.Size = New System.Drawing.Size(183, 20)
        Me.rbCalFlex.TabIndex = 4
        Me.rbCalFlex.Text = "Calflex Window"
        '
        'rbPlain
        '
        Me.rbPlain.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbPlain.Location = New System.Drawing.Point(284, 120)
        Me.rbPlain.Name = "rbPlain"
        Me.rbPlain.Size = New System.Drawing.Size(165, 20)
        Me.rbPlain.TabIndex = 5
        Me.rbPlain.TabStop = False
        Me.rbPlain.Text = "Plain Window"
        '
        'rbNone
        '
        Me.rbNone.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbNone.Location = New System.Drawing.Point(506, 120)
        Me.rbNone.Name = "rbNone"
        Me.rbNone.Size = New System.Drawing.Size(165, 20)
        Me.rbNone.TabIndex = 6
        Me.rbNone.TabStop = False
        Me.rbNone.Text = "No Window"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(388, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(253, 24)
        Me.Label4.Text = "(Range: 1000-2500)"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(52, Byte), CType(109, Byte), CType(152, Byte))
        Me.Panel1.Controls.Add(Me.btnF7)
        Me.Panel1.Controls.Add(Me.btnF8)
        Me.Panel1.Controls.Add(Me.btn5)
        Me.Panel1.Controls.Add(Me.btn6)
        Me.Panel1.Controls.Add(Me.btn4)
        Me.Panel1.Controls.Add(Me.btnF3)
        Me.Panel1.Controls.Add(Me.btnF2)
        Me.Panel1.Controls.Add(Me.btnF1)
        Me.Panel1.Location = New System.Drawing.Point(817, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(202, 605)
        '
        'btnF7
        '
        Me.btnF7.BackColor = System.Drawing.Color.FromArgb(CType(52, Byte), CType(109, Byte), CType(152, Byte))
        Me.btnF7.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF7.Location = New System.Drawing.Point(2, 476)
        Me.btnF7.Name = "btnF7"
        Me.btnF7.Size = New System.Drawing.Size(202, 34)
        Me.btnF7.Text = "Restore Cal>"
        Me.btnF7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF8
        '
        Me.btnF8.BackColor = System.Drawing.Color.FromArgb(CType(52, Byte), CType(109, Byte), CType(152, Byte))
        Me.btnF8.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF8.Location = New System.Drawing.Point(6, 538)
        Me.btnF8.Name = "btnF8"
        Me.btnF8.Size = New System.Drawing.Size(202, 34)
        Me.btnF8.Text = "Help>"
        Me.btnF8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn5
        '
        Me.btn5.BackColor = System.Drawing.Color.FromArgb(CType(52, Byte), CType(109, Byte), CType(152, Byte))
        Me.btn5.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn5.Location = New System.Drawing.Point(5, 326)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(202, 34)
        Me.btn5.Text = " "
        Me.btn5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn5.Visible = False
        '
        'btn6
        '
        Me.btn6.BackColor = System.Drawing.Color.FromArgb(CType(52, Byte), CType(109, Byte), CType(152, Byte))
        Me.btn6.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn6.Location = New System.Drawing.Point(5, 402)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(202, 34)
        Me.btn6.Text = " "
        Me.btn6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn4
        '
        Me.btn4.BackColor = System.Drawing.Color.FromArgb(CType(52, Byte), CType(109, Byte), CType(152, Byte))
        Me.btn4.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn4.Location = New System.Drawing.Point(5, 254)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(202, 34)
        Me.btn4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF3
        '
        Me.btnF3.BackColor = System.Drawing.Color.FromArgb(CType(52, Byte), CType(109, Byte), CType(152, Byte))
        Me.btnF3.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF3.Location = New System.Drawing.Point(5, 183)
        Me.btnF3.Name = "btnF3"
        Me.btnF3.Size = New System.Drawing.Size(202, 34)
        Me.btnF3.Text = "Cal Internal>"
        Me.btnF3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF2
        '
        Me.btnF2.BackColor = System.Drawing.Color.FromArgb(CType(52, Byte), CType(109, Byte), CType(152, Byte))
        Me.btnF2.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF2.Location = New System.Drawing.Point(5, 106)
        Me.btnF2.Name = "btnF2"
        Me.btnF2.Size = New System.Drawing.Size(202, 34)
        Me.btnF2.Text = "Cal External>"
        Me.btnF2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF1
        '
        Me.btnF1.BackColor = System.Drawing.Color.FromArgb(CType(52, Byte), CType(109, Byte), CType(152, Byte))
        Me.btnF1.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF1.Location = New System.Drawing.Point(6, 36)
        Me.btnF1.Name = "btnF1"
        Me.btnF1.Size = New System.Drawing.Size(199, 34)
        Me.btnF1.Text = "Back>"
        Me.btnF1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPareObsvVal
        '
        Me.lblPareObsvVal.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblPareObsvVal.Location = New System.Drawing.Point(215, 233)
        Me.lblPareObsvVal.Name = "lblPareObsvVal"
        Me.lblPareObsvVal.Size = New System.Drawing.Size(100, 29)
        '
        'lblPareCurFactorVal
        '
        Me.lblPareCurFactorVal.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblPareCurFactorVal.Location = New System.Drawing.Point(215, 269)
        Me.lblPareCurFactorVal.Name = "lblPareCurFactorVal"
        Me.lblPareCurFactorVal.Size = New System.Drawing.Size(100, 29)
        '
        'lblPareNewFactorVal
        '
        Me.lblPareNewFactorVal.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblPareNewFactorVal.Location = New System.Drawing.Point(215, 305)
        Me.lblPareNewFactorVal.Name = "lblPareNewFactorVal"
        Me.lblPareNewFactorVal.Size = New System.Drawing.Size(100, 29)
        '
        'lblPariCurFactorVal
        '
        Me.lblPariCurFactorVal.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblPariCurFactorVal.Location = New System.Drawing.Point(642, 299)
        Me.lblPariCurFactorVal.Name = "lblPariCurFactorVal"
        Me.lblPariCurFactorVal.Size = New System.Drawing.Size(100, 29)
        '
        'lblPariObsvVal
        '
        Me.lblPariObsvVal.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblPariObsvVal.Location = New System.Drawing.Point(642, 265)
        Me.lblPariObsvVal.Name = "lblPariObsvVal"
        Me.lblPariObsvVal.Size = New System.Drawing.Size(100, 29)
        '
        'lblPariCorrectedTargetVal
        '
        Me.lblPariCorrectedTargetVal.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblPariCorrectedTargetVal.Location = New System.Drawing.Point(642, 231)
        Me.lblPariCorrectedTargetVal.Name = "lblPariCorrectedTargetVal"
        Me.lblPariCorrectedTargetVal.Size = New System.Drawing.Size(100, 29)
        '
        'lblPariNewFactorVal
        '
        Me.lblPariNewFactorVal.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblPariNewFactorVal.Location = New System.Drawing.Point(642, 333)
        Me.lblPariNewFactorVal.Name = "lblPariNewFactorVal"
        Me.lblPariNewFactorVal.Size = New System.Drawing.Size(100, 29)
        '
        'lblCorPARiTarget
        '
        Me.lblCorPARiTarget.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCorPARiTarget.Location = New System.Drawing.Point(416, 233)
        Me.lblCorPARiTarget.Name = "lblCorPARiTarget"
        Me.lblCorPARiTarget.Size = New System.Drawing.Size(220, 27)
        Me.lblCorPARiTarget.Text = "Corrected PAR Target"
        '
        'PARcalibrationDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(217, Byte), CType(231, Byte), CType(242, Byte))
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblCorPARiTarget)
        Me.Controls.Add(Me.lblPariNewFactorVal)
        Me.Controls.Add(Me.lblPariCurFactorVal)
        Me.Controls.Add(Me.lblPariObsvVal)
        Me.Controls.Add(Me.lblPariCorrectedTargetVal)
        Me.Controls.Add(Me.lblPareNewFactorVal)
        Me.Controls.Add(Me.lblPareCurFactorVal)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.rbNone)
        Me.Controls.Add(Me.rbPlain)
        Me.Controls.Add(Me.rbCalFlex)
        Me.Controls.Add(Me.lblPariCurFactor)
        Me.Controls.Add(Me.lblPariNewFactor)
        Me.Controls.Add(Me.lblPariObsv)
        Me.Controls.Add(Me.lblPareObsvVal)
        Me.Controls.Add(Me.tbPARtarget)
        Me.Controls.Add(Me.lblPareNewFactor)
        Me.Controls.Add(Me.lblPareCurFactor)
        Me.Controls.Add(Me.lblUserPar)
        Me.Controls.Add(Me.lblObsv)
        Me.Controls.Add(Me.lblParI)
        Me.Controls.Add(Me.lblParE)
        Me.Controls.Add(Me.btnF6)
        Me.Controls.Add(Me.btnF4)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "PARcalibrationDlg"
        Me.Text = "PARcalibrationDlg"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnF4 As System.Windows.Forms.Label
    Friend WithEvents btnF6 As System.Windows.Forms.Label
    Friend WithEvents lblParE As System.Windows.Forms.Label
    Friend WithEvents lblParI As System.Windows.Forms.Label
    Friend WithEvents lblObsv As System.Windows.Forms.Label
    Friend WithEvents lblUserPar As System.Windows.Forms.Label
    Friend WithEvents lblPareCurFactor As System.Windows.Forms.Label
    Friend WithEvents lblPareNewFactor As System.Windows.Forms.Label
    Friend WithEvents tbPARtarget As System.Windows.Forms.TextBox
    Friend WithEvents lblPariObsv As System.Windows.Forms.Label
    Friend WithEvents lblPariNewFactor As System.Windows.Forms.Label
    Friend WithEvents lblPariCurFactor As System.Windows.Forms.Label
    Friend WithEvents rbCalFlex As System.Windows.Forms.RadioButton
    Friend WithEvents rbPlain As System.Windows.Forms.RadioButton
    Friend WithEvents rbNone As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnF7 As System.Windows.Forms.Label
    Friend WithEvents btnF8 As System.Windows.Forms.Label
    Friend WithEvents btn5 As System.Windows.Forms.Label
    Friend WithEvents btn6 As System.Windows.Forms.Label
    Friend WithEvents btn4 As System.Windows.Forms.Label
    Friend WithEvents btnF3 As System.Windows.Forms.Label
    Friend WithEvents btnF2 As System.Windows.Forms.Label
    Friend WithEvents btnF1 As System.Windows.Forms.Label
    Friend WithEvents lblPareObsvVal As System.Windows.Forms.Label
    Friend WithEvents lblPareCurFactorVal As System.Windows.Forms.Label
    Friend WithEvents lblPareNewFactorVal As System.Windows.Forms.Label
    Friend WithEvents lblPariCurFactorVal As System.Windows.Forms.Label
    Friend WithEvents lblPariObsvVal As System.Windows.Forms.Label
    Friend WithEvents lblPariCorrectedTargetVal As System.Windows.Forms.Label
    Friend WithEvents lblPariNewFactorVal As System.Windows.Forms.Label
    Friend WithEvents lblCorPARiTarget As System.Windows.Forms.Label
End Class
