Imports System.IO
Imports System.Xml
Imports VB = Microsoft.VisualBasic

Partial Public Class TabSettingsDlg
  Inherits System.Windows.Forms.Form

#Region "Setup Controls"

  '********************************************************************************************************
  '* SetupControls
  '*
  '* Inputs  : aUseFile - flag to indicate if using default settings or from a file
  '* Returns :
  '********************************************************************************************************
  Private Sub SetupControls(ByVal aUseFile As Boolean)
    Dim vSetupHasInstrument As Boolean = False
    Dim vInstrumentDataBlocks As String = ""
    ' This stays True until the last line of this method, covering every programmatic change to
    ' the controls.
    mSetupLoading = True

    '** if we are modified, then let the user know
    If mSettings.Modified = True Then
      lblTitle.Text = "Settings Modified"
    End If

    '** load file list
    If aUseFile = True Then
      ' These lists are rebuilt only when reading from files. With aUseFile False the previous
      ' file list and dropdown stay as they are.
      mSetInfoList.Clear()
      cbSettings.Items.Clear()

      '** setup some temp structure to use
      Dim vTmpSetDescInfo As DescFileInfo
      Dim vTmpPlcDescInfo As DescFileInfo

      Dim vDir As String = gAppPath

      '** make sure the path is valid first
      Try
        ' The settings directory is taken from the current settings path. If it is missing, a
        ' default AO settings file is created there and the scan carries on in that directory. Any
        ' exception falls back to gAppPath.
        vDir = System.IO.Path.GetDirectoryName(mSettings.SettingsFilePath)
        If (System.IO.Directory.Exists(vDir) = False) Then
          ' Try to create the directory.
          System.IO.Directory.CreateDirectory(vDir)

          '** as long as we are able to create the directory, update the accessory 
          '** id, initialize the settings, write them out and bail
          mSettings.AccessoryId = CirasLcsSettings.EAccId.eAO
          mSettings.ApplyDefaults()
          mSettings.WriteSettingFile()
        End If
      Catch ex As Exception
        vDir = gAppPath
      End Try

      ' Only *.xml files directly in the directory are scanned. Subfolders are not searched.
      Dim vFiles() As String = System.IO.Directory.GetFiles(vDir, "*.xml")

      ' Display all the files.
      Dim vFile As String
      For Each vFile In vFiles
        Dim vSetupCheck As Boolean = False 'used to determine if file meets 'criteria"

        '** Get Version and Description information for the file so
        '** we can sort and display it in the order we want to
        '** look at the contents - do not read detailed info here.
        Dim vDesc As String = "unexpected"
        Try
          Using vSetReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(vFile)
            ' The nested ReadToDescendant calls require Ciras3Settings to sit inside
            ' PelreZoCiras3. Malformed XML throws and only that file is skipped.
            If vSetReader.ReadToDescendant("PelreZoCiras3") Then
              If vSetReader.ReadToDescendant("Ciras3Settings") Then
                vSetupCheck = True
              End If
            End If
          End Using
          If vSetupCheck = True Then
            If vDesc <> "" Then
              vTmpSetDescInfo = New DescFileInfo
              vTmpSetDescInfo.Location = vFile
              vTmpSetDescInfo.Description = Path.GetFileNameWithoutExtension(vFile)
              mSetInfoList.Add(vTmpSetDescInfo)
            End If
          End If

        Catch xcpt As System.Exception
          DebugLogWriteLineTS("Exp " & xcpt.Message & " for file " & vFile, ETrace.eShowErrors)
        End Try

      Next

      '** re-sort the info list so they are ordered correctly - file names may not
      '** sort the way we want them to appear if we change the file name, but the
      '** description option is within the comparison operator
      mSetInfoList.Sort()

      '** update options list
      For Each vTmpSetDescInfo In mSetInfoList
        cbSettings.Items.Add(vTmpSetDescInfo.Description)
      Next

      '** go try to read the settings file
      If (mSettings.ReadSettingsFile(mSettings.SettingsFilePath) = False) Then
        Dim warning As String = "Problem with settings file: " & mSettings.SettingsFilePath
        DebugLogWriteLine(warning, ETrace.eShowErrors)
        Dim msgDlg As New MsgDlg(warning, "CIRAS-3 Warning")
        msgDlg.ShowDialog()
      End If

      '** determine the appropriate selection for the combo box
      For vSetCnts As Integer = 0 To mSetInfoList.Count - 1
        vTmpSetDescInfo = mSetInfoList(vSetCnts)
        ' The match uses an exact, case-sensitive path comparison. With no match the selection and
        ' Description stay as before. If several entries match, the last one wins.
        If vTmpSetDescInfo.Location = mSettings.SettingsFilePath Then
          cbSettings.SelectedIndex = vSetCnts
          '** update the seting description so we know what file that we were looking at
          mSettings.Description = CType(mSetInfoList(vSetCnts), DescFileInfo).Description
        End If

      Next

      '** load PLC info list
      mPlcInfoList.Clear()

      ' The same files are scanned a second time for accessory files. A file with Ciras3Accessory
      ' but no non-empty FileDescription element is left out.
      For Each vFile In vFiles
        Dim vSetupCheck As Boolean = False 'used to determine if file meets 'criteria"

        '** Get Version and Description information for the file so
        '** we can sort and display it in the order we want to
        '** look at the contents - do not read detailed info here.
        Dim vDesc As String = ""
        Try
          Using vSetReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(vFile)
            If vSetReader.ReadToDescendant("PelreZoCiras3") Then
              If vSetReader.ReadToDescendant("Ciras3Accessory") Then
                vSetupCheck = True
              End If
            End If
          End Using
          If vSetupCheck = True Then
            ' The file is reopened because the first reader is already past the point where
            ' FileDescription may appear.
            Using vSetReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(vFile)
              If vSetReader.ReadToDescendant("FileDescription") Then vDesc = vSetReader.ReadElementString
            End Using
          End If
          If vDesc <> "" Then
            vTmpPlcDescInfo = New DescFileInfo
            vTmpPlcDescInfo.Location = vFile
            vTmpPlcDescInfo.Description = vDesc
            mPlcInfoList.Add(vTmpPlcDescInfo)
          End If

        Catch xcpt As System.Exception
          DebugLogWriteLineTS("Exp " & xcpt.Message & " for file " & vFile, ETrace.eShowErrors)
        End Try

      Next

      '** re-sort the info list so they are ordered correctly - file names may not
      '** sort the way we want them to appear if we change the file name, but the
      '** description option is within the comparison operator
      mPlcInfoList.Sort()

      '** update options list
      For Each vTmpPlcDescInfo In mPlcInfoList
      Next

    End If

    '** update the accessory type and setting file dropdowns
    For Each vAcc As AccessoryObject In cbAccessories.Items
      If vAcc.AccId = mSettings.AccessoryId Then
        cbAccessories.SelectedItem = vAcc
      End If
    Next

    '*******************ACCESSORY SPECIFIC****
    Select Case mSettings.AccessoryId
      '****************************************
      '***** AO Types *****
      '****************************************
      Case CirasLcsSettings.EAccId.eAO


        ' SelectedItem must equal an entry exactly. An unmatched value leaves the old selection in
        ' place.
        cbZeroModeAO.SelectedItem = mSettings.ZeroMode

        cbCO2rModeAO.Items.Clear()

        For Each vOpt As String In mSettings.mCO2RefModeOptions
          cbCO2rModeAO.Items.Add(vOpt)
        Next
        cbCO2rModeAO.SelectedItem = mSettings.CO2ReferenceMode

        ' Mode strings must match the option strings exactly. A mode matching no case leaves the
        ' option box, its enabled state and the units label as set by the previous call.
        Select Case mSettings.CO2ReferenceMode
          Case "Exact reference air", "Approximate reference air"
            tbCO2rOptionAO.Text = mSettings.CO2FixedRefValue
            tbCO2rOptionAO.Enabled = True
            lblCO2rUnitsAO.Text = "(umol mol-1)"

          Case "Fixed analysis air"
            tbCO2rOptionAO.Enabled = True
            tbCO2rOptionAO.Text = mSettings.CO2FixedAValue
            lblCO2rUnitsAO.Text = "(umol mol-1)"

          Case "Ambient (remove chemicals)"
            tbCO2rOptionAO.Enabled = False
            tbCO2rOptionAO.Text = ""
            lblCO2rUnitsAO.Text = ""
        End Select

        cbH2OrModeAO.Items.Clear()

        For Each vOpt As String In mSettings.mH2ORefModeOptions
          cbH2OrModeAO.Items.Add(vOpt)
        Next
        cbH2OrModeAO.SelectedItem = mSettings.H2OReferenceMode

        ' The same exact-match rule applies here. An unmatched H2O mode leaves the option box and
        ' label unchanged.
        Select Case mSettings.H2OReferenceMode
          Case "Fixed % of reference"
            tbH2OrOptionAO.Text = mSettings.H2OFixedFraction
            tbH2OrOptionAO.Enabled = True
            lblH2OrUnitsAO.Text = "(%)"

          Case "Fixed reference mb"
            tbH2OrOptionAO.Enabled = True
            tbH2OrOptionAO.Text = mSettings.H2OFixedMb
            lblH2OrUnitsAO.Text = "(mb)"

          Case "Constant VPD"
            tbH2OrOptionAO.Text = mSettings.H2OConstantVPD
            tbH2OrOptionAO.Enabled = True
            lblH2OrUnitsAO.Text = "kPa"

          Case "Ambient (remove chemicals)"
            tbH2OrOptionAO.Text = ""
            tbH2OrOptionAO.Enabled = False
            lblH2OrUnitsAO.Text = ""
        End Select

        tbAnFlowAO.Text = mSettings.FlowRateAnalyser

        '****************************************
        '***** PnCf Types *****
        '****************************************
      Case 1 To 499


        cbZeroMode.SelectedItem = mSettings.ZeroMode

        cbCO2rMode.Items.Clear()

        For Each vOpt As String In mSettings.mCO2RefModeOptions
          cbCO2rMode.Items.Add(vOpt)
        Next
        cbCO2rMode.SelectedItem = mSettings.CO2ReferenceMode

        Select Case mSettings.CO2ReferenceMode
          Case "Exact reference air", "Approximate reference air"
            tbCO2rOption.Text = mSettings.CO2FixedRefValue
            tbCO2rOption.Enabled = True
            lblCO2rUnits.Text = "(umol mol-1)"

          Case "Fixed analysis air"
            tbCO2rOption.Enabled = True
            tbCO2rOption.Text = mSettings.CO2FixedAValue
            lblCO2rUnits.Text = "(umol mol-1)"

          Case "Ambient (remove chemicals)"
            tbCO2rOption.Enabled = False
            tbCO2rOption.Text = ""
            lblCO2rUnits.Text = ""
        End Select

        cbH2OrMode.Items.Clear()

        For Each vOpt As String In mSettings.mH2ORefModeOptions
          cbH2OrMode.Items.Add(vOpt)
        Next
        cbH2OrMode.SelectedItem = mSettings.H2OReferenceMode

        Select Case mSettings.H2OReferenceMode
          Case "Fixed % of reference"
            tbH2OOption.Text = mSettings.H2OFixedFraction
            tbH2OOption.Enabled = True
            lblH2OrUnits.Text = "(%)"

          Case "Fixed reference mb"
            tbH2OOption.Enabled = True
            tbH2OOption.Text = mSettings.H2OFixedMb
            lblH2OrUnits.Text = "(mb)"

          Case "Constant VPD"
            tbH2OOption.Text = mSettings.H2OConstantVPD
            tbH2OOption.Enabled = True
            lblH2OrUnits.Text = "kPa"

          Case "Ambient (remove chemicals)"
            tbH2OOption.Text = ""
            tbH2OOption.Enabled = False
            lblH2OrUnits.Text = ""
        End Select

        tbAnFlow.Text = mSettings.FlowRateAnalyser
        tbCuvFlow.Text = mSettings.FlowRateCuvette

        tbLeafArea.Text = mSettings.LeafArea
        tbBR.Text = mSettings.BoundaryResistance

        tbStomata.Text = mSettings.StomataPc

        '**** light source - limit based on accessory
        cbLightSource.Items.Clear()

        ' The light source list depends on the accessory. CFM types add no items and lock the
        ' combo, and PLC3WP offers only "User".
        Select Case mSettings.AccessoryId
          Case CirasLcsSettings.EAccId.eCFM, _
            CirasLcsSettings.EAccId.ePLC318CFM, _
            CirasLcsSettings.EAccId.ePLC318x25CFM, _
            CirasLcsSettings.EAccId.ePLC37x25CFM, _
            CirasLcsSettings.EAccId.ePLC3B18CFM, _
            CirasLcsSettings.EAccId.ePLC3B18x25CFM, _
            CirasLcsSettings.EAccId.ePLC3B7x25CFM

            ' This overwrites the stored mode while loading. CFM accessories always drive the
            ' light from the LED intensity and colour fields below.
            mSettings.LightSourceMode = "CFM-3"
            cbLightSource.Enabled = False

          Case CirasLcsSettings.EAccId.ePLC3WP
            cbLightSource.Items.Add("User")
            cbLightSource.Enabled = False
            mSettings.LightSourceMode = "User"

          Case Else
            cbLightSource.Items.Add("Ambient")
            cbLightSource.Items.Add("LED")
            cbLightSource.Enabled = True
        End Select

        ' ComboBox leaves SelectedIndex at -1 when the value is not in the freshly cleared list.
        ' An example is a stored "CFM-3" or "User" mode while the Ambient/LED list is shown.
        cbLightSource.SelectedItem = mSettings.LightSourceMode

        '*** if the selected item is not updated, try to pick the first item in the list
        If (cbLightSource.SelectedIndex = -1) Then
          Try
            ' The CFM branch above adds no items, so setting index 0 on the empty list throws
            ' ArgumentOutOfRangeException; the catch leaves the combo with no selection while
            ' mSettings.LightSourceMode stays "CFM-3".
            cbLightSource.SelectedIndex = 0
          Catch ex As Exception
            cbLightSource.SelectedIndex = -1
          End Try
        End If


        ' This follows mSettings.LightSourceMode, not the combo. The fallback above never writes
        ' the picked item back, unlike the temperature combos below.
        Select Case mSettings.LightSourceMode
          Case "Ambient"
            tbLightIntensityOption.Enabled = False
            tbLightIntensityOption.Text = ""
            lblLightIntensityUnits.Text = ""
            tbRedPc.Enabled = False
            tbGreenPc.Enabled = False
            tbBluePc.Enabled = False
            tbWhitePc.Enabled = False
            tbRedPc.Text = ""
            tbGreenPc.Text = ""
            tbBluePc.Text = ""
            tbWhitePc.Text = ""
          Case "User"
            tbLightIntensityOption.Text = mSettings.UserPARValue
            tbLightIntensityOption.Enabled = True
            lblLightIntensityUnits.Text = "(umol m-2 s-1)"
            tbRedPc.Enabled = False
            tbGreenPc.Enabled = False
            tbBluePc.Enabled = False
            tbWhitePc.Enabled = False
            tbRedPc.Text = ""
            tbGreenPc.Text = ""
            tbBluePc.Text = ""
            tbWhitePc.Text = ""
          Case "LED", "CFM-3"
            tbLightIntensityOption.Text = mSettings.LEDValue
            tbLightIntensityOption.Enabled = True
            lblLightIntensityUnits.Text = "(umol m-2 s-1)"
            tbRedPc.Enabled = True
            tbGreenPc.Enabled = True
            tbBluePc.Enabled = True
            tbWhitePc.Enabled = True
            tbRedPc.Text = mSettings.LEDRedValue
            tbGreenPc.Text = mSettings.LEDGreenValue
            tbBluePc.Text = mSettings.LEDBlueValue
            tbWhitePc.Text = mSettings.LEDWhiteValue
        End Select

        cbTpSensor.Items.Clear()
        For Each vOpt As String In mSettings.mTpSensorOptions
          cbTpSensor.Items.Add(vOpt)
        Next
        cbTpSensor.SelectedItem = mSettings.TpSensorMode
        '*** if the selected item is not updated, try to pick the first item in the list
        If (cbTpSensor.SelectedIndex = -1) Then
          Try
            cbTpSensor.SelectedIndex = 0
            ' The fallback is written back so that the set-temperature check below sees the mode
            ' the combo actually shows. An empty list stores "".
            mSettings.TpSensorMode = cbTpSensor.SelectedItem
          Catch ex As Exception
            cbTpSensor.SelectedIndex = -1
            mSettings.TpSensorMode = ""
          End Try
        End If

        cbTpControlType.Items.Clear()
        cbTpControlType.Enabled = True
        ' Leaf temperature modes are offered only for the accessories listed here. The others may
        ' choose only cuvette-based control or no control.
        Select Case mSettings.AccessoryId
          Case CirasLcsSettings.EAccId.eCFM, _
                CirasLcsSettings.EAccId.ePLC318, _
                CirasLcsSettings.EAccId.ePLC318CFM, _
                CirasLcsSettings.EAccId.ePLC318x25, _
                CirasLcsSettings.EAccId.ePLC318x25CFM, _
                CirasLcsSettings.EAccId.ePLC37x25, _
                CirasLcsSettings.EAccId.ePLC37x25CFM
            cbTpControlType.Items.Add("Leaf temperature")
            cbTpControlType.Items.Add("Track leaf to ambient")
            cbTpControlType.Items.Add("Cuvette temperature")
            cbTpControlType.Items.Add("Track cuvette to ambient")
            cbTpControlType.Items.Add("Disable temperature control")
          Case CirasLcsSettings.EAccId.ePLC3WP
            cbTpControlType.Items.Add("User")
            cbTpControlType.Enabled = False
          Case Else
            cbTpControlType.Items.Add("Cuvette temperature")
            cbTpControlType.Items.Add("Track cuvette to ambient")
            cbTpControlType.Items.Add("Disable temperature control")
        End Select
        ' This uses the same fallback as the light source. Index 0 on an empty list throws and is
        ' caught below.
        cbTpControlType.SelectedItem = mSettings.TpControlMode
        '*** if the selected item is not updated, try to pick the first item in the list
        If (cbTpControlType.SelectedIndex = -1) Then
          Try
            cbTpControlType.SelectedIndex = 0
            mSettings.TpControlMode = cbTpControlType.SelectedItem
          Catch ex As Exception
            cbTpControlType.SelectedIndex = -1
            mSettings.TpControlMode = ""
          End Try
        End If

        '** if the mode is set to a value that is not accesible, then clear it and disable the control [because it has no meaning]
        If ((mSettings.TpControlMode = "Leaf temperature") OrElse _
          (mSettings.TpControlMode = "Cuvette temperature") OrElse _
          (mSettings.AccessoryId = CirasLcsSettings.EAccId.ePLC3WP)) Then
          tbSetTemp.Enabled = True
          tbSetTemp.Text = mSettings.SetTpValue
        Else
          tbSetTemp.Enabled = False
          tbSetTemp.Text = ""
        End If

        '****************************************
        '***** Closed Types *****
        '****************************************
      Case 500 To 599
        Select Case mSettings.AccessoryId
          ' CPY chambers reuse the FCO2 and soil radio buttons for assimilation/respiration and
          ' transpiration. Each pair is driven by its own index setting.
          Case CirasLcsSettings.EAccId.eCPY4, CirasLcsSettings.EAccId.eCPY4STP1, CirasLcsSettings.EAccId.eCPY5
            tbChamberVolume.Text = mSettings.ChamberVolume
            tbChamberArea.Text = mSettings.ChamberArea
            tbCollarVolume.Text = mSettings.CollarVolume
            tbCollarArea.Text = mSettings.CollarArea
            tbDeltaCO2.Text = mSettings.MaxDeltaCO2
            tbDeltaTime.Text = mSettings.MaxDeltaTime
            ' Surface temperature is shown only for SRC1 types. The others hide it without
            ' clearing its text.
            lblSurfaceTemp.Hide()
            lblSurTempUnits.Hide()
            tbSurfaceTemperature.Hide()
            lblFCO2orAR.Text = "Assimilation, Respiration units"
            rbFCO2zero.Text = mSettings.FCO2Units(0)
            rbFCO2one.Text = mSettings.FCO2Units(1)
            ' Any index other than 0 selects the second unit.
            If (mSettings.AsimRspUnitIndex = 0) Then
              rbFCO2zero.Checked = True
            Else
              rbFCO2one.Checked = True
            End If
            lblSoilorE.Text = "Transpiration units"
            rbSoilUnitzero.Text = mSettings.SoilEvapUnits(0) ' "mmol m-2 s-1"
            rbSoilUnitone.Text = mSettings.SoilEvapUnits(1) ' "g m-2 s-1"
            If (mSettings.TranspirationUnitIndex = 0) Then
              rbSoilUnitzero.Checked = True
            Else
              rbSoilUnitone.Checked = True
            End If

          Case CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1
            tbChamberVolume.Text = mSettings.ChamberVolume
            tbChamberArea.Text = mSettings.ChamberArea
            tbCollarVolume.Text = mSettings.CollarVolume
            tbCollarArea.Text = mSettings.CollarArea
            tbDeltaCO2.Text = mSettings.MaxDeltaCO2
            tbDeltaTime.Text = mSettings.MaxDeltaTime
            lblSurfaceTemp.Show()
            lblSurTempUnits.Show()
            tbSurfaceTemperature.Text = mSettings.TemperatureSurface
            tbSurfaceTemperature.Show()
            lblFCO2orAR.Text = "FCO2 units"
            rbFCO2zero.Text = mSettings.FCO2Units(0) ' "mmol m-2 s-1"
            rbFCO2one.Text = mSettings.FCO2Units(1) ' "g m-2 s-1"
            If (mSettings.FCO2UnitIndex = 0) Then
              rbFCO2zero.Checked = True
            Else
              rbFCO2one.Checked = True
            End If
            lblSoilorE.Text = "Soil Evaporation units"
            rbSoilUnitzero.Text = mSettings.SoilEvapUnits(0) ' "mmol m-2 s-1"
            rbSoilUnitone.Text = mSettings.SoilEvapUnits(1) ' "g m-2 s-1"
            If (mSettings.SoilEvapIndex = 0) Then
              rbSoilUnitzero.Checked = True
            Else
              rbSoilUnitone.Checked = True
            End If

          Case CirasLcsSettings.EAccId.eSRC2
            tbChamberVolume.Text = mSettings.ChamberVolume
            tbChamberArea.Text = mSettings.ChamberArea
            tbCollarVolume.Text = mSettings.CollarVolume
            tbCollarArea.Text = mSettings.CollarArea
            tbDeltaCO2.Text = mSettings.MaxDeltaCO2
            tbDeltaTime.Text = mSettings.MaxDeltaTime
            lblSurfaceTemp.Hide()
            lblSurTempUnits.Hide()
            tbSurfaceTemperature.Hide()
            lblFCO2orAR.Text = "FCO2 units"
            rbFCO2zero.Text = mSettings.FCO2Units(0) ' "mmol m-2 s-1"
            rbFCO2one.Text = mSettings.FCO2Units(1) ' "g m-2 s-1"
            If (mSettings.FCO2UnitIndex = 0) Then
              rbFCO2zero.Checked = True
            Else
              rbFCO2one.Checked = True
            End If
            lblSoilorE.Text = "Soil Evaporation units"
            rbSoilUnitzero.Text = mSettings.SoilEvapUnits(0) ' "mmol m-2 s-1"
            rbSoilUnitone.Text = mSettings.SoilEvapUnits(1) ' "g m-2 s-1"
            If (mSettings.SoilEvapIndex = 0) Then
              rbSoilUnitzero.Checked = True
            Else
              rbSoilUnitone.Checked = True
            End If

          ' Other closed ids leave the closed-tab controls as they were.
          Case Else
        End Select
        '****************************************
        '***** Probe Types *****
        '****************************************
      Case 600 To 699
        ' Probe accessories only set ProbeType here. No probe controls are filled.
        mSettings.ProbeType = 1
      Case Else

    End Select

    '**************************
    '***** Show the Tab Pages *****
    '**************************
    TabControl1.TabPages.Clear()

    ' The ranges must match the ones used to fill the controls above. The tabs are cleared first,
    ' so an id outside every range leaves no tab page at all.
    Select Case mSettings.AccessoryId
        '****************************************
        '***** AO Types *****
        '****************************************
      Case CirasLcsSettings.EAccId.eAO
        TabControl1.TabPages.Add(tpAOnly)
        '****************************************
        '***** PnCf Types *****
        '****************************************
      Case 1 To 499
        TabControl1.TabPages.Add(tpPnCf)
        '****************************************
        '***** Closed Types *****
        '****************************************
      Case 500 To 599
        TabControl1.TabPages.Add(tpClosed)
        '****************************************
        '***** Probe Types *****
        '****************************************
      Case 600 To 699
        TabControl1.TabPages.Add(tpProbes)
      Case Else
    End Select

    mSetupLoading = False

  End Sub

#End Region

End Class
