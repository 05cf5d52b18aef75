<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetGraphDlg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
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
        Me.lblVar1 = New System.Windows.Forms.Label
        Me.lblVar2 = New System.Windows.Forms.Label
        Me.lblVar3 = New System.Windows.Forms.Label
        Me.lblVar4 = New System.Windows.Forms.Label
        Me.cbVar1 = New System.Windows.Forms.ComboBox
        Me.cbVar2 = New System.Windows.Forms.ComboBox
        Me.cbVar3 = New System.Windows.Forms.ComboBox
        Me.cbVar4 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbG3X = New System.Windows.Forms.ComboBox
        Me.cbG3Y = New System.Windows.Forms.ComboBox
        Me.cbG2Y = New System.Windows.Forms.ComboBox
        Me.cbG1X = New System.Windows.Forms.ComboBox
        Me.cbG1Y = New System.Windows.Forms.ComboBox
        Me.lblG1X = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbG2X = New System.Windows.Forms.ComboBox
        Me.tbG3XMin = New System.Windows.Forms.TextBox
        Me.tbG3XMax = New System.Windows.Forms.TextBox
        Me.tbG2YMax = New System.Windows.Forms.TextBox
        Me.tbG2YMin = New System.Windows.Forms.TextBox
        Me.tbG3YMax = New System.Windows.Forms.TextBox
        Me.lblG3YMax = New System.Windows.Forms.Label
        Me.tbG3YMin = New System.Windows.Forms.TextBox
        Me.lblG3YMin = New System.Windows.Forms.Label
        Me.tbG1YMax = New System.Windows.Forms.TextBox
        Me.tbG1YMin = New System.Windows.Forms.TextBox
        Me.tbG1XMax = New System.Windows.Forms.TextBox
        Me.lblG1XMax = New System.Windows.Forms.Label
        Me.tbG1XMin = New System.Windows.Forms.TextBox
        Me.lblG1XMin = New System.Windows.Forms.Label
        Me.lblG1XSpan = New System.Windows.Forms.Label
        Me.tbG2XMax = New System.Windows.Forms.TextBox
        Me.tbG2XMin = New System.Windows.Forms.TextBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.tbG1XSpan = New System.Windows.Forms.TextBox
        Me.tbG2XSpan = New System.Windows.Forms.TextBox
        Me.tbG3XSpan = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btn3 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblVar1
        '
        Me.lblVar1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblVar1.Location = New System.Drawing.Point(17, 74)
        Me.lblVar1.Name = "lblVar1"
        Me.lblVar1.Size = New System.Drawing.Size(115, 20)
        Me.lblVar1.Text = "Variable 1"
        Me.lblVar1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVar2
        '
        Me.lblVar2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblVar2.Location = New System.Drawing.Point(17, 127)
        Me.lblVar2.Name = "lblVar2"
        Me.lblVar2.Size = New System.Drawing.Size(115, 20)
        Me.lblVar2.Text = "Variable 2"
        Me.lblVar2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVar3
        '
        Me.lblVar3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblVar3.Location = New System.Drawing.Point(418, 74)
        Me.lblVar3.Name = "lblVar3"
        Me.lblVar3.Size = New System.Drawing.Size(115, 20)
        Me.lblVar3.Text = "Variable 3"
        Me.lblVar3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVar4
        '
        Me.lblVar4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblVar4.Location = New System.Drawing.Point(419, 127)
        Me.lblVar4.Name = "lblVar4"
        Me.lblVar4.Size = New System.Drawing.Size(114, 20)
        Me.lblVar4.Text = "Variable 4"
        Me.lblVar4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbVar1
        '
        Me.cbVar1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbVar1.Location = New System.Drawing.Point(138, 70)
        Me.cbVar1.Name = "cbVar1"
        Me.cbVar1.Size = New System.Drawing.Size(247, 29)
        Me.cbVar1.TabIndex = 0
        '
        'cbVar2
        '
        Me.cbVar2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbVar2.Location = New System.Drawing.Point(138, 123)
        Me.cbVar2.Name = "cbVar2"
        Me.cbVar2.Size = New System.Drawing.Size(247, 29)
        Me.cbVar2.TabIndex = 1
        '
        'cbVar3
        '
        Me.cbVar3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbVar3.Location = New System.Drawing.Point(539, 70)
        Me.cbVar3.Name = "cbVar3"
        Me.cbVar3.Size = New System.Drawing.Size(247, 29)
        Me.cbVar3.TabIndex = 2
        '
        'cbVar4
        '
        Me.cbVar4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbVar4.Location = New System.Drawing.Point(539, 123)
        Me.cbVar4.Name = "cbVar4"
        Me.cbVar4.Size = New System.Drawing.Size(247, 29)
        Me.cbVar4.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(644, 209)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 24)
        Me.Label3.Text = "Graph3"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(399, 209)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 24)
        Me.Label2.Text = "Graph2"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(150, 209)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 24)
        Me.Label1.Text = "Graph1"
        '
        'cbG3X
        '
        Me.cbG3X.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbG3X.Location = New System.Drawing.Point(573, 388)
        Me.cbG3X.Name = "cbG3X"
        Me.cbG3X.Size = New System.Drawing.Size(186, 29)
        Me.cbG3X.TabIndex = 22
        '
        'cbG3Y
        '
        Me.cbG3Y.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbG3Y.Location = New System.Drawing.Point(573, 241)
        Me.cbG3Y.Name = "cbG3Y"
        Me.cbG3Y.Size = New System.Drawing.Size(234, 29)
        Me.cbG3Y.TabIndex = 19
        '
        'cbG2Y
        '
        Me.cbG2Y.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbG2Y.Location = New System.Drawing.Point(325, 241)
        Me.cbG2Y.Name = "cbG2Y"
        Me.cbG2Y.Size = New System.Drawing.Size(240, 29)
        Me.cbG2Y.TabIndex = 12
        '
        'cbG1X
        '
        Me.cbG1X.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbG1X.Location = New System.Drawing.Point(76, 388)
        Me.cbG1X.Name = "cbG1X"
        Me.cbG1X.Size = New System.Drawing.Size(186, 29)
        Me.cbG1X.TabIndex = 8
        '
        'cbG1Y
        '
        Me.cbG1Y.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbG1Y.Location = New System.Drawing.Point(76, 241)
        Me.cbG1Y.Name = "cbG1Y"
        Me.cbG1Y.Size = New System.Drawing.Size(240, 29)
        Me.cbG1Y.TabIndex = 5
        '
        'lblG1X
        '
        Me.lblG1X.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblG1X.Location = New System.Drawing.Point(3, 392)
        Me.lblG1X.Name = "lblG1X"
        Me.lblG1X.Size = New System.Drawing.Size(89, 20)
        Me.lblG1X.Text = "X Axis"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(3, 245)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 20)
        Me.Label5.Text = "Y Axis"
        '
        'cbG2X
        '
        Me.cbG2X.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbG2X.Location = New System.Drawing.Point(325, 388)
        Me.cbG2X.Name = "cbG2X"
        Me.cbG2X.Size = New System.Drawing.Size(186, 29)
        Me.cbG2X.TabIndex = 15
        '
        'tbG3XMin
        '
        Me.tbG3XMin.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG3XMin.Location = New System.Drawing.Point(573, 464)
        Me.tbG3XMin.Name = "tbG3XMin"
        Me.tbG3XMin.Size = New System.Drawing.Size(100, 29)
        Me.tbG3XMin.TabIndex = 24
        '
        'tbG3XMax
        '
        Me.tbG3XMax.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG3XMax.Location = New System.Drawing.Point(573, 501)
        Me.tbG3XMax.Name = "tbG3XMax"
        Me.tbG3XMax.Size = New System.Drawing.Size(100, 29)
        Me.tbG3XMax.TabIndex = 25
        '
        'tbG2YMax
        '
        Me.tbG2YMax.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG2YMax.Location = New System.Drawing.Point(325, 319)
        Me.tbG2YMax.Name = "tbG2YMax"
        Me.tbG2YMax.Size = New System.Drawing.Size(100, 29)
        Me.tbG2YMax.TabIndex = 14
        '
        'tbG2YMin
        '
        Me.tbG2YMin.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG2YMin.Location = New System.Drawing.Point(325, 280)
        Me.tbG2YMin.Name = "tbG2YMin"
        Me.tbG2YMin.Size = New System.Drawing.Size(100, 29)
        Me.tbG2YMin.TabIndex = 13
        '
        'tbG3YMax
        '
        Me.tbG3YMax.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG3YMax.Location = New System.Drawing.Point(573, 319)
        Me.tbG3YMax.Name = "tbG3YMax"
        Me.tbG3YMax.Size = New System.Drawing.Size(100, 29)
        Me.tbG3YMax.TabIndex = 21
        '
        'lblG3YMax
        '
        Me.lblG3YMax.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblG3YMax.Location = New System.Drawing.Point(3, 323)
        Me.lblG3YMax.Name = "lblG3YMax"
        Me.lblG3YMax.Size = New System.Drawing.Size(70, 20)
        Me.lblG3YMax.Text = "Max"
        '
        'tbG3YMin
        '
        Me.tbG3YMin.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG3YMin.Location = New System.Drawing.Point(573, 280)
        Me.tbG3YMin.Name = "tbG3YMin"
        Me.tbG3YMin.Size = New System.Drawing.Size(100, 29)
        Me.tbG3YMin.TabIndex = 20
        '
        'lblG3YMin
        '
        Me.lblG3YMin.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblG3YMin.Location = New System.Drawing.Point(3, 284)
        Me.lblG3YMin.Name = "lblG3YMin"
        Me.lblG3YMin.Size = New System.Drawing.Size(70, 20)
        Me.lblG3YMin.Text = "Min"
        '
        'tbG1YMax
        '
        Me.tbG1YMax.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG1YMax.Location = New System.Drawing.Point(76, 319)
        Me.tbG1YMax.Name = "tbG1YMax"
        Me.tbG1YMax.Size = New System.Drawing.Size(100, 29)
        Me.tbG1YMax.TabIndex = 7
        '
        'tbG1YMin
        '
        Me.tbG1YMin.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG1YMin.Location = New System.Drawing.Point(76, 280)
        Me.tbG1YMin.Name = "tbG1YMin"
        Me.tbG1YMin.Size = New System.Drawing.Size(100, 29)
        Me.tbG1YMin.TabIndex = 6
        '
        'tbG1XMax
        '
        Me.tbG1XMax.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG1XMax.Location = New System.Drawing.Point(76, 501)
        Me.tbG1XMax.Name = "tbG1XMax"
        Me.tbG1XMax.Size = New System.Drawing.Size(100, 29)
        Me.tbG1XMax.TabIndex = 11
        '
        'lblG1XMax
        '
        Me.lblG1XMax.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblG1XMax.Location = New System.Drawing.Point(3, 504)
        Me.lblG1XMax.Name = "lblG1XMax"
        Me.lblG1XMax.Size = New System.Drawing.Size(70, 20)
        Me.lblG1XMax.Text = "Max"
        '
        'tbG1XMin
        '
        Me.tbG1XMin.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG1XMin.Location = New System.Drawing.Point(76, 464)
        Me.tbG1XMin.Name = "tbG1XMin"
        Me.tbG1XMin.Size = New System.Drawing.Size(100, 29)
        Me.tbG1XMin.TabIndex = 10
        '
        'lblG1XMin
        '
        Me.lblG1XMin.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblG1XMin.Location = New System.Drawing.Point(3, 468)
        Me.lblG1XMin.Name = "lblG1XMin"
        Me.lblG1XMin.Size = New System.Drawing.Size(70, 20)
        Me.lblG1XMin.Text = "Min"
        '
        'lblG1XSpan
        '
        Me.lblG1XSpan.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblG1XSpan.Location = New System.Drawing.Point(3, 428)
        Me.lblG1XSpan.Name = "lblG1XSpan"
        Me.lblG1XSpan.Size = New System.Drawing.Size(70, 24)
        Me.lblG1XSpan.Text = "Span"
        '
        'tbG2XMax
        '
        Me.tbG2XMax.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG2XMax.Location = New System.Drawing.Point(325, 501)
        Me.tbG2XMax.Name = "tbG2XMax"
        Me.tbG2XMax.Size = New System.Drawing.Size(100, 29)
        Me.tbG2XMax.TabIndex = 18
        '
        'tbG2XMin
        '
        Me.tbG2XMin.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG2XMin.Location = New System.Drawing.Point(325, 464)
        Me.tbG2XMin.Name = "tbG2XMin"
        Me.tbG2XMin.Size = New System.Drawing.Size(100, 29)
        Me.tbG2XMin.TabIndex = 17
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitle.Location = New System.Drawing.Point(3, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(808, 33)
        Me.lblTitle.Text = "Set Graph"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tbG1XSpan
        '
        Me.tbG1XSpan.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG1XSpan.Location = New System.Drawing.Point(76, 426)
        Me.tbG1XSpan.Name = "tbG1XSpan"
        Me.tbG1XSpan.Size = New System.Drawing.Size(100, 29)
        Me.tbG1XSpan.TabIndex = 9
        '
        'tbG2XSpan
        '
        Me.tbG2XSpan.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG2XSpan.Location = New System.Drawing.Point(325, 426)
        Me.tbG2XSpan.Name = "tbG2XSpan"
        Me.tbG2XSpan.Size = New System.Drawing.Size(100, 29)
        Me.tbG2XSpan.TabIndex = 16
        '
        'tbG3XSpan
        '
        Me.tbG3XSpan.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG3XSpan.Location = New System.Drawing.Point(573, 426)
        Me.tbG3XSpan.Name = "tbG3XSpan"
        Me.tbG3XSpan.Size = New System.Drawing.Size(100, 29)
        Me.tbG3XSpan.TabIndex = 23
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.btn3)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Location = New System.Drawing.Point(817, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(202, 605)
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label4.Location = New System.Drawing.Point(5, 476)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(202, 34)
        Me.Label4.Text = "7>"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label4.Visible = False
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
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label7.Location = New System.Drawing.Point(5, 326)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(202, 34)
        Me.Label7.Text = "Clear>"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label8.Location = New System.Drawing.Point(5, 402)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(202, 34)
        Me.Label8.Text = "6>"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label8.Visible = False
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
        Me.btn3.Text = "+/->"
        Me.btn3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label11.Location = New System.Drawing.Point(5, 106)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(202, 34)
        Me.Label11.Text = "Accept>"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label12.Location = New System.Drawing.Point(6, 36)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(199, 34)
        Me.Label12.Text = "Cancel>"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SetGraphDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbG3XSpan)
        Me.Controls.Add(Me.tbG2XSpan)
        Me.Controls.Add(Me.tbG1XSpan)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.tbG2XMax)
        Me.Controls.Add(Me.tbG2XMin)
        Me.Controls.Add(Me.lblG1XSpan)
        Me.Controls.Add(Me.tbG1XMax)
        Me.Controls.Add(Me.lblG1XMax)
        Me.Controls.Add(Me.tbG1XMin)
        Me.Controls.Add(Me.lblG1XMin)
        Me.Controls.Add(Me.tbG1YMax)
        Me.Controls.Add(Me.tbG1YMin)
        Me.Controls.Add(Me.tbG3YMax)
        Me.Controls.Add(Me.lblG3YMax)
        Me.Controls.Add(Me.tbG3YMin)
        Me.Controls.Add(Me.lblG3YMin)
        Me.Controls.Add(Me.tbG2YMax)
        Me.Controls.Add(Me.tbG2YMin)
        Me.Controls.Add(Me.tbG3XMax)
        Me.Controls.Add(Me.tbG3XMin)
        Me.Controls.Add(Me.cbG2X)
        Me.Controls.Add(Me.cbG3X)
        Me.Controls.Add(Me.cbG3Y)
        Me.Controls.Add(Me.cbG2Y)
        Me.Controls.Add(Me.cbG1X)
        Me.Controls.Add(Me.cbG1Y)
        Me.Controls.Add(Me.lblG1X)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbVar4)
        Me.Controls.Add(Me.cbVar3)
        Me.Controls.Add(Me.cbVar2)
        Me.Controls.Add(Me.cbVar1)
        Me.Controls.Add(Me.lblVar4)
        Me.Controls.Add(Me.lblVar3)
        Me.Controls.Add(Me.lblVar2)
        Me.Controls.Add(Me.lblVar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetGraphDlg"
        Me.Text = "SetGraphDlg"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblVar1 As System.Windows.Forms.Label
    Friend WithEvents lblVar2 As System.Windows.Forms.Label
    Friend WithEvents lblVar3 As System.Windows.Forms.Label
    Friend WithEvents lblVar4 As System.Windows.Forms.Label
    Friend WithEvents cbVar1 As System.Windows.Forms.ComboBox
    Friend WithEvents cbVar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbVar3 As System.Windows.Forms.ComboBox
    Friend WithEvents cbVar4 As System.Windows.Forms.ComboBox
    Friend WithEvents cbG3X As System.Windows.Forms.ComboBox
    Friend WithEvents cbG3Y As System.Windows.Forms.ComboBox
    Friend WithEvents cbG2Y As System.Windows.Forms.ComboBox
    Friend WithEvents cbG1X As System.Windows.Forms.ComboBox
    Friend WithEvents cbG1Y As System.Windows.Forms.ComboBox
    Friend WithEvents lblG1X As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbG2X As System.Windows.Forms.ComboBox
    Friend WithEvents tbG3XMin As System.Windows.Forms.TextBox
    Friend WithEvents tbG3XMax As System.Windows.Forms.TextBox
    Friend WithEvents tbG2YMax As System.Windows.Forms.TextBox
    Friend WithEvents tbG2YMin As System.Windows.Forms.TextBox
    Friend WithEvents tbG3YMax As System.Windows.Forms.TextBox
    Friend WithEvents lblG3YMax As System.Windows.Forms.Label
    Friend WithEvents tbG3YMin As System.Windows.Forms.TextBox
    Friend WithEvents lblG3YMin As System.Windows.Forms.Label
    Friend WithEvents tbG1YMax As System.Windows.Forms.TextBox
    Friend WithEvents tbG1YMin As System.Windows.Forms.TextBox
    Friend WithEvents tbG1XMax As System.Windows.Forms.TextBox
    Friend WithEvents lblG1XMax As System.Windows.Forms.Label
    Friend WithEvents tbG1XMin As System.Windows.Forms.TextBox
    Friend WithEvents lblG1XMin As System.Windows.Forms.Label
    Friend WithEvents lblG1XSpan As System.Windows.Forms.Label
    Friend WithEvents tbG2XMax As System.Windows.Forms.TextBox
    Friend WithEvents tbG2XMin As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbG1XSpan As System.Windows.Forms.TextBox
    Friend WithEvents tbG2XSpan As System.Windows.Forms.TextBox
    Friend WithEvents tbG3XSpan As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btn3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
