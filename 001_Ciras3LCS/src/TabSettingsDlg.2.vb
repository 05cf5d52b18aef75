' Part of the settings dialog form that holds the settings object being edited and prepares the
' form when it loads. On load it rebuilds two working lists and fills the accessories combo box
' with display-name and accessory-id pairs. It then calls SetupControls(True), clears the
' settings' Modified flag, sets the title and focus, and blanks the main form's status bar. The
' Settings property must be assigned before the form is shown, because Load reads
' mSettings.Modified directly.
Partial Public Class TabSettingsDlg
    Inherits System.Windows.Forms.Form

    'key settings information
#Region "Properties"

    ''' <summary>
    ''' Gives callers access to mSettings. This property is the only way the shown code assigns
    ''' mSettings, so it has to be set before Load runs.
    ''' </summary>
    Public Property Settings() As CirasLcsSettings
        Get
            Return mSettings
        End Get
        Set(ByVal value As CirasLcsSettings)
            mSettings = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Runs each time the form loads, so every step here repeats on a reload.
    ''' </summary>
    Private Sub TabSettingsDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'fill array list of setting information
        mSetInfoList = New ArrayList
        mPlcInfoList = New ArrayList

        'Accessories combo box
        cbAccessories.Items.Clear()
        ' Each item pairs its visible text with an EAccId value. The items are listed in display
        ' order, not enum order, so code should match items by their id and not by their combo
        ' index.
        cbAccessories.Items.Add(New AccessoryObject("Analyzer only", CirasLcsSettings.EAccId.eAO))
        cbAccessories.Items.Add(New AccessoryObject("CFM-3 Chlorophyll Fluorescence Module", CirasLcsSettings.EAccId.eCFM))
        cbAccessories.Items.Add(New AccessoryObject("CPY-4 Canopy Assimilation Chamber", CirasLcsSettings.EAccId.eCPY4))
        cbAccessories.Items.Add(New AccessoryObject("CPY-4 Canopy Assimilation Chamber, STP-1", CirasLcsSettings.EAccId.eCPY4STP1))
        cbAccessories.Items.Add(New AccessoryObject("CPY-5 Canopy Assimilation Chamber", CirasLcsSettings.EAccId.eCPY5))
        cbAccessories.Items.Add(New AccessoryObject("PAR Sensor", CirasLcsSettings.EAccId.ePAR))
        cbAccessories.Items.Add(New AccessoryObject("PLC3 Conifer Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3C))
        cbAccessories.Items.Add(New AccessoryObject("PLC3 Narrow Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3N))
        cbAccessories.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm window", CirasLcsSettings.EAccId.ePLC318))
        cbAccessories.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm window, CFM-3", CirasLcsSettings.EAccId.ePLC318CFM))
        cbAccessories.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm window", CirasLcsSettings.EAccId.ePLC318x25))
        cbAccessories.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm window, CFM-3", CirasLcsSettings.EAccId.ePLC318x25CFM))
        cbAccessories.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm window", CirasLcsSettings.EAccId.ePLC37x25))
        cbAccessories.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm window, CFM-3", CirasLcsSettings.EAccId.ePLC37x25CFM))
        cbAccessories.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm window", CirasLcsSettings.EAccId.ePLC3B18))
        cbAccessories.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm window, CFM-3", CirasLcsSettings.EAccId.ePLC3B18CFM))
        cbAccessories.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm window", CirasLcsSettings.EAccId.ePLC3B18x25))
        cbAccessories.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm window, CFM-3", CirasLcsSettings.EAccId.ePLC3B18x25CFM))
        cbAccessories.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm window", CirasLcsSettings.EAccId.ePLC3B7x25))
        cbAccessories.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm window, CFM-3", CirasLcsSettings.EAccId.ePLC3B7x25CFM))
        cbAccessories.Items.Add(New AccessoryObject("PLC3 Whole Plant Cuvette", CirasLcsSettings.EAccId.ePLC3WP))
        cbAccessories.Items.Add(New AccessoryObject("SRC-1 Soil Respiration Chamber", CirasLcsSettings.EAccId.eSRC1))
        cbAccessories.Items.Add(New AccessoryObject("SRC-1 Soil Respiration Chamber, STP-1", CirasLcsSettings.EAccId.eSRC1STP1))
        cbAccessories.Items.Add(New AccessoryObject("SRC-2 Soil Respiration Chamber", CirasLcsSettings.EAccId.eSRC2))
        cbAccessories.Items.Add(New AccessoryObject("STP-1 Soil Temperature Probe", CirasLcsSettings.EAccId.eSTP1))
        cbAccessories.Items.Add(New AccessoryObject("STP-2 Soil Temperature Probe", CirasLcsSettings.EAccId.eSTP2))
        cbAccessories.Items.Add(New AccessoryObject("TRP-2 Temperature / PAR Sensor", CirasLcsSettings.EAccId.eTRP2))

        ' Fills the controls only after the accessory list exists, so SetupControls can find
        ' entries in cbAccessories.
        SetupControls(True)
        ' Comes after SetupControls, so any change flagged while the controls are filled is
        ' cleared and the dialog opens unmodified.
        mSettings.Modified = False
        lblTitle.Text = "Settings"
        cbSettings.Focus()
        ' Clears any status text left on the main form before the dialog is used.
        Globals.gMainForm.StatusBar1.Text = ""
    End Sub

End Class
