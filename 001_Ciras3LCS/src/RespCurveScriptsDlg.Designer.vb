<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RespCurveScriptsDlg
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
        Me.lblScript = New System.Windows.Forms.Label
        Me.cbScript = New System.Windows.Forms.ComboBox
        Me.lblName = New System.Windows.Forms.Label
        Me.tbName = New System.Windows.Forms.TextBox
        Me.dgvDesc = New System.Windows.Forms.DataGridView
        Me.dgvLevels = New System.Windows.Forms.DataGridView
        Me.dgvCfm = New System.Windows.Forms.DataGridView
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btn1 = New System.Windows.Forms.Label
        Me.btn2 = New System.Windows.Forms.Label
        Me.btn3 = New System.Windows.Forms.Label
        Me.btn4 = New System.Windows.Forms.Label
        Me.btn5 = New System.Windows.Forms.Label
        Me.btn8 = New System.Windows.Forms.Label
        CType(Me.dgvDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvLevels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCfm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitle.Location = New System.Drawing.Point(3, 3)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(808, 33)
        Me.lblTitle.Text = "Response Curve Scripts"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblScript.Location = New System.Drawing.Point(8, 44)
        Me.lblScript.Name = "lblScript"
        Me.lblScript.Size = New System.Drawing.Size(80, 24)
        Me.lblScript.Text = "Script:"
        Me.cbScript.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbScript.Location = New System.Drawing.Point(90, 41)
        Me.cbScript.Name = "cbScript"
        Me.cbScript.Size = New System.Drawing.Size(300, 28)
        Me.cbScript.TabIndex = 0
        Me.lblName.Location = New System.Drawing.Point(410, 44)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(100, 24)
        Me.lblName.Text = "Save as:"
        Me.tbName.Location = New System.Drawing.Point(510, 41)
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(300, 27)
        Me.tbName.TabIndex = 1
        Me.dgvDesc.AllowUserToAddRows = False
        Me.dgvDesc.BackgroundColor = System.Drawing.Color.White
        Me.dgvDesc.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular)
        Me.dgvDesc.Location = New System.Drawing.Point(8, 78)
        Me.dgvDesc.Name = "dgvDesc"
        Me.dgvDesc.Size = New System.Drawing.Size(803, 52)
        Me.dgvDesc.TabIndex = 2
        Me.dgvLevels.AllowUserToAddRows = False
        Me.dgvLevels.BackgroundColor = System.Drawing.Color.White
        Me.dgvLevels.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular)
        Me.dgvLevels.Location = New System.Drawing.Point(8, 136)
        Me.dgvLevels.Name = "dgvLevels"
        Me.dgvLevels.Size = New System.Drawing.Size(803, 230)
        Me.dgvLevels.TabIndex = 3
        Me.dgvCfm.AllowUserToAddRows = False
        Me.dgvCfm.BackgroundColor = System.Drawing.Color.White
        Me.dgvCfm.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular)
        Me.dgvCfm.Location = New System.Drawing.Point(8, 372)
        Me.dgvCfm.Name = "dgvCfm"
        Me.dgvCfm.Size = New System.Drawing.Size(803, 160)
        Me.dgvCfm.TabIndex = 4
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.Panel1.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Panel1.Controls.Add(Me.btn1)
        Me.Panel1.Controls.Add(Me.btn2)
        Me.Panel1.Controls.Add(Me.btn3)
        Me.Panel1.Controls.Add(Me.btn4)
        Me.Panel1.Controls.Add(Me.btn5)
        Me.Panel1.Controls.Add(Me.btn8)
        Me.Panel1.Location = New System.Drawing.Point(817, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(202, 605)
        Me.btn1.Location = New System.Drawing.Point(5, 36)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(197, 34)
        Me.btn1.Text = "Back>"
        Me.btn1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn2.Location = New System.Drawing.Point(5, 106)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(197, 34)
        Me.btn2.Text = "New>"
        Me.btn2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn3.Location = New System.Drawing.Point(5, 183)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(197, 34)
        Me.btn3.Text = "Save>"
        Me.btn3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn4.Location = New System.Drawing.Point(5, 254)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(197, 34)
        Me.btn4.Text = "Add Level>"
        Me.btn4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn5.Location = New System.Drawing.Point(5, 326)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(197, 34)
        Me.btn5.Text = "Del Level>"
        Me.btn5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn8.Location = New System.Drawing.Point(5, 500)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(197, 34)
        Me.btn8.Text = "Help>"
        Me.btn8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.dgvCfm)
        Me.Controls.Add(Me.dgvLevels)
        Me.Controls.Add(Me.dgvDesc)
        Me.Controls.Add(Me.tbName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.cbScript)
        Me.Controls.Add(Me.lblScript)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RespCurveScriptsDlg"
        Me.Text = "RespCurveScriptsDlg"
        Me.TopMost = True
        CType(Me.dgvDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvLevels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCfm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblScript As System.Windows.Forms.Label
    Friend WithEvents cbScript As System.Windows.Forms.ComboBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents tbName As System.Windows.Forms.TextBox
    Friend WithEvents dgvDesc As System.Windows.Forms.DataGridView
    Friend WithEvents dgvLevels As System.Windows.Forms.DataGridView
    Friend WithEvents dgvCfm As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn1 As System.Windows.Forms.Label
    Friend WithEvents btn2 As System.Windows.Forms.Label
    Friend WithEvents btn3 As System.Windows.Forms.Label
    Friend WithEvents btn4 As System.Windows.Forms.Label
    Friend WithEvents btn5 As System.Windows.Forms.Label
    Friend WithEvents btn8 As System.Windows.Forms.Label
End Class
