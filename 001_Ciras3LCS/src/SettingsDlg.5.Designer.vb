Partial Class SettingsDlg
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblSettings As System.Windows.Forms.Label
    Friend WithEvents cbApplication As System.Windows.Forms.ComboBox
    Friend WithEvents lblAccessories As System.Windows.Forms.Label
    Friend WithEvents cbConfiguration As System.Windows.Forms.ComboBox
    Friend WithEvents lblCO2r As System.Windows.Forms.Label
    Friend WithEvents lblH2Or As System.Windows.Forms.Label
    Friend WithEvents lblLightSource As System.Windows.Forms.Label
    Friend WithEvents cbLightSource As System.Windows.Forms.ComboBox
    Friend WithEvents lblTpSensorMode As System.Windows.Forms.Label
    Friend WithEvents cbTpSensor As System.Windows.Forms.ComboBox
    Friend WithEvents lblAnFlow As System.Windows.Forms.Label
    Friend WithEvents tbAnFlow As System.Windows.Forms.TextBox
    Friend WithEvents lblLeafArea As System.Windows.Forms.Label
    Friend WithEvents tbLeafArea As System.Windows.Forms.TextBox
    Friend WithEvents lblBR As System.Windows.Forms.Label
    Friend WithEvents tbBR As System.Windows.Forms.TextBox
    Friend WithEvents lblPCStomata As System.Windows.Forms.Label
    Friend WithEvents tbStomata As System.Windows.Forms.TextBox
    Friend WithEvents lblZeroMode As System.Windows.Forms.Label
    Friend WithEvents cbZeroMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblLeafTpSetUnits As System.Windows.Forms.Label
    Friend WithEvents tbSetTemp As System.Windows.Forms.TextBox
    Friend WithEvents lblLightIntensityUnits As System.Windows.Forms.Label
    Friend WithEvents tbLightIntensityOption As System.Windows.Forms.TextBox
    Friend WithEvents lblCO2rUnits As System.Windows.Forms.Label
    Friend WithEvents tbCO2rOption As System.Windows.Forms.TextBox
    Friend WithEvents lblH2OrUnits As System.Windows.Forms.Label
    Friend WithEvents tbH2OOption As System.Windows.Forms.TextBox
    Friend WithEvents cbCO2rMode As System.Windows.Forms.ComboBox
    Friend WithEvents cbH2OrMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblColorPC As System.Windows.Forms.Label
    Friend WithEvents tbRedPc As System.Windows.Forms.TextBox
    Friend WithEvents lblGPc As System.Windows.Forms.Label
    Friend WithEvents tbGreenPc As System.Windows.Forms.TextBox
    Friend WithEvents lblBPc As System.Windows.Forms.Label
    Friend WithEvents tbBluePc As System.Windows.Forms.TextBox
    Friend WithEvents tbWhitePc As System.Windows.Forms.TextBox
End Class
