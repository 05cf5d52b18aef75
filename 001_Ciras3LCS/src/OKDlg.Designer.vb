<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OKDlg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OKDlg))
        Me.lblMsg = New System.Windows.Forms.Label
        Me.ImageButton1 = New ImageButton.ImageButton
        Me.lblCaption = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblMsg
        '
        Me.lblMsg.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblMsg.Location = New System.Drawing.Point(15, 53)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(532, 328)
        Me.lblMsg.Text = "Label1"
        '
        'ImageButton1
        '
        Me.ImageButton1.ButtonState = ImageButton.ButtonState.Clear
        Me.ImageButton1.CenterText = "OK"
        Me.ImageButton1.CenterText2 = Nothing
        Me.ImageButton1.DownImage = CType(resources.GetObject("ImageButton1.DownImage"), System.Drawing.Image)
        Me.ImageButton1.DownTextColor = System.Drawing.Color.White
        Me.ImageButton1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.ImageButton1.LeftMargin = 10
        Me.ImageButton1.LeftText = Nothing
        Me.ImageButton1.Location = New System.Drawing.Point(178, 384)
        Me.ImageButton1.Multiline = False
        Me.ImageButton1.Name = "ImageButton1"
        Me.ImageButton1.RightDownImage = Nothing
        Me.ImageButton1.RightMargin = 10
        Me.ImageButton1.RightText = Nothing
        Me.ImageButton1.RightUpImage = Nothing
        Me.ImageButton1.Size = New System.Drawing.Size(207, 46)
        Me.ImageButton1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageButton1.TabIndex = 1
        Me.ImageButton1.TransparentColor = System.Drawing.SystemColors.Control
        Me.ImageButton1.UpImage = CType(resources.GetObject("ImageButton1.UpImage"), System.Drawing.Image)
        Me.ImageButton1.UpTextColor = System.Drawing.Color.Black
        '
        'lblCaption
        '
        Me.lblCaption.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblCaption.Location = New System.Drawing.Point(15, 17)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(521, 36)
        Me.lblCaption.Text = "CIRAS-3"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MsgDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(562, 439)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.ImageButton1)
        Me.Controls.Add(Me.lblMsg)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MsgDlg"
        Me.Text = "CIRAS-3"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents ImageButton1 As ImageButton.ImageButton
    Friend WithEvents lblCaption As System.Windows.Forms.Label
End Class
