Partial Class TabSettingsDlg
	Inherits System.Windows.Forms.Form

    Friend WithEvents cbCO2rMode As System.Windows.Forms.ComboBox
    Friend WithEvents cbH2OrMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblColorPC As System.Windows.Forms.Label
    Friend WithEvents tbRedPc As System.Windows.Forms.TextBox
    Friend WithEvents lblGPc As System.Windows.Forms.Label
    Friend WithEvents tbGreenPc As System.Windows.Forms.TextBox
    Friend WithEvents lblBPc As System.Windows.Forms.Label
    Friend WithEvents tbBluePc As System.Windows.Forms.TextBox
    Friend WithEvents tbWhitePc As System.Windows.Forms.TextBox
    Friend WithEvents lblWPc As System.Windows.Forms.Label
    Friend WithEvents lblRPc As System.Windows.Forms.Label
    Friend WithEvents lblLeafAreaUnits As System.Windows.Forms.Label
    Friend WithEvents lblStomataUnits As System.Windows.Forms.Label
    Friend WithEvents lblBLUnits As System.Windows.Forms.Label
    Friend WithEvents lblAFlowUnits As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

#Region " Windows Form Designer generated code "

    '~BEGIN DESIGNER GENERATED CODE

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpPnCf As System.Windows.Forms.TabPage
    Friend WithEvents tpProbes As System.Windows.Forms.TabPage
    Friend WithEvents tpClosed As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tpAOnly As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbZeroModeAO As System.Windows.Forms.ComboBox
    Friend WithEvents cbCO2rModeAO As System.Windows.Forms.ComboBox
    Friend WithEvents lblAFowUnitsAO As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbAnFlowAO As System.Windows.Forms.TextBox
    Friend WithEvents tbH2OrOptionAO As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbH2OrModeAO As System.Windows.Forms.ComboBox
    Friend WithEvents lblCO2rUnitsAO As System.Windows.Forms.Label
    Friend WithEvents lblH2OrUnitsAO As System.Windows.Forms.Label
    Friend WithEvents tbCO2rOptionAO As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbChamberVolume As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbChamberArea As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbCollarArea As System.Windows.Forms.TextBox
    '~END
#End Region

End Class
