Partial Class ControlDlg
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblCO2 As System.Windows.Forms.Label
    Friend WithEvents cbCO2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblCO2Units As System.Windows.Forms.Label
    Friend WithEvents tbCO2 As System.Windows.Forms.TextBox
    Friend WithEvents lblH2O As System.Windows.Forms.Label
    Friend WithEvents cbH2O As System.Windows.Forms.ComboBox
    Friend WithEvents lblH2OUnits As System.Windows.Forms.Label
    Friend WithEvents tbH2O As System.Windows.Forms.TextBox
    Friend WithEvents lblTemperatureUnits As System.Windows.Forms.Label
    Friend WithEvents tbSetTp As System.Windows.Forms.TextBox
    Friend WithEvents lblPAR As System.Windows.Forms.Label
    Friend WithEvents lblPARUnits As System.Windows.Forms.Label
    Friend WithEvents tbPAR As System.Windows.Forms.TextBox
    Friend WithEvents lblCuvFlow As System.Windows.Forms.Label
    Friend WithEvents lblFlowUnits As System.Windows.Forms.Label
    Friend WithEvents tbCuvFlow As System.Windows.Forms.TextBox
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents tbRedPc As System.Windows.Forms.TextBox
    Friend WithEvents lblGreenPc As System.Windows.Forms.Label
    Friend WithEvents tbGreenPc As System.Windows.Forms.TextBox
    Friend WithEvents lblBluePc As System.Windows.Forms.Label
    Friend WithEvents tbBluePc As System.Windows.Forms.TextBox
    Friend WithEvents lblWhitePc As System.Windows.Forms.Label
    Friend WithEvents tbWhitePc As System.Windows.Forms.TextBox
    Friend WithEvents lblLeafArea As System.Windows.Forms.Label
    Friend WithEvents lblLeafAreaUnits As System.Windows.Forms.Label
    Friend WithEvents tbLeafArea As System.Windows.Forms.TextBox
    Friend WithEvents lblRedPc As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tcControls As System.Windows.Forms.TabControl
    Friend WithEvents tpPlcControls As System.Windows.Forms.TabPage
    Friend WithEvents tpClosedandProbes As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn7 As System.Windows.Forms.Label
    Friend WithEvents btn8 As System.Windows.Forms.Label
    Friend WithEvents btn5 As System.Windows.Forms.Label
    Friend WithEvents btn6 As System.Windows.Forms.Label
    Friend WithEvents btn4 As System.Windows.Forms.Label
    Friend WithEvents btn3 As System.Windows.Forms.Label
    Friend WithEvents btn2 As System.Windows.Forms.Label
    Friend WithEvents btn1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbComment As System.Windows.Forms.TextBox
    Friend WithEvents rbCommentNo As System.Windows.Forms.RadioButton

#End Region

End Class
