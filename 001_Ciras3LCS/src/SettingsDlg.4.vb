' Dialog form for editing a CirasLcsSettings object, which the caller must assign through Settings
' before the form loads, because Load reads it without a null check. On load it shows or hides
' btn7 and btn5 according to the accessory type, opens the first tab and populates the controls
' with SetupControls(True). It then clears the Modified flag and sets the unit radio buttons from
' the accessory's stored unit indices.
Partial Public Class SettingsDlg
    Inherits System.Windows.Forms.Form

    Public Property Settings() As CirasLcsSettings
        Get
            Return mSettings
        End Get
        Set(ByVal value As CirasLcsSettings)
            mSettings = value
        End Set
    End Property

    Private Sub SettingsDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short
        mSetInfoList = New ArrayList()
        cbConfiguration.Items.Clear()
        ' CFM accessory variants show both btn7 and btn5. The listed chamber and PLC3 variants
        ' show only btn5. Every other accessory hides both.
        Select Case mSettings.AccessoryId
            Case CirasLcsSettings.EAccId.e18CFM, CirasLcsSettings.EAccId.e18x25CFM, CirasLcsSettings.EAccId.e7x25CFM, CirasLcsSettings.EAccId.eCFM, _
                    CirasLcsSettings.EAccId.ePLC318CFM, CirasLcsSettings.EAccId.ePLC318x25CFM, _
                    CirasLcsSettings.EAccId.ePLC37x25CFM, CirasLcsSettings.EAccId.ePLC3B18x25CFM, CirasLcsSettings.EAccId.ePLC3B7x25CFM
                btn7.Visible = True
                btn5.Visible = True
            Case CirasLcsSettings.EAccId.eInsectChamber, CirasLcsSettings.EAccId.ePLC3B18, CirasLcsSettings.EAccId.ePLC3B7x25, CirasLcsSettings.EAccId.ePLC3B18x25, CirasLcsSettings.EAccId.ePLC3C, CirasLcsSettings.EAccId.ePLC3N, CirasLcsSettings.EAccId.ePLC3WP, CirasLcsSettings.EAccId.ePLC318, CirasLcsSettings.EAccId.ePLC318x25, CirasLcsSettings.EAccId.ePLC37x25
                btn7.Visible = False
                btn5.Visible = True
            Case Else
                btn7.Visible = False
                btn5.Visible = False
        End Select
        TabControl1.SelectedIndex = 0 ' 20200904 set to Application tab page
        SetupControls(True)
        ' Cleared after SetupControls, so any change made while filling the controls does not
        ' count as a user edit. The radio buttons below are set after this reset.
        mSettings.Modified = False
        lblTitle.Text = "Settings"
        cbApplication.Focus()
        ' The same two radio-button pairs serve different settings: CPY accessories use the
        ' assimilation/respiration and transpiration indices, SRC accessories the FCO2 and soil
        ' evaporation indices. Index 0 checks the "zero" button and any other value checks the
        ' "one" button. Other accessories leave the buttons unchanged.
        Select Case mSettings.AccessoryId
            Case CirasLcsSettings.EAccId.eCPY4, CirasLcsSettings.EAccId.eCPY4STP1, CirasLcsSettings.EAccId.eCPY5
                If (mSettings.AsimRspUnitIndex = 0) Then rbFCO2zero.Checked = True Else rbFCO2one.Checked = True
                If (mSettings.TranspirationUnitIndex = 0) Then rbSoilUnitzero.Checked = True Else rbSoilUnitone.Checked = True
            Case CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1
                If (mSettings.FCO2UnitIndex = 0) Then rbFCO2zero.Checked = True Else rbFCO2one.Checked = True
                If (mSettings.SoilEvapIndex = 0) Then rbSoilUnitzero.Checked = True Else rbSoilUnitone.Checked = True
            Case CirasLcsSettings.EAccId.eSRC2
                If (mSettings.FCO2UnitIndex = 0) Then rbFCO2zero.Checked = True Else rbFCO2one.Checked = True
                If (mSettings.SoilEvapIndex = 0) Then rbSoilUnitzero.Checked = True Else rbSoilUnitone.Checked = True
        End Select
    End Sub

End Class
