<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewSavedDlg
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
        Me.btnF3 = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.rbStorageCard = New System.Windows.Forms.RadioButton
        Me.rbUI = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbFiles = New System.Windows.Forms.ComboBox
        Me.mDataGrid1 = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.dgtbcRecType = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcTime = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcCO2r = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcCO2a = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcCO2d = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcH2Or = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcH2Oa = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcH2Od = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcPARi = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcPARe = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcRed = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcGreen = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcBlue = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcWhite = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcTamb = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcTcuv = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcTleaf = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcAleaf = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcFlow = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcPatm = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcRH = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcCi = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbc_gs = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcVPD = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcA = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcE = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcWUE = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcStatus = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcFo = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcFm = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcFv = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcFvFm = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcFmP = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcFs = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcphiPSII = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcFoP = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcFvP = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcFvPFmP = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcJ = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbc_qP = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbc_qNP = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcNPQ = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbc_qL = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcphiNO = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcphiNPQK = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcphifD = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcphiNPQG = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcdeltaTime = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcdeltaCO2 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcdeltaH2O = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcTch = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcTsoil = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcFCO2l = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcFCO2q = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcEsoil = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcAcan = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcEcan = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcCO2Max = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcTimeMax = New System.Windows.Forms.DataGridTextBoxColumn
        Me.dgtbcTsurface = New System.Windows.Forms.DataGridTextBoxColumn
        Me.mPanel1 = New System.Windows.Forms.Panel
        Me.cbXaxis = New System.Windows.Forms.ComboBox
        Me.cbYaxis = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.m_mwGraph = New Mooseworks.Trend.TrendGraph
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btn7 = New System.Windows.Forms.Label
        Me.btn8 = New System.Windows.Forms.Label
        Me.btn5 = New System.Windows.Forms.Label
        Me.btn6 = New System.Windows.Forms.Label
        Me.btn4 = New System.Windows.Forms.Label
        Me.btn3 = New System.Windows.Forms.Label
        Me.btnF2 = New System.Windows.Forms.Label
        Me.btnF1 = New System.Windows.Forms.Label
        Me.mPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnF3
        '
        Me.btnF3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnF3.Location = New System.Drawing.Point(833, 172)
        Me.btnF3.Name = "btnF3"
        Me.btnF3.Size = New System.Drawing.Size(182, 27)
        Me.btnF3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF3.Visible = False
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitle.Location = New System.Drawing.Point(3, 3)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(822, 27)
        Me.lblTitle.Text = "View Saved Data"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(19, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(169, 24)
        Me.Label2.Text = "Data File Folder"
        '
        'rbStorageCard
        '
        Me.rbStorageCard.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbStorageCard.Location = New System.Drawing.Point(451, 43)
        Me.rbStorageCard.Name = "rbStorageCard"
        Me.rbStorageCard.Size = New System.Drawing.Size(200, 24)
        Me.rbStorageCard.TabIndex = 1
        Me.rbStorageCard.TabStop = False
        Me.rbStorageCard.Text = "USB Flash Drive"
        '
        'rbUI
        '
        Me.rbUI.Checked = True
        Me.rbUI.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbUI.Location = New System.Drawing.Point(216, 43)
        Me.rbUI.Name = "rbUI"
        Me.rbUI.Size = New System.Drawing.Size(199, 24)
        Me.rbUI.TabIndex = 0
        Me.rbUI.Text = "Internal Memory"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(19, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 24)
        Me.Label1.Text = "File"
        '
        'cbFiles
        '
        Me.cbFiles.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbFiles.Location = New System.Drawing.Point(76, 71)
        Me.cbFiles.Name = "cbFiles"
        Me.cbFiles.Size = New System.Drawing.Size(724, 29)
        Me.cbFiles.TabIndex = 2
        '
        'mDataGrid1
        '
        Me.mDataGrid1.BackgroundColor = System.Drawing.Color.White
        Me.mDataGrid1.Location = New System.Drawing.Point(19, 107)
        Me.mDataGrid1.Name = "mDataGrid1"
        Me.mDataGrid1.Size = New System.Drawing.Size(781, 200)
        Me.mDataGrid1.TabIndex = 3
        Me.mDataGrid1.TableStyles.Add(Me.DataGridTableStyle1)
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcRecType)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcTime)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcCO2r)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcCO2a)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcCO2d)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcH2Or)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcH2Oa)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcH2Od)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcPARi)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcPARe)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcRed)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcGreen)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcBlue)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcWhite)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcTamb)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcTcuv)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcTleaf)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcAleaf)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcFlow)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcPatm)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcRH)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcCi)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbc_gs)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcVPD)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcA)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcE)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcWUE)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcStatus)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcFo)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcFm)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcFv)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcFvFm)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcFmP)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcFs)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcphiPSII)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcFoP)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcFvP)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcFvPFmP)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcJ)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbc_qP)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbc_qNP)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcNPQ)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbc_qL)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcphiNO)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcphiNPQK)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcphifD)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcphiNPQG)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcdeltaTime)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcdeltaCO2)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcdeltaH2O)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcTch)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcTsoil)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcFCO2l)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcFCO2q)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcEsoil)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcAcan)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcEcan)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcCO2Max)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcTimeMax)
        Me.DataGridTableStyle1.GridColumnStyles.Add(Me.dgtbcTsurface)
        Me.DataGridTableStyle1.MappingName = "Ciras3DataRecord"
        '
        'dgtbcRecType
        '
        Me.dgtbcRecType.Format = ""
        Me.dgtbcRecType.FormatInfo = Nothing
        Me.dgtbcRecType.HeaderText = "Type"
        Me.dgtbcRecType.MappingName = "RecType"
        Me.dgtbcRecType.Width = 25
        '
        'dgtbcTime
        '
        Me.dgtbcTime.Format = ""
        Me.dgtbcTime.FormatInfo = Nothing
        Me.dgtbcTime.HeaderText = "Time"
        Me.dgtbcTime.MappingName = "Time"
        Me.dgtbcTime.NullText = "00/00/00"
        Me.dgtbcTime.Width = 120
        '
        'dgtbcCO2r
        '
        Me.dgtbcCO2r.Format = ""
        Me.dgtbcCO2r.FormatInfo = Nothing
        Me.dgtbcCO2r.HeaderText = "CO2r"
        Me.dgtbcCO2r.MappingName = "CO2r"
        Me.dgtbcCO2r.Width = 40
        '
        'dgtbcCO2a
        '
        Me.dgtbcCO2a.Format = ""
        Me.dgtbcCO2a.FormatInfo = Nothing
        Me.dgtbcCO2a.HeaderText = "CO2a"
        Me.dgtbcCO2a.MappingName = "CO2a"
        Me.dgtbcCO2a.Width = 40
        '
        'dgtbcCO2d
        '
        Me.dgtbcCO2d.Format = ""
        Me.dgtbcCO2d.FormatInfo = Nothing
        Me.dgtbcCO2d.HeaderText = "CO2d"
        Me.dgtbcCO2d.MappingName = "CO2d"
        Me.dgtbcCO2d.Width = 40
        '
        'dgtbcH2Or
        '
        Me.dgtbcH2Or.Format = ""
        Me.dgtbcH2Or.FormatInfo = Nothing
        Me.dgtbcH2Or.HeaderText = "H2Or"
        Me.dgtbcH2Or.MappingName = "H2Or"
        Me.dgtbcH2Or.Width = 40
        '
        'dgtbcH2Oa
        '
        Me.dgtbcH2Oa.Format = ""
        Me.dgtbcH2Oa.FormatInfo = Nothing
        Me.dgtbcH2Oa.HeaderText = "H2Oa"
        Me.dgtbcH2Oa.MappingName = "H2Oa"
        Me.dgtbcH2Oa.Width = 40
        '
        'dgtbcH2Od
        '
        Me.dgtbcH2Od.Format = ""
        Me.dgtbcH2Od.FormatInfo = Nothing
        Me.dgtbcH2Od.HeaderText = "H2Od"
        Me.dgtbcH2Od.MappingName = "H2Od"
        Me.dgtbcH2Od.Width = 40
        '
        'dgtbcPARi
        '
        Me.dgtbcPARi.Format = ""
        Me.dgtbcPARi.FormatInfo = Nothing
        Me.dgtbcPARi.HeaderText = "PARi"
        Me.dgtbcPARi.MappingName = "PARi"
        Me.dgtbcPARi.Width = 40
        '
        'dgtbcPARe
        '
        Me.dgtbcPARe.Format = ""
        Me.dgtbcPARe.FormatInfo = Nothing
        Me.dgtbcPARe.HeaderText = "PARe"
        Me.dgtbcPARe.MappingName = "PARe"
        '
        'dgtbcRed
        '
        Me.dgtbcRed.Format = ""
        Me.dgtbcRed.FormatInfo = Nothing
        Me.dgtbcRed.HeaderText = "Red%"
        Me.dgtbcRed.MappingName = "Red"
        Me.dgtbcRed.Width = 35
        '
        'dgtbcGreen
        '
        Me.dgtbcGreen.Format = ""
        Me.dgtbcGreen.FormatInfo = Nothing
        Me.dgtbcGreen.HeaderText = "Green%"
        Me.dgtbcGreen.MappingName = "Green"
        Me.dgtbcGreen.Width = 40
        '
        'dgtbcBlue
        '
        Me.dgtbcBlue.Format = ""
        Me.dgtbcBlue.FormatInfo = Nothing
        Me.dgtbcBlue.HeaderText = "Blue%"
        Me.dgtbcBlue.MappingName = "Blue"
        Me.dgtbcBlue.Width = 35
        '
        'dgtbcWhite
        '
        Me.dgtbcWhite.Format = ""
        Me.dgtbcWhite.FormatInfo = Nothing
        Me.dgtbcWhite.HeaderText = "White%"
        Me.dgtbcWhite.MappingName = "White"
        Me.dgtbcWhite.Width = 40
        '
        'dgtbcTamb
        '
        Me.dgtbcTamb.Format = ""
        Me.dgtbcTamb.FormatInfo = Nothing
        Me.dgtbcTamb.HeaderText = "Tamb"
        Me.dgtbcTamb.MappingName = "Tamb"
        '
        'dgtbcTcuv
        '
        Me.dgtbcTcuv.Format = ""
        Me.dgtbcTcuv.FormatInfo = Nothing
        Me.dgtbcTcuv.HeaderText = "Tcuv"
        Me.dgtbcTcuv.MappingName = "Tcuv"
        Me.dgtbcTcuv.Width = 30
        '
        'dgtbcTleaf
        '
        Me.dgtbcTleaf.Format = ""
        Me.dgtbcTleaf.FormatInfo = Nothing
        Me.dgtbcTleaf.HeaderText = "Tleaf"
        Me.dgtbcTleaf.MappingName = "Tleaf"
        Me.dgtbcTleaf.Width = 40
        '
        'dgtbcAleaf
        '
        Me.dgtbcAleaf.Format = ""
        Me.dgtbcAleaf.FormatInfo = Nothing
        Me.dgtbcAleaf.HeaderText = "LeafArea"
        Me.dgtbcAleaf.MappingName = "Aleaf"
        Me.dgtbcAleaf.Width = 40
        '
        'dgtbcFlow
        '
        Me.dgtbcFlow.Format = ""
        Me.dgtbcFlow.FormatInfo = Nothing
        Me.dgtbcFlow.HeaderText = "Flow"
        Me.dgtbcFlow.MappingName = "Flow"
        Me.dgtbcFlow.Width = 40
        '
        'dgtbcPatm
        '
        Me.dgtbcPatm.Format = ""
        Me.dgtbcPatm.FormatInfo = Nothing
        Me.dgtbcPatm.HeaderText = "Patm"
        Me.dgtbcPatm.MappingName = "Patm"
        Me.dgtbcPatm.Width = 40
        '
        'dgtbcRH
        '
        Me.dgtbcRH.Format = ""
        Me.dgtbcRH.FormatInfo = Nothing
        Me.dgtbcRH.HeaderText = "RH"
        Me.dgtbcRH.MappingName = "RH"
        '
        'dgtbcCi
        '
        Me.dgtbcCi.Format = ""
        Me.dgtbcCi.FormatInfo = Nothing
        Me.dgtbcCi.HeaderText = "Ci"
        Me.dgtbcCi.MappingName = "Ci"
        '
        'dgtbc_gs
        '
        Me.dgtbc_gs.Format = ""
        Me.dgtbc_gs.FormatInfo = Nothing
        Me.dgtbc_gs.HeaderText = "gs"
        Me.dgtbc_gs.MappingName = "gs"
        Me.dgtbc_gs.Width = 30
        '
        'dgtbcVPD
        '
        Me.dgtbcVPD.Format = ""
        Me.dgtbcVPD.FormatInfo = Nothing
        Me.dgtbcVPD.HeaderText = "VPD"
        Me.dgtbcVPD.MappingName = "VPD"
        '
        'dgtbcA
        '
        Me.dgtbcA.Format = ""
        Me.dgtbcA.FormatInfo = Nothing
        Me.dgtbcA.HeaderText = "A"
        Me.dgtbcA.MappingName = "A"
        Me.dgtbcA.Width = 30
        '
        'dgtbcE
        '
        Me.dgtbcE.Format = ""
        Me.dgtbcE.FormatInfo = Nothing
        Me.dgtbcE.HeaderText = "E"
        Me.dgtbcE.MappingName = "E"
        Me.dgtbcE.Width = 30
        '
        'dgtbcWUE
        '
        Me.dgtbcWUE.Format = ""
        Me.dgtbcWUE.FormatInfo = Nothing
        Me.dgtbcWUE.HeaderText = "WUE"
        Me.dgtbcWUE.MappingName = "WUE"
        Me.dgtbcWUE.Width = 40
        '
        'dgtbcStatus
        '
        Me.dgtbcStatus.Format = ""
        Me.dgtbcStatus.FormatInfo = Nothing
        Me.dgtbcStatus.HeaderText = "Status"
        Me.dgtbcStatus.MappingName = "Status"
        Me.dgtbcStatus.Width = 70
        '
        'dgtbcFo
        '
        Me.dgtbcFo.Format = ""
        Me.dgtbcFo.FormatInfo = Nothing
        Me.dgtbcFo.HeaderText = "Fo"
        Me.dgtbcFo.MappingName = "Fo"
        '
        'dgtbcFm
        '
        Me.dgtbcFm.Format = ""
        Me.dgtbcFm.FormatInfo = Nothing
        Me.dgtbcFm.HeaderText = "Fm"
        Me.dgtbcFm.MappingName = "Fm"
        '
        'dgtbcFv
        '
        Me.dgtbcFv.Format = ""
        Me.dgtbcFv.FormatInfo = Nothing
        Me.dgtbcFv.HeaderText = "Fv"
        Me.dgtbcFv.MappingName = "Fv"
        '
        'dgtbcFvFm
        '
        Me.dgtbcFvFm.Format = ""
        Me.dgtbcFvFm.FormatInfo = Nothing
        Me.dgtbcFvFm.HeaderText = "Fv/Fm"
        Me.dgtbcFvFm.MappingName = "FvFm"
        '
        'dgtbcFmP
        '
        Me.dgtbcFmP.Format = ""
        Me.dgtbcFmP.FormatInfo = Nothing
        Me.dgtbcFmP.HeaderText = "Fm'"
        Me.dgtbcFmP.MappingName = "FmP"
        '
        'dgtbcFs
        '
        Me.dgtbcFs.Format = ""
        Me.dgtbcFs.FormatInfo = Nothing
        Me.dgtbcFs.HeaderText = "Fs"
        Me.dgtbcFs.MappingName = "Fs"
        '
        'dgtbcphiPSII
        '
        Me.dgtbcphiPSII.Format = ""
        Me.dgtbcphiPSII.FormatInfo = Nothing
        Me.dgtbcphiPSII.HeaderText = "ΦPSII"
        Me.dgtbcphiPSII.MappingName = "phiPSII"
        '
        'dgtbcFoP
        '
        Me.dgtbcFoP.Format = ""
        Me.dgtbcFoP.FormatInfo = Nothing
        Me.dgtbcFoP.HeaderText = "Fo'"
        Me.dgtbcFoP.MappingName = "FoP"
        '
        'dgtbcFvP
        '
        Me.dgtbcFvP.Format = ""
        Me.dgtbcFvP.FormatInfo = Nothing
        Me.dgtbcFvP.HeaderText = "Fv'"
        Me.dgtbcFvP.MappingName = "FvP"
        '
        'dgtbcFvPFmP
        '
        Me.dgtbcFvPFmP.Format = ""
        Me.dgtbcFvPFmP.FormatInfo = Nothing
        Me.dgtbcFvPFmP.HeaderText = "Fv'/Fm'"
        Me.dgtbcFvPFmP.MappingName = "FvPFmP"
        '
        'dgtbcJ
        '
        Me.dgtbcJ.Format = ""
        Me.dgtbcJ.FormatInfo = Nothing
        Me.dgtbcJ.HeaderText = "J"
        Me.dgtbcJ.MappingName = "J"
        '
        'dgtbc_qP
        '
        Me.dgtbc_qP.Format = ""
        Me.dgtbc_qP.FormatInfo = Nothing
        Me.dgtbc_qP.HeaderText = "qP"
        Me.dgtbc_qP.MappingName = "qP"
        '
        'dgtbc_qNP
        '
        Me.dgtbc_qNP.Format = ""
        Me.dgtbc_qNP.FormatInfo = Nothing
        Me.dgtbc_qNP.HeaderText = "qNP"
        Me.dgtbc_qNP.MappingName = "qNP"
        '
        'dgtbcNPQ
        '
        Me.dgtbcNPQ.Format = ""
        Me.dgtbcNPQ.FormatInfo = Nothing
        Me.dgtbcNPQ.HeaderText = "NPQ"
        Me.dgtbcNPQ.MappingName = "NPQ"
        '
        'dgtbc_qL
        '
        Me.dgtbc_qL.Format = ""
        Me.dgtbc_qL.FormatInfo = Nothing
        Me.dgtbc_qL.HeaderText = "qL"
        Me.dgtbc_qL.MappingName = "qL"
        '
        'dgtbcphiNO
        '
        Me.dgtbcphiNO.Format = ""
        Me.dgtbcphiNO.FormatInfo = Nothing
        Me.dgtbcphiNO.HeaderText = "ΦNO"
        Me.dgtbcphiNO.MappingName = "phiNO"
        '
        'dgtbcphiNPQK
        '
        Me.dgtbcphiNPQK.Format = ""
        Me.dgtbcphiNPQK.FormatInfo = Nothing
        Me.dgtbcphiNPQK.HeaderText = "ΦNPQK"
        Me.dgtbcphiNPQK.MappingName = "phiNPQK"
        '
        'dgtbcphifD
        '
        Me.dgtbcphifD.Format = ""
        Me.dgtbcphifD.FormatInfo = Nothing
        Me.dgtbcphifD.HeaderText = "ΦfD"
        Me.dgtbcphifD.MappingName = "phifD"
        '
        'dgtbcphiNPQG
        '
        Me.dgtbcphiNPQG.Format = ""
        Me.dgtbcphiNPQG.FormatInfo = Nothing
        Me.dgtbcphiNPQG.HeaderText = "ΦNPQG"
        Me.dgtbcphiNPQG.MappingName = "phiNPQG"
        '
        'dgtbcdeltaTime
        '
        Me.dgtbcdeltaTime.Format = ""
        Me.dgtbcdeltaTime.FormatInfo = Nothing
        Me.dgtbcdeltaTime.HeaderText = "ΔTime"
        Me.dgtbcdeltaTime.MappingName = "deltaTime"
        Me.dgtbcdeltaTime.Width = 60
        '
        'dgtbcdeltaCO2
        '
        Me.dgtbcdeltaCO2.Format = ""
        Me.dgtbcdeltaCO2.FormatInfo = Nothing
        Me.dgtbcdeltaCO2.HeaderText = "ΔCO2"
        Me.dgtbcdeltaCO2.MappingName = "deltaCO2"
        Me.dgtbcdeltaCO2.Width = 55
        '
        'dgtbcdeltaH2O
        '
        Me.dgtbcdeltaH2O.Format = ""
        Me.dgtbcdeltaH2O.FormatInfo = Nothing
        Me.dgtbcdeltaH2O.HeaderText = "ΔH2O"
        Me.dgtbcdeltaH2O.MappingName = "deltaH2O"
        Me.dgtbcdeltaH2O.Width = 60
        '
        'dgtbcTch
        '
        Me.dgtbcTch.Format = ""
        Me.dgtbcTch.FormatInfo = Nothing
        Me.dgtbcTch.HeaderText = "Tch"
        Me.dgtbcTch.MappingName = "Tch"
        Me.dgtbcTch.Width = 40
        '
        'dgtbcTsoil
        '
        Me.dgtbcTsoil.Format = ""
        Me.dgtbcTsoil.FormatInfo = Nothing
        Me.dgtbcTsoil.HeaderText = "Tsoil"
        Me.dgtbcTsoil.MappingName = "Tsoil"
        Me.dgtbcTsoil.Width = 40
        '
        'dgtbcFCO2l
        '
        Me.dgtbcFCO2l.Format = ""
        Me.dgtbcFCO2l.FormatInfo = Nothing
        Me.dgtbcFCO2l.HeaderText = "FCO2L"
        Me.dgtbcFCO2l.MappingName = "FCO2l"
        '
        'dgtbcFCO2q
        '
        Me.dgtbcFCO2q.Format = ""
        Me.dgtbcFCO2q.FormatInfo = Nothing
        Me.dgtbcFCO2q.HeaderText = "FCO2Q"
        Me.dgtbcFCO2q.MappingName = "FCO2q"
        '
        'dgtbcEsoil
        '
        Me.dgtbcEsoil.Format = ""
        Me.dgtbcEsoil.FormatInfo = Nothing
        Me.dgtbcEsoil.HeaderText = "Esoil"
        Me.dgtbcEsoil.MappingName = "Esoil"
        '
        'dgtbcAcan
        '
        Me.dgtbcAcan.Format = ""
        Me.dgtbcAcan.FormatInfo = Nothing
        Me.dgtbcAcan.HeaderText = "Acan"
        Me.dgtbcAcan.MappingName = "Acan"
        '
        'dgtbcEcan
        '
        Me.dgtbcEcan.Format = ""
        Me.dgtbcEcan.FormatInfo = Nothing
        Me.dgtbcEcan.HeaderText = "Ecan"
        Me.dgtbcEcan.MappingName = "Ecan"
        '
        'dgtbcCO2Max
        '
        Me.dgtbcCO2Max.Format = ""
        Me.dgtbcCO2Max.FormatInfo = Nothing
        Me.dgtbcCO2Max.HeaderText = "CO2 Max"
        Me.dgtbcCO2Max.MappingName = "CO2Max"
        Me.dgtbcCO2Max.Width = 60
        '
        'dgtbcTimeMax
        '
        Me.dgtbcTimeMax.Format = ""
        Me.dgtbcTimeMax.FormatInfo = Nothing
        Me.dgtbcTimeMax.HeaderText = "Time Max"
        Me.dgtbcTimeMax.MappingName = "TimeMax"
        Me.dgtbcTimeMax.Width = 60
        '
        'dgtbcTsurface
        '
        Me.dgtbcTsurface.Format = ""
        Me.dgtbcTsurface.FormatInfo = Nothing
        Me.dgtbcTsurface.HeaderText = "Tsurface"
        Me.dgtbcTsurface.MappingName = "Tsurface"
        '
        'mPanel1
        '
        Me.mPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.mPanel1.Controls.Add(Me.cbXaxis)
        Me.mPanel1.Controls.Add(Me.cbYaxis)
        Me.mPanel1.Controls.Add(Me.Label4)
        Me.mPanel1.Controls.Add(Me.Label3)
        Me.mPanel1.Controls.Add(Me.m_mwGraph)
        Me.mPanel1.Location = New System.Drawing.Point(19, 313)
        Me.mPanel1.Name = "mPanel1"
        Me.mPanel1.Size = New System.Drawing.Size(781, 235)
        '
        'cbXaxis
        '
        Me.cbXaxis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbXaxis.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbXaxis.Location = New System.Drawing.Point(575, 2)
        Me.cbXaxis.Name = "cbXaxis"
        Me.cbXaxis.Size = New System.Drawing.Size(206, 26)
        Me.cbXaxis.TabIndex = 1
        '
        'cbYaxis
        '
        Me.cbYaxis.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.cbYaxis.Location = New System.Drawing.Point(164, 2)
        Me.cbYaxis.Name = "cbYaxis"
        Me.cbYaxis.Size = New System.Drawing.Size(206, 26)
        Me.cbYaxis.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(409, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(169, 23)
        Me.Label4.Text = "X Axis Variable"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(0, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(169, 23)
        Me.Label3.Text = "Y Axis Variable"
        '
        'm_mwGraph
        '
        Me.m_mwGraph.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.m_mwGraph.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.m_mwGraph.BackgroundGradient = Mooseworks.Trend.Gradient.None
        Me.m_mwGraph.BackgroundGradientColor = System.Drawing.Color.White
        Me.m_mwGraph.BackgroundImage = Nothing
        Me.m_mwGraph.Border = New Mooseworks.Trend.Border(System.Windows.Forms.BorderStyle.None, System.Drawing.Color.Transparent, System.Drawing.Color.LightGray, 1)
        Me.m_mwGraph.Legend = New Mooseworks.Trend.Legend(False, New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular), System.Drawing.Color.Black, System.Drawing.Color.Empty, Mooseworks.Trend.LegendPlacement.None, Mooseworks.Trend.LegendSymbol.Line, System.Drawing.Color.White, Mooseworks.Trend.Gradient.None)
        Me.m_mwGraph.Location = New System.Drawing.Point(0, 33)
        Me.m_mwGraph.MajorGrid = New Mooseworks.Trend.Grid(True, True, System.Drawing.Color.Gray, 1)
        Me.m_mwGraph.Markers = New Mooseworks.Trend.Marker() {New Mooseworks.Trend.Marker(System.Drawing.Color.Black, False), New Mooseworks.Trend.Marker(System.Drawing.Color.Black, False)}
        Me.m_mwGraph.MinorGrid = New Mooseworks.Trend.Grid(False, False, System.Drawing.Color.Gray, 1)
        Me.m_mwGraph.Name = "m_mwGraph"
        Me.m_mwGraph.PlotBackgroundColor = System.Drawing.Color.White
        Me.m_mwGraph.PlotBackgroundGradient = Mooseworks.Trend.Gradient.None
        Me.m_mwGraph.PlotBackgroundGradientColor = System.Drawing.Color.White
        Me.m_mwGraph.PlotBackgroundImage = Nothing
        Me.m_mwGraph.Plots = New Mooseworks.Trend.Plot(11) {New Mooseworks.Trend.Plot(System.Drawing.Color.Red, True, Mooseworks.Trend.PlotType.Bar, "Label 1", 0, Mooseworks.Trend.Symbol.Circle, Nothing, 1, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.RoyalBlue, True, Mooseworks.Trend.PlotType.Line, "Label 2", 0, Mooseworks.Trend.Symbol.Ellipse, Nothing, 1, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.Purple, True, Mooseworks.Trend.PlotType.Line, "Label 3", 0, Mooseworks.Trend.Symbol.Ellipse, Nothing, 1, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.Turquoise, True, Mooseworks.Trend.PlotType.Line, "Label 4", 0, Mooseworks.Trend.Symbol.Ellipse, Nothing, 1, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.Magenta, True, Mooseworks.Trend.PlotType.Line, "Label 5", 0, Mooseworks.Trend.Symbol.Ellipse, Nothing, 1, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.Aqua, True, Mooseworks.Trend.PlotType.Line, "Label 6", 0, Mooseworks.Trend.Symbol.Ellipse, Nothing, 1, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.CadetBlue, True, Mooseworks.Trend.PlotType.Line, "Label 7", 0, Mooseworks.Trend.Symbol.Ellipse, Nothing, 1, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.LightSlateGray, True, Mooseworks.Trend.PlotType.Line, "Label 8", 0, Mooseworks.Trend.Symbol.Ellipse, Nothing, 1, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.Orange, True, Mooseworks.Trend.PlotType.Line, "Label 9", 0, Mooseworks.Trend.Symbol.Ellipse, Nothing, 1, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.Black, True, Mooseworks.Trend.PlotType.Line, "Label 10", 0, Mooseworks.Trend.Symbol.Ellipse, Nothing, 1, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.DarkKhaki, True, Mooseworks.Trend.PlotType.Line, "Label 11", 0, Mooseworks.Trend.Symbol.Ellipse, Nothing, 1, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.Green, True, Mooseworks.Trend.PlotType.Line, "Label 12", 0, Mooseworks.Trend.Symbol.Ellipse, Nothing, 1, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False)}
        Me.m_mwGraph.Size = New System.Drawing.Size(778, 202)
        Me.m_mwGraph.TabIndex = 2
        Me.m_mwGraph.Title = New Mooseworks.Trend.Title(True, "", New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular), System.Drawing.Color.Black)
        Me.m_mwGraph.XAxis = New Mooseworks.Trend.XAxis(6.3484875494976E+17R, 6.3484876094976E+17R, New Date(2012, 10, 3, 15, 38, 14, 976), New Date(2012, 10, 3, 15, 48, 14, 976), 3, 0, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular), New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular), 2, "", "h:mm:ss", Mooseworks.Trend.LabelFormat.TimeOfDay, Mooseworks.Trend.AxisType.Linear, True, 0.0R)
        Me.m_mwGraph.YLeftAxis = New Mooseworks.Trend.YAxis(0.0R, 2000.0R, New Date(2012, 10, 3, 15, 38, 14, 992), New Date(2012, 10, 3, 15, 48, 14, 992), 3, 0, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular), New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular), 2, "", "h:mm:ss", Mooseworks.Trend.LabelFormat.Decimal, Mooseworks.Trend.AxisType.Linear, True, 0.0R, Mooseworks.Trend.AxisPlacement.Auto)
        Me.m_mwGraph.YLeftAxisAutoScale = False
        Me.m_mwGraph.YRightAxis = New Mooseworks.Trend.YAxis(0.0R, 10.0R, New Date(2012, 10, 3, 15, 38, 14, 992), New Date(2012, 10, 3, 15, 48, 14, 992), 4, 4, System.Drawing.Color.Red, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular), New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular), 1, "", "h:mm:ss", Mooseworks.Trend.LabelFormat.Decimal, Mooseworks.Trend.AxisType.Linear, False, 1.0R, Mooseworks.Trend.AxisPlacement.Auto)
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
        Me.Panel1.Controls.Add(Me.btnF2)
        Me.Panel1.Controls.Add(Me.btnF1)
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
        Me.btn5.Text = " "
        Me.btn5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn5.Visible = False
        '
        'btn6
        '
        Me.btn6.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn6.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn6.Location = New System.Drawing.Point(5, 402)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(202, 34)
        Me.btn6.Text = " "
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
        Me.btn4.Text = "Expand List>"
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
        Me.btn3.Text = " "
        Me.btn3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF2
        '
        Me.btnF2.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btnF2.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF2.Location = New System.Drawing.Point(5, 106)
        Me.btnF2.Name = "btnF2"
        Me.btnF2.Size = New System.Drawing.Size(202, 34)
        Me.btnF2.Text = "View Table>"
        Me.btnF2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF1
        '
        Me.btnF1.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btnF1.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF1.Location = New System.Drawing.Point(6, 36)
        Me.btnF1.Name = "btnF1"
        Me.btnF1.Size = New System.Drawing.Size(199, 34)
        Me.btnF1.Text = "Back>"
        Me.btnF1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ViewSavedDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.mPanel1)
        Me.Controls.Add(Me.mDataGrid1)
        Me.Controls.Add(Me.cbFiles)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.rbStorageCard)
        Me.Controls.Add(Me.rbUI)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.btnF3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ViewSavedDlg"
        Me.Text = "Ciras3ReloadData"
        Me.TopMost = True
        Me.mPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnF3 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbStorageCard As System.Windows.Forms.RadioButton
    Friend WithEvents rbUI As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbFiles As System.Windows.Forms.ComboBox
    Friend WithEvents mDataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents dgtbcTime As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcCO2r As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcCO2a As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcCO2d As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcH2Or As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcH2Oa As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcH2Od As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcPatm As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcTleaf As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcAleaf As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcTcuv As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcPARi As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcFlow As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcE As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbc_gs As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcA As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcVPD As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcWUE As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents mPanel1 As System.Windows.Forms.Panel
    Friend WithEvents m_mwGraph As Mooseworks.Trend.TrendGraph
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbXaxis As System.Windows.Forms.ComboBox
    Friend WithEvents cbYaxis As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgtbcRecType As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcTamb As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcPARe As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcRH As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcCi As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcFo As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcFm As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcFvFm As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcFs As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcFmP As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcphiPSII As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcFoP As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcFvPFmP As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbc_qP As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbc_qNP As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcNPQ As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcJ As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbc_qL As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcphiNO As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcphiNPQK As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcphifD As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcphiNPQG As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcdeltaCO2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcFCO2l As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcFCO2q As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcEsoil As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcAcan As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcEcan As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcTsoil As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcTch As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcStatus As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcRed As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcGreen As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcBlue As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcWhite As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcdeltaH2O As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcdeltaTime As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcFv As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcFvP As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcCO2Max As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcTimeMax As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents dgtbcTsurface As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn7 As System.Windows.Forms.Label
    Friend WithEvents btn8 As System.Windows.Forms.Label
    Friend WithEvents btn5 As System.Windows.Forms.Label
    Friend WithEvents btn6 As System.Windows.Forms.Label
    Friend WithEvents btn4 As System.Windows.Forms.Label
    Friend WithEvents btn3 As System.Windows.Forms.Label
    Friend WithEvents btnF2 As System.Windows.Forms.Label
    Friend WithEvents btnF1 As System.Windows.Forms.Label
End Class
