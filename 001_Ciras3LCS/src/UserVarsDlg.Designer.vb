<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserVarsDlg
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
        Me.btn1 = New System.Windows.Forms.Label()
        Me.btn2 = New System.Windows.Forms.Label()
        Me.btn3 = New System.Windows.Forms.Label()
        Me.btn4 = New System.Windows.Forms.Label()
        Me.btn8 = New System.Windows.Forms.Label()
        Me.pnlNumerics = New System.Windows.Forms.Panel()
        Me.lblNumerics = New System.Windows.Forms.Label()
        Me.lblVar1 = New System.Windows.Forms.Label()
        Me.lblVar2 = New System.Windows.Forms.Label()
        Me.lblVar3 = New System.Windows.Forms.Label()
        Me.lblVar4 = New System.Windows.Forms.Label()
        Me.lblVar5 = New System.Windows.Forms.Label()
        Me.cbVar1 = New System.Windows.Forms.ComboBox()
        Me.cbVar2 = New System.Windows.Forms.ComboBox()
        Me.cbVar3 = New System.Windows.Forms.ComboBox()
        Me.cbVar4 = New System.Windows.Forms.ComboBox()
        Me.cbVar5 = New System.Windows.Forms.ComboBox()
        Me.pnlGraph = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbG3X = New System.Windows.Forms.ComboBox()
        Me.cbG3Y = New System.Windows.Forms.ComboBox()
        Me.cbG2Y = New System.Windows.Forms.ComboBox()
        Me.cbG1X = New System.Windows.Forms.ComboBox()
        Me.cbG1Y = New System.Windows.Forms.ComboBox()
        Me.lblG1X = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbG2X = New System.Windows.Forms.ComboBox()
        Me.tbG3XMin = New System.Windows.Forms.TextBox()
        Me.tbG3XMax = New System.Windows.Forms.TextBox()
        Me.tbG2YMax = New System.Windows.Forms.TextBox()
        Me.tbG2YMin = New System.Windows.Forms.TextBox()
        Me.tbG3YMax = New System.Windows.Forms.TextBox()
        Me.lblG3YMax = New System.Windows.Forms.Label()
        Me.tbG3YMin = New System.Windows.Forms.TextBox()
        Me.lblG3YMin = New System.Windows.Forms.Label()
        Me.tbG1YMax = New System.Windows.Forms.TextBox()
        Me.tbG1YMin = New System.Windows.Forms.TextBox()
        Me.tbG1XMax = New System.Windows.Forms.TextBox()
        Me.lblG1XMax = New System.Windows.Forms.Label()
        Me.tbG1XMin = New System.Windows.Forms.TextBox()
        Me.lblG1XMin = New System.Windows.Forms.Label()
        Me.lblG1XSpan = New System.Windows.Forms.Label()
        Me.tbG2XMax = New System.Windows.Forms.TextBox()
        Me.tbG2XMin = New System.Windows.Forms.TextBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.tbG1XSpan = New System.Windows.Forms.TextBox()
        Me.tbG2XSpan = New System.Windows.Forms.TextBox()
        Me.tbG3XSpan = New System.Windows.Forms.TextBox()
        Me.btn5 = New System.Windows.Forms.Label()
        Me.btn6 = New System.Windows.Forms.Label()
        Me.btn7 = New System.Windows.Forms.Label()
        Me.pnlNumerics.SuspendLayout()
        Me.pnlGraph.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn1
        '
        Me.btn1.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.btn1.Location = New System.Drawing.Point(835, 32)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(182, 27)
        Me.btn1.Text = "Cancel--->"
        Me.btn1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn2
        '
        Me.btn2.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.btn2.Location = New System.Drawing.Point(835, 97)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(182, 27)
        Me.btn2.Text = "Accept--->"
        Me.btn2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn3
        '
        Me.btn3.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.btn3.Location = New System.Drawing.Point(835, 172)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(182, 27)
        Me.btn3.Text = "Change Sign-->"
        Me.btn3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn4
        '
        Me.btn4.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.btn4.Location = New System.Drawing.Point(835, 241)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(182, 27)
        Me.btn4.Text = "Expand List--->"
        Me.btn4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn8
        '
        Me.btn8.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.btn8.Location = New System.Drawing.Point(838, 539)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(182, 27)
        Me.btn8.Text = "Help--->"
        Me.btn8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlNumerics
        '
        Me.pnlNumerics.BackColor = System.Drawing.Color.Bisque
        Me.pnlNumerics.Controls.Add(Me.lblNumerics)
        Me.pnlNumerics.Location = New System.Drawing.Point(3, 28)
        Me.pnlNumerics.Name = "pnlNumerics"
        Me.pnlNumerics.Size = New System.Drawing.Size(826, 20)
        '
        'lblNumerics
        '
        Me.lblNumerics.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.lblNumerics.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblNumerics.Location = New System.Drawing.Point(0, 0)
        Me.lblNumerics.Name = "lblNumerics"
        Me.lblNumerics.Size = New System.Drawing.Size(201, 20)
        Me.lblNumerics.Text = "Variables"
        '
        'lblVar1
        '
        Me.lblVar1.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.lblVar1.Location = New System.Drawing.Point(3, 53)
        Me.lblVar1.Name = "lblVar1"
        Me.lblVar1.Size = New System.Drawing.Size(193, 20)
        Me.lblVar1.Text = "Variable 1"
        Me.lblVar1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVar2
        '
        Me.lblVar2.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.lblVar2.Location = New System.Drawing.Point(3, 87)
        Me.lblVar2.Name = "lblVar2"
        Me.lblVar2.Size = New System.Drawing.Size(193, 20)
        Me.lblVar2.Text = "Variable 2"
        Me.lblVar2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVar3
        '
        Me.lblVar3.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.lblVar3.Location = New System.Drawing.Point(3, 121)
        Me.lblVar3.Name = "lblVar3"
        Me.lblVar3.Size = New System.Drawing.Size(193, 20)
        Me.lblVar3.Text = "Variable 3"
        Me.lblVar3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVar4
        '
        Me.lblVar4.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.lblVar4.Location = New System.Drawing.Point(3, 155)
        Me.lblVar4.Name = "lblVar4"
        Me.lblVar4.Size = New System.Drawing.Size(193, 20)
        Me.lblVar4.Text = "Variable 4"
        Me.lblVar4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVar5
        '
        Me.lblVar5.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.lblVar5.Location = New System.Drawing.Point(3, 189)
        Me.lblVar5.Name = "lblVar5"
        Me.lblVar5.Size = New System.Drawing.Size(193, 20)
        Me.lblVar5.Text = "Variable 5"
        Me.lblVar5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbVar1
        '
        Me.cbVar1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbVar1.Location = New System.Drawing.Point(202, 49)
        Me.cbVar1.Name = "cbVar1"
        Me.cbVar1.Size = New System.Drawing.Size(247, 29)
        Me.cbVar1.TabIndex = 0
        '
        'cbVar2
        '
        Me.cbVar2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbVar2.Location = New System.Drawing.Point(202, 83)
        Me.cbVar2.Name = "cbVar2"
        Me.cbVar2.Size = New System.Drawing.Size(247, 29)
        Me.cbVar2.TabIndex = 1
        '
        'cbVar3
        '
        Me.cbVar3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbVar3.Location = New System.Drawing.Point(202, 117)
        Me.cbVar3.Name = "cbVar3"
        Me.cbVar3.Size = New System.Drawing.Size(247, 29)
        Me.cbVar3.TabIndex = 2
        '
        'cbVar4
        '
        Me.cbVar4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbVar4.Location = New System.Drawing.Point(202, 151)
        Me.cbVar4.Name = "cbVar4"
        Me.cbVar4.Size = New System.Drawing.Size(247, 29)
        Me.cbVar4.TabIndex = 3
        '
        'cbVar5
        '
        Me.cbVar5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbVar5.Location = New System.Drawing.Point(202, 185)
        Me.cbVar5.Name = "cbVar5"
        Me.cbVar5.Size = New System.Drawing.Size(247, 29)
        Me.cbVar5.TabIndex = 4
        '
        'pnlGraph
        '
        Me.pnlGraph.BackColor = System.Drawing.Color.Bisque
        Me.pnlGraph.Controls.Add(Me.Label3)
        Me.pnlGraph.Controls.Add(Me.Label2)
        Me.pnlGraph.Controls.Add(Me.Label1)
        Me.pnlGraph.Location = New System.Drawing.Point(3, 223)
        Me.pnlGraph.Name = "pnlGraph"
        Me.pnlGraph.Size = New System.Drawing.Size(826, 26)
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Location = New System.Drawing.Point(592, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 24)
        Me.Label3.Text = "Graph3"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(347, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 24)
        Me.Label2.Text = "Graph2"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(95, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 24)
        Me.Label1.Text = "Graph1"
        '
        'cbG3X
        '
        Me.cbG3X.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbG3X.Location = New System.Drawing.Point(595, 375)
        Me.cbG3X.Name = "cbG3X"
        Me.cbG3X.Size = New System.Drawing.Size(186, 29)
        Me.cbG3X.TabIndex = 22
        '
        'cbG3Y
        '
        Me.cbG3Y.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbG3Y.Location = New System.Drawing.Point(595, 253)
        Me.cbG3Y.Name = "cbG3Y"
        Me.cbG3Y.Size = New System.Drawing.Size(234, 29)
        Me.cbG3Y.TabIndex = 19
        '
        'cbG2Y
        '
        Me.cbG2Y.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbG2Y.Location = New System.Drawing.Point(347, 253)
        Me.cbG2Y.Name = "cbG2Y"
        Me.cbG2Y.Size = New System.Drawing.Size(240, 29)
        Me.cbG2Y.TabIndex = 12
        '
        'cbG1X
        '
        Me.cbG1X.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbG1X.Location = New System.Drawing.Point(98, 375)
        Me.cbG1X.Name = "cbG1X"
        Me.cbG1X.Size = New System.Drawing.Size(186, 29)
        Me.cbG1X.TabIndex = 8
        '
        'cbG1Y
        '
        Me.cbG1Y.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbG1Y.Location = New System.Drawing.Point(98, 253)
        Me.cbG1Y.Name = "cbG1Y"
        Me.cbG1Y.Size = New System.Drawing.Size(240, 29)
        Me.cbG1Y.TabIndex = 5
        '
        'lblG1X
        '
        Me.lblG1X.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.lblG1X.Location = New System.Drawing.Point(3, 379)
        Me.lblG1X.Name = "lblG1X"
        Me.lblG1X.Size = New System.Drawing.Size(89, 20)
        Me.lblG1X.Text = "X Axis"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.Label5.Location = New System.Drawing.Point(3, 257)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 20)
        Me.Label5.Text = "Y Axis"
        '
        'cbG2X
        '
        Me.cbG2X.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbG2X.Location = New System.Drawing.Point(347, 375)
        Me.cbG2X.Name = "cbG2X"
        Me.cbG2X.Size = New System.Drawing.Size(186, 29)
        Me.cbG2X.TabIndex = 15
        '
        'tbG3XMin
        '
        Me.tbG3XMin.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG3XMin.Location = New System.Drawing.Point(595, 445)
        Me.tbG3XMin.Name = "tbG3XMin"
        Me.tbG3XMin.Size = New System.Drawing.Size(100, 29)
        Me.tbG3XMin.TabIndex = 24
        '
        'tbG3XMax
        '
        Me.tbG3XMax.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG3XMax.Location = New System.Drawing.Point(595, 480)
        Me.tbG3XMax.Name = "tbG3XMax"
        Me.tbG3XMax.Size = New System.Drawing.Size(100, 29)
        Me.tbG3XMax.TabIndex = 25
        '
        'tbG2YMax
        '
        Me.tbG2YMax.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG2YMax.Location = New System.Drawing.Point(347, 329)
        Me.tbG2YMax.Name = "tbG2YMax"
        Me.tbG2YMax.Size = New System.Drawing.Size(100, 29)
        Me.tbG2YMax.TabIndex = 14
        '
        'tbG2YMin
        '
        Me.tbG2YMin.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG2YMin.Location = New System.Drawing.Point(347, 294)
        Me.tbG2YMin.Name = "tbG2YMin"
        Me.tbG2YMin.Size = New System.Drawing.Size(100, 29)
        Me.tbG2YMin.TabIndex = 13
        '
        'tbG3YMax
        '
        Me.tbG3YMax.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG3YMax.Location = New System.Drawing.Point(595, 329)
        Me.tbG3YMax.Name = "tbG3YMax"
        Me.tbG3YMax.Size = New System.Drawing.Size(100, 29)
        Me.tbG3YMax.TabIndex = 21
        '
        'lblG3YMax
        '
        Me.lblG3YMax.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.lblG3YMax.Location = New System.Drawing.Point(3, 333)
        Me.lblG3YMax.Name = "lblG3YMax"
        Me.lblG3YMax.Size = New System.Drawing.Size(70, 20)
        Me.lblG3YMax.Text = "Max"
        '
        'tbG3YMin
        '
        Me.tbG3YMin.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG3YMin.Location = New System.Drawing.Point(595, 294)
        Me.tbG3YMin.Name = "tbG3YMin"
        Me.tbG3YMin.Size = New System.Drawing.Size(100, 29)
        Me.tbG3YMin.TabIndex = 20
        '
        'lblG3YMin
        '
        Me.lblG3YMin.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.lblG3YMin.Location = New System.Drawing.Point(3, 294)
        Me.lblG3YMin.Name = "lblG3YMin"
        Me.lblG3YMin.Size = New System.Drawing.Size(70, 20)
        Me.lblG3YMin.Text = "Min"
        '
        'tbG1YMax
        '
        Me.tbG1YMax.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG1YMax.Location = New System.Drawing.Point(98, 329)
        Me.tbG1YMax.Name = "tbG1YMax"
        Me.tbG1YMax.Size = New System.Drawing.Size(100, 29)
        Me.tbG1YMax.TabIndex = 7
        '
        'tbG1YMin
        '
        Me.tbG1YMin.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG1YMin.Location = New System.Drawing.Point(98, 294)
        Me.tbG1YMin.Name = "tbG1YMin"
        Me.tbG1YMin.Size = New System.Drawing.Size(100, 29)
        Me.tbG1YMin.TabIndex = 6
        '
        'tbG1XMax
        '
        Me.tbG1XMax.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG1XMax.Location = New System.Drawing.Point(98, 480)
        Me.tbG1XMax.Name = "tbG1XMax"
        Me.tbG1XMax.Size = New System.Drawing.Size(100, 29)
        Me.tbG1XMax.TabIndex = 11
        '
        'lblG1XMax
        '
        Me.lblG1XMax.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.lblG1XMax.Location = New System.Drawing.Point(3, 484)
        Me.lblG1XMax.Name = "lblG1XMax"
        Me.lblG1XMax.Size = New System.Drawing.Size(70, 20)
        Me.lblG1XMax.Text = "Max"
        '
        'tbG1XMin
        '
        Me.tbG1XMin.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG1XMin.Location = New System.Drawing.Point(98, 445)
        Me.tbG1XMin.Name = "tbG1XMin"
        Me.tbG1XMin.Size = New System.Drawing.Size(100, 29)
        Me.tbG1XMin.TabIndex = 10
        '
        'lblG1XMin
        '
        Me.lblG1XMin.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.lblG1XMin.Location = New System.Drawing.Point(3, 449)
        Me.lblG1XMin.Name = "lblG1XMin"
        Me.lblG1XMin.Size = New System.Drawing.Size(70, 20)
        Me.lblG1XMin.Text = "Min"
        '
        'lblG1XSpan
        '
        Me.lblG1XSpan.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.lblG1XSpan.Location = New System.Drawing.Point(3, 412)
        Me.lblG1XSpan.Name = "lblG1XSpan"
        Me.lblG1XSpan.Size = New System.Drawing.Size(70, 24)
        Me.lblG1XSpan.Text = "Span"
        '
        'tbG2XMax
        '
        Me.tbG2XMax.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG2XMax.Location = New System.Drawing.Point(347, 480)
        Me.tbG2XMax.Name = "tbG2XMax"
        Me.tbG2XMax.Size = New System.Drawing.Size(100, 29)
        Me.tbG2XMax.TabIndex = 18
        '
        'tbG2XMin
        '
        Me.tbG2XMin.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG2XMin.Location = New System.Drawing.Point(347, 445)
        Me.tbG2XMin.Name = "tbG2XMin"
        Me.tbG2XMin.Size = New System.Drawing.Size(100, 29)
        Me.tbG2XMin.TabIndex = 17
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTitle.Location = New System.Drawing.Point(3, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(826, 24)
        Me.lblTitle.Text = "Graph Set"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tbG1XSpan
        '
        Me.tbG1XSpan.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG1XSpan.Location = New System.Drawing.Point(98, 409)
        Me.tbG1XSpan.Name = "tbG1XSpan"
        Me.tbG1XSpan.Size = New System.Drawing.Size(100, 29)
        Me.tbG1XSpan.TabIndex = 9
        '
        'tbG2XSpan
        '
        Me.tbG2XSpan.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG2XSpan.Location = New System.Drawing.Point(347, 409)
        Me.tbG2XSpan.Name = "tbG2XSpan"
        Me.tbG2XSpan.Size = New System.Drawing.Size(100, 29)
        Me.tbG2XSpan.TabIndex = 16
        '
        'tbG3XSpan
        '
        Me.tbG3XSpan.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbG3XSpan.Location = New System.Drawing.Point(595, 409)
        Me.tbG3XSpan.Name = "tbG3XSpan"
        Me.tbG3XSpan.Size = New System.Drawing.Size(100, 29)
        Me.tbG3XSpan.TabIndex = 23
        '
        'btn5
        '
        Me.btn5.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.btn5.Location = New System.Drawing.Point(835, 313)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(182, 27)
        Me.btn5.Text = "Clear--->"
        Me.btn5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn6
        '
        Me.btn6.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.btn6.Location = New System.Drawing.Point(835, 393)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(182, 27)
        Me.btn6.Text = "6--->"
        Me.btn6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn6.Visible = False
        '
        'btn7
        '
        Me.btn7.Font = New System.Drawing.Font("Verdana", 14.0!, CType((System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))
        Me.btn7.Location = New System.Drawing.Point(835, 467)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(182, 27)
        Me.btn7.Text = "7--->"
        Me.btn7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn7.Visible = False
        '
        'UserVarsDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn5)
        Me.Controls.Add(Me.btn6)
        Me.Controls.Add(Me.btn7)
        Me.Controls.Add(Me.btn4)
        Me.Controls.Add(Me.tbG3XSpan)
        Me.Controls.Add(Me.tbG2XSpan)
        Me.Controls.Add(Me.tbG1XSpan)
        Me.Controls.Add(Me.btn3)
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
        Me.Controls.Add(Me.pnlGraph)
        Me.Controls.Add(Me.cbVar5)
        Me.Controls.Add(Me.cbVar4)
        Me.Controls.Add(Me.cbVar3)
        Me.Controls.Add(Me.cbVar2)
        Me.Controls.Add(Me.cbVar1)
        Me.Controls.Add(Me.lblVar5)
        Me.Controls.Add(Me.lblVar4)
        Me.Controls.Add(Me.lblVar3)
        Me.Controls.Add(Me.lblVar2)
        Me.Controls.Add(Me.lblVar1)
        Me.Controls.Add(Me.pnlNumerics)
        Me.Controls.Add(Me.btn8)
        Me.Controls.Add(Me.btn2)
        Me.Controls.Add(Me.btn1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UserVarsDlg"
        Me.Text = "UserVarsDlg"
        Me.TopMost = True
        Me.pnlNumerics.ResumeLayout(False)
        Me.pnlGraph.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn1 As System.Windows.Forms.Label
    Friend WithEvents btn2 As System.Windows.Forms.Label
    Friend WithEvents btn3 As System.Windows.Forms.Label
    Friend WithEvents btn4 As System.Windows.Forms.Label
    Friend WithEvents btn8 As System.Windows.Forms.Label
    Friend WithEvents pnlNumerics As System.Windows.Forms.Panel
    Friend WithEvents lblNumerics As System.Windows.Forms.Label
    Friend WithEvents lblVar1 As System.Windows.Forms.Label
    Friend WithEvents lblVar2 As System.Windows.Forms.Label
    Friend WithEvents lblVar3 As System.Windows.Forms.Label
    Friend WithEvents lblVar4 As System.Windows.Forms.Label
    Friend WithEvents lblVar5 As System.Windows.Forms.Label
    Friend WithEvents cbVar1 As System.Windows.Forms.ComboBox
    Friend WithEvents cbVar2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbVar3 As System.Windows.Forms.ComboBox
    Friend WithEvents cbVar4 As System.Windows.Forms.ComboBox
    Friend WithEvents cbVar5 As System.Windows.Forms.ComboBox
    Friend WithEvents pnlGraph As System.Windows.Forms.Panel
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
    Friend WithEvents btn5 As System.Windows.Forms.Label
    Friend WithEvents btn6 As System.Windows.Forms.Label
    Friend WithEvents btn7 As System.Windows.Forms.Label
End Class
