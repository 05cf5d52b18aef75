<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DbCalResDlg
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
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem18 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem19 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem20 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem21 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem22 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Me.btn1 = New System.Windows.Forms.Button
        Me.lblCaption = New System.Windows.Forms.Label
        Me.pnlCO2 = New System.Windows.Forms.Panel
        Me.lvCO2Offsets = New System.Windows.Forms.ListView
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.lvCO2Coeffs = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.pnlSeperator = New System.Windows.Forms.Panel
        Me.lblCO2Title = New System.Windows.Forms.Label
        Me.pnlH2O = New System.Windows.Forms.Panel
        Me.lvH2OOffsets = New System.Windows.Forms.ListView
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.lvH2OCoeffs = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblH2OTitle = New System.Windows.Forms.Label
        Me.pnlCO2.SuspendLayout()
        Me.pnlH2O.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn1
        '
        Me.btn1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn1.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn1.Location = New System.Drawing.Point(401, 492)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(207, 46)
        Me.btn1.TabIndex = 1
        Me.btn1.Text = "Ok"
        '
        'lblCaption
        '
        Me.lblCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCaption.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.lblCaption.Location = New System.Drawing.Point(7, 3)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(990, 28)
        Me.lblCaption.Text = "Stored Diff Bal Results"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlCO2
        '
        Me.pnlCO2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlCO2.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlCO2.Controls.Add(Me.lvCO2Offsets)
        Me.pnlCO2.Controls.Add(Me.lvCO2Coeffs)
        Me.pnlCO2.Controls.Add(Me.pnlSeperator)
        Me.pnlCO2.Controls.Add(Me.lblCO2Title)
        Me.pnlCO2.Location = New System.Drawing.Point(7, 37)
        Me.pnlCO2.Name = "pnlCO2"
        Me.pnlCO2.Size = New System.Drawing.Size(479, 449)
        '
        'lvCO2Offsets
        '
        Me.lvCO2Offsets.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvCO2Offsets.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.lvCO2Offsets.Enabled = False
        Me.lvCO2Offsets.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lvCO2Offsets.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem1.Text = "201"
        ListViewItem1.SubItems.Add("")
        ListViewItem1.SubItems.Add("-8.4")
        ListViewItem2.Text = "301"
        ListViewItem2.SubItems.Add("-1")
        ListViewItem2.SubItems.Add("-1.45")
        ListViewItem3.Text = "352"
        ListViewItem3.SubItems.Add("0")
        ListViewItem3.SubItems.Add("0.89")
        ListViewItem4.Text = "404"
        ListViewItem4.SubItems.Add("2")
        ListViewItem4.SubItems.Add("2.43")
        ListViewItem5.Text = "450"
        ListViewItem5.SubItems.Add("4")
        ListViewItem5.SubItems.Add("3.09")
        ListViewItem6.Text = "499"
        ListViewItem6.SubItems.Add("3")
        ListViewItem6.SubItems.Add("3.05")
        ListViewItem7.Text = "549"
        ListViewItem7.SubItems.Add("2")
        ListViewItem7.SubItems.Add("2.24")
        ListViewItem8.Text = "649"
        ListViewItem8.SubItems.Add("")
        ListViewItem8.SubItems.Add("-1.74")
        Me.lvCO2Offsets.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8})
        Me.lvCO2Offsets.Location = New System.Drawing.Point(4, 252)
        Me.lvCO2Offsets.Name = "lvCO2Offsets"
        Me.lvCO2Offsets.Size = New System.Drawing.Size(473, 194)
        Me.lvCO2Offsets.TabIndex = 3
        Me.lvCO2Offsets.TabStop = False
        Me.lvCO2Offsets.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Reference"
        Me.ColumnHeader7.Width = 136
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Measured Offset"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader8.Width = 152
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Stored Offset"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader9.Width = 181
        '
        'lvCO2Coeffs
        '
        Me.lvCO2Coeffs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvCO2Coeffs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvCO2Coeffs.Enabled = False
        Me.lvCO2Coeffs.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lvCO2Coeffs.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem9.Text = "A"
        ListViewItem9.SubItems.Add("-3.188E-01")
        ListViewItem9.SubItems.Add("none")
        ListViewItem10.Text = "B"
        ListViewItem10.SubItems.Add("1.484E+01")
        ListViewItem10.SubItems.Add("none")
        ListViewItem11.Text = "C"
        ListViewItem11.SubItems.Add("-1.57E+04")
        ListViewItem11.SubItems.Add("none")
        Me.lvCO2Coeffs.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem9, ListViewItem10, ListViewItem11})
        Me.lvCO2Coeffs.Location = New System.Drawing.Point(3, 51)
        Me.lvCO2Coeffs.Name = "lvCO2Coeffs"
        Me.lvCO2Coeffs.Size = New System.Drawing.Size(473, 101)
        Me.lvCO2Coeffs.TabIndex = 2
        Me.lvCO2Coeffs.TabStop = False
        Me.lvCO2Coeffs.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Coefficient"
        Me.ColumnHeader1.Width = 136
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "New"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 152
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Old"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 181
        '
        'pnlSeperator
        '
        Me.pnlSeperator.Location = New System.Drawing.Point(3, 35)
        Me.pnlSeperator.Name = "pnlSeperator"
        Me.pnlSeperator.Size = New System.Drawing.Size(474, 10)
        '
        'lblCO2Title
        '
        Me.lblCO2Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCO2Title.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCO2Title.Location = New System.Drawing.Point(0, 0)
        Me.lblCO2Title.Name = "lblCO2Title"
        Me.lblCO2Title.Size = New System.Drawing.Size(479, 20)
        Me.lblCO2Title.Text = "CO2"
        Me.lblCO2Title.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlH2O
        '
        Me.pnlH2O.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlH2O.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlH2O.Controls.Add(Me.lvH2OOffsets)
        Me.pnlH2O.Controls.Add(Me.lvH2OCoeffs)
        Me.pnlH2O.Controls.Add(Me.Panel1)
        Me.pnlH2O.Controls.Add(Me.lblH2OTitle)
        Me.pnlH2O.Location = New System.Drawing.Point(522, 37)
        Me.pnlH2O.Name = "pnlH2O"
        Me.pnlH2O.Size = New System.Drawing.Size(479, 449)
        '
        'lvH2OOffsets
        '
        Me.lvH2OOffsets.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvH2OOffsets.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.lvH2OOffsets.Enabled = False
        Me.lvH2OOffsets.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lvH2OOffsets.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem12.Text = "6"
        ListViewItem12.SubItems.Add("")
        ListViewItem12.SubItems.Add("0.14")
        ListViewItem13.Text = "10"
        ListViewItem13.SubItems.Add("0")
        ListViewItem13.SubItems.Add("0.03")
        ListViewItem14.Text = "14"
        ListViewItem14.SubItems.Add("0")
        ListViewItem14.SubItems.Add("-0.05")
        ListViewItem15.Text = "18"
        ListViewItem15.SubItems.Add("-0.1")
        ListViewItem15.SubItems.Add("-0.11")
        ListViewItem16.Text = "22"
        ListViewItem16.SubItems.Add("-0.2")
        ListViewItem16.SubItems.Add("-0.13")
        ListViewItem17.Text = "26"
        ListViewItem17.SubItems.Add("-0.1")
        ListViewItem17.SubItems.Add("-0.13")
        ListViewItem18.Text = "30"
        ListViewItem18.SubItems.Add("-0.1")
        ListViewItem18.SubItems.Add("-0.1")
        ListViewItem19.Text = "34"
        ListViewItem19.SubItems.Add("")
        ListViewItem19.SubItems.Add("-0.04")
        Me.lvH2OOffsets.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem12, ListViewItem13, ListViewItem14, ListViewItem15, ListViewItem16, ListViewItem17, ListViewItem18, ListViewItem19})
        Me.lvH2OOffsets.Location = New System.Drawing.Point(3, 252)
        Me.lvH2OOffsets.Name = "lvH2OOffsets"
        Me.lvH2OOffsets.Size = New System.Drawing.Size(473, 194)
        Me.lvH2OOffsets.TabIndex = 4
        Me.lvH2OOffsets.TabStop = False
        Me.lvH2OOffsets.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Reference"
        Me.ColumnHeader10.Width = 136
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Measured Offset"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader11.Width = 152
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Stored Offset"
        Me.ColumnHeader12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader12.Width = 181
        '
        'lvH2OCoeffs
        '
        Me.lvH2OCoeffs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvH2OCoeffs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lvH2OCoeffs.Enabled = False
        Me.lvH2OCoeffs.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lvH2OCoeffs.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        ListViewItem20.Text = "A"
        ListViewItem20.SubItems.Add("3.607E+01")
        ListViewItem20.SubItems.Add("none")
        ListViewItem21.Text = "B"
        ListViewItem21.SubItems.Add("-4.214E+02")
        ListViewItem21.SubItems.Add("none")
        ListViewItem22.Text = "C"
        ListViewItem22.SubItems.Add("8.93E+04")
        ListViewItem22.SubItems.Add("none")
        Me.lvH2OCoeffs.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem20, ListViewItem21, ListViewItem22})
        Me.lvH2OCoeffs.Location = New System.Drawing.Point(4, 51)
        Me.lvH2OCoeffs.Name = "lvH2OCoeffs"
        Me.lvH2OCoeffs.Size = New System.Drawing.Size(473, 101)
        Me.lvH2OCoeffs.TabIndex = 3
        Me.lvH2OCoeffs.TabStop = False
        Me.lvH2OCoeffs.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Coefficient"
        Me.ColumnHeader4.Width = 136
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "New"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader5.Width = 152
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Old"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader6.Width = 181
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(3, 35)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(474, 10)
        '
        'lblH2OTitle
        '
        Me.lblH2OTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblH2OTitle.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblH2OTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblH2OTitle.Name = "lblH2OTitle"
        Me.lblH2OTitle.Size = New System.Drawing.Size(479, 20)
        Me.lblH2OTitle.Text = "H2O"
        Me.lblH2OTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DbCalResDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1008, 545)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlH2O)
        Me.Controls.Add(Me.pnlCO2)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.btn1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DbCalResDlg"
        Me.TopMost = True
        Me.pnlCO2.ResumeLayout(False)
        Me.pnlH2O.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents pnlCO2 As System.Windows.Forms.Panel
    Friend WithEvents lblCO2Title As System.Windows.Forms.Label
    Friend WithEvents pnlH2O As System.Windows.Forms.Panel
    Friend WithEvents pnlSeperator As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblH2OTitle As System.Windows.Forms.Label
    Friend WithEvents lvCO2Coeffs As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvH2OCoeffs As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvCO2Offsets As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvH2OOffsets As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
End Class
