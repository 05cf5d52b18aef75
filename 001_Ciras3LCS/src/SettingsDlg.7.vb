' Checks the settings dialog's text boxes for each operating configuration and copies accepted
' numbers into the settings objects. Each Validated function parses one box at a time with
' Double.Parse and checks it against a fixed range, which can depend on probe type, accessory or a
' selected mode. An accepted value is stored at once. A rejected one shows an OKDlg, focuses that
' box and stops the remaining checks. The shared success flag gates every later step, so only the
' first error is reported, and values accepted before it are already stored. Most functions end
' with the same Diff Bal reminder, which never changes the returned result.
Option Strict On

Imports System.Math

Partial Public Class SettingsDlg
    Inherits System.Windows.Forms.Form

#Region "Local variables and general add-ins"

#End Region

#Region "Open Circuit Group OCG"

    ''' <summary>
    ''' Checks the analyzer flow box for this group and writes it to mSettings.FlowRateAnalyser. The
    ''' lower bound depends on ProbeType: 30 is accepted for probe type 0 but rejected for any other
    ''' type. Returns False on rejection, leaving focus on tbAnFlowAO.
    ''' </summary>
    Private Function AoValidated() As Boolean
        Dim d As Double
        Dim success As Boolean = True
        d = 0.0
        ' success is still True here, so this block always runs; the guard gives it the same shape
        ' as the multi-field validators.
        If success Then
            Try
                ' Double.Parse follows the current culture's number format. Empty or non-numeric
                ' text throws, and the catch substitutes -1, which lies below both accepted
                ' ranges, so it is reported like any out-of-range entry.
                d = Double.Parse(tbAnFlowAO.Text)
            Catch ex As System.Exception
                d = -1
            End Try
            'Must check if within CO2 range
            Select Case mSettings.ProbeType
                ' Probe type 0 allows any flow from 0 to 100. Every other probe type needs at
                ' least 50: 49.9 fails and 50 passes, because both bounds are inclusive.
                Case 0
                    If d >= 0 AndAlso d <= 100 Then
                        mSettings.FlowRateAnalyser = d
                    Else
                        Dim hDlg As New OKDlg("Analyzer flow must be between 0 and 100.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbAnFlowAO.Focus()
                        success = False
                    End If
                Case Else
                    If d >= 50 AndAlso d <= 100 Then
                        mSettings.FlowRateAnalyser = d
                    Else
                        Dim hDlg As New OKDlg("Analyzer flow must be between 50 and 100.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbAnFlowAO.Focus()
                        success = False
                    End If
            End Select
        End If
        ' The Diff Bal reminder appears whatever the validation outcome, even right after an error
        ' dialog, and does not alter the returned value. It reads Settings, not mSettings.
        If Settings.ZeroMode = "Auto Zero/Stored Diff Bal" Then
            If Not Settings.DiffBalsStored Then
                Dim nextStep As String = "Warning: Diff Bal coefficients should be refreshed daily."
                nextStep &= vbCrLf
                nextStep &= "Please go to Operations>Calibration>Store Diff Bal and perform Diff Bal calibration."
                Dim hDlg As New OKDlg(nextStep, "CIRAS-3")
                hDlg.ShowDialog()
                hDlg.Dispose()
            End If
        End If
        ' True only when the flow value was accepted and stored.
        Return success
    End Function

#End Region

    ''' <summary>
    ''' Checks the main panel fields in a fixed order: CO2 reference, H2O reference and analyzer
    ''' flow. Unless the accessory is eAO, it then checks cuvette flow, light intensity, LED shares,
    ''' set temperature, leaf area, boundary resistance and stomatal percent. Each check runs only
    ''' while success is True, so the first failure stops the chain. Fields accepted before it have
    ''' already been written to mSettings and remain there.
    ''' </summary>
    Private Function PlcValidated() As Boolean
        Dim d As Double
        Dim success As Boolean = True
        d = 0.0


        'CO2
        If success Then
            ' In the ambient CO2 mode the box is ignored entirely and nothing is stored.
            If Not mSettings.CO2ReferenceMode = "Ambient (Remove Chemicals)" Then
                Try
                    d = Double.Parse(tbCO2rOption.Text)
                    If d >= 0 AndAlso d <= 2000 Then
                        ' The same checked number goes to a different field per mode. Both
                        ' reference-air modes store CO2FixedRefValue, the fixed analysis mode
                        ' stores CO2FixedAValue, and any other mode string passes the range check
                        ' without storing anything.
                        If mSettings.CO2ReferenceMode = "Exact Reference Air" OrElse mSettings.CO2ReferenceMode = "Approximate Reference Air" Then
                            mSettings.CO2FixedRefValue = d
                        ElseIf mSettings.CO2ReferenceMode = "Fixed Analysis Air" Then
                            mSettings.CO2FixedAValue = d
                        End If
                    End If
                Catch ex As System.Exception
                    ' A parse failure leaves d at -1, so the check below raises the error; it
                    ' repeats the 0 to 2000 test outside the Try. A valid number keeps its value
                    ' and passes that second test silently.
                    d = -1
                End Try
                'Must check if within CO2 range
                If d < 0 OrElse d > 2000 Then
                    Dim hDlg As New OKDlg("CO2 value must be between 0 and 2000.", "CIRAS-3")
                    hDlg.ShowDialog()
                    tbCO2rOption.Focus()
                    success = False
                End If
            End If
        End If


        'H2O ref option
        If success Then
            Try
                ' The H2O box is parsed before the mode is examined, so a bad entry matters only
                ' for the modes that read it.
                d = Double.Parse(tbH2OOption.Text)
            Catch ex As System.Exception
                d = -1
            End Try
            Select Case mSettings.H2OReferenceMode 'as these are selected radio buttons and the components are signal enabled/disabled, you have to be very careful not to try and enter/change another control that is later disabled
                ' Each H2O mode has its own range and target field: percent 0 to 100, fixed
                ' reference 0 to 70, VPD 0 to 10. An entry of 50 is therefore accepted as a
                ' percent but rejected as a fixed reference.
                Case "Fixed % of Reference"
                    If d >= 0 AndAlso d <= 100 Then
                        mSettings.H2OFixedFraction = d
                    Else
                        Dim hDlg As New OKDlg("H2O percent must be between 0 and 100.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbH2OOption.Focus()
                        success = False
                    End If
                Case "Fixed Reference mb"
                    If d >= 0 AndAlso d <= 70 Then
                        mSettings.H2OFixedMb = d
                    Else
                        Dim hDlg As New OKDlg("H2O reference must be between 0 and 70.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbH2OOption.Focus()
                        success = False
                    End If
                Case "Constant VPD"
                    If d >= 0 AndAlso d <= 10 Then
                        mSettings.H2OConstantVPD = d
                    Else
                        Dim hDlg As New OKDlg("VPD must be between 0 and 10.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbH2OOption.Focus()
                        success = False
                    End If
                ' Ambient mode takes no value, so whatever is in the box is neither checked nor
                ' stored, and success stays True.
                Case "Ambient (Remove Chemicals)"
            End Select
        End If

        'Analyzer flow
        If success Then
            Try
                d = Double.Parse(tbAnFlow.Text)
            Catch ex As System.Exception
                d = -1
            End Try
            ' Applies the same probe-dependent flow rule as AoValidated, reading tbAnFlow instead.
            Select Case mSettings.ProbeType
                Case 0
                    If d >= 0 AndAlso d <= 100 Then
                        mSettings.FlowRateAnalyser = d
                    Else
                        Dim hDlg As New OKDlg("Analyzer flow must be between 0 and 100.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbAnFlow.Focus()
                        success = False
                    End If
                Case Else
                    If d >= 50 AndAlso d <= 100 Then
                        mSettings.FlowRateAnalyser = d
                    Else
                        Dim hDlg As New OKDlg("Analyzer flow must be between 50 and 100.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbAnFlow.Focus()
                        success = False
                    End If
            End Select
        End If

        'Let the user change the Cuvette flow and PAR, because the intensity may be different.
        If mSettings.AccessoryId <> CirasLcsSettings.EAccId.eAO Then
            'Cuvette flow
            If success Then
                ' Here a parse failure yields 0 rather than -1; both lie below 150, so an empty or
                ' non-numeric cuvette flow is still rejected.
                Try
                    d = Double.Parse(tbCuvFlow.Text)
                Catch ex As System.Exception
                    d = 0.0
                End Try
                ' Cuvette flow accepts 150 to 500 inclusive, regardless of probe type.
                If d >= 150 AndAlso d <= 500 Then
                    mSettings.FlowRateCuvette = d
                Else
                    Dim hDlg As New OKDlg("Cuvette flow must be between 150 and 500.", "CIRAS-3")
                    hDlg.ShowDialog()
                    tbCuvFlow.Focus()
                    success = False
                End If
            End If

            'Light Source and intensity (Note: Safe to use handler because it changed itself)
            If success Then
                Try
                    d = Double.Parse(tbLightIntensityOption.Text)
                Catch ex As System.Exception
                    d = -1
                End Try
                ' All three light source groups share the 0 to 2500 range, but the value goes only
                ' to the field for the current source. A LightSourceMode not listed here checks
                ' and stores nothing, even if the box holds text that would not parse.
                Select Case mSettings.LightSourceMode
                    Case "LED", "CFM-3"
                        If d >= 0 AndAlso d <= 2500 Then
                            mSettings.LEDValue = d
                        Else
                            Dim hDlg As New OKDlg("Intensity must be between 0 and 2500.", "CIRAS-3")
                            hDlg.ShowDialog()
                            tbLightIntensityOption.Focus()
                            success = False
                        End If
                    Case "Halogen"
                        If d >= 0 AndAlso d <= 2500 Then
                            mSettings.HalogenValue = d
                        Else
                            Dim hDlg As New OKDlg("Intensity must be between 0 and 2500.", "CIRAS-3")
                            hDlg.ShowDialog()
                            tbLightIntensityOption.Focus()
                            success = False
                        End If
                    Case "User"
                        If d >= 0 AndAlso d <= 2500 Then
                            mSettings.UserPARValue = d
                        Else
                            Dim hDlg As New OKDlg("Intensity must be between 0 and 2500.", "CIRAS-3")
                            hDlg.ShowDialog()
                            tbLightIntensityOption.Focus()
                            success = False
                        End If
                End Select
            End If

            ' The four colour shares are checked only for LED and CFM-3 sources. For Halogen or
            ' User the boxes are skipped and the stored shares are left unchanged.
            If mSettings.LightSourceMode = "LED" OrElse mSettings.LightSourceMode = "CFM-3" Then
                'LED percentages
                If success Then
                    Try
                        ' Each share is parsed, range-checked against 0 to 100 and stored before
                        ' the next one is read. If green then fails, the new red value is already
                        ' in mSettings.
                        d = Double.Parse(tbRedPc.Text)
                    Catch ex As System.Exception
                        d = -1
                    End Try
                    If d < 0 OrElse d > 100 Then
                        Dim hDlg As New OKDlg("Red must be between 0 and 100.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbRedPc.Focus()
                        success = False
                    Else
                        mSettings.LEDRedValue = d
                    End If
                End If


                If success Then
                    Try
                        d = Double.Parse(tbGreenPc.Text)
                    Catch ex As System.Exception
                        d = -1
                    End Try
                    If d < 0 OrElse d > 100 Then
                        Dim hDlg As New OKDlg("Green must be between 0 and 100.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbGreenPc.Focus()
                        success = False
                    Else
                        mSettings.LEDGreenValue = d
                    End If
                End If


                If success Then
                    Try
                        d = Double.Parse(tbBluePc.Text)
                    Catch ex As System.Exception
                        d = -1
                    End Try
                    If d < 0 OrElse d > 100 Then
                        Dim hDlg As New OKDlg("Blue must be between 0 and 100.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbBluePc.Focus()
                        success = False
                    Else
                        mSettings.LEDBlueValue = d
                    End If
                End If


                If success Then
                    Try
                        d = Double.Parse(tbWhitePc.Text)
                    Catch ex As System.Exception
                        d = -1
                    End Try
                    If d < 0 OrElse d > 100 Then
                        Dim hDlg As New OKDlg("White must be between 0 and 100.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbWhitePc.Focus()
                        success = False
                    Else
                        mSettings.LEDWhiteValue = d
                    End If
                End If

                If success Then
                    ' This runs only after all four shares have passed, so each term is already
                    ' between 0 and 100. The test is exact equality on the shares summed as
                    ' Decimals: 40 + 30 + 20 + 10 passes, 40 + 30 + 20 + 9 does not. Focus goes to
                    ' red because no single box is at fault.
                    If CDec(mSettings.LEDRedValue) + CDec(mSettings.LEDGreenValue) + CDec(mSettings.LEDBlueValue) + CDec(mSettings.LEDWhiteValue) <> 100D Then
                        Dim hDlg As New OKDlg("The sum of red, green, blue and white must equal 100.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbRedPc.Focus()
                        success = False
                    End If
                End If
            End If

            'set temperature options
            If mSettings.ProbeType = 5 OrElse mSettings.ProbeType = 7 OrElse mSettings.ProbeType = 8 Then
                ' Only probe types 5, 7 and 8 have a set temperature here, and only while the box
                ' is enabled; otherwise SetTpValue keeps its previous value.
                If success AndAlso tbSetTemp.Enabled Then
                    Try
                        d = Double.Parse(tbSetTemp.Text)
                    Catch ex As System.Exception
                        ' -1.0 is below the lower bound of 0, so unparseable text fails the 0 to
                        ' 45 check.
                        d = -1.0
                    End Try
                    If d < 0 OrElse d > 45 Then 'still uncertain about this range
                        Dim hDlg As New OKDlg("Temperature must be between 0 and 45.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbSetTemp.Focus()
                        success = False
                    Else
                        mSettings.SetTpValue = d
                    End If
                End If
            End If

            ' Leaf area accepts 0 to 50 inclusive.
            If success Then
                Try
                    d = Double.Parse(tbLeafArea.Text)
                Catch ex As System.Exception
                    d = -1.0
                End Try
                If d < 0 OrElse d > 50 Then
                    Dim hDlg As New OKDlg("Leaf Area must be between 0 and ?.", "CIRAS-3")
                    hDlg.ShowDialog()
                    tbLeafArea.Focus()
                    success = False
                Else
                    mSettings.LeafArea = d
                End If
            End If
            If success Then
                Try
                    d = Double.Parse(tbBR.Text)
                Catch ex As System.Exception
                    d = -1.0
                End Try
                ' Boundary resistance must stay below 1: 0.999 passes and 1 fails.
                If d < 0 OrElse d > 0.999 Then
                    Dim hDlg As New OKDlg("Resistance must be between 0 and 0.999.", "CIRAS-3")
                    hDlg.ShowDialog()
                    tbBR.Focus()
                    success = False
                Else
                    mSettings.BoundaryResistance = d
                End If
            End If
            If success Then
                Try
                    d = Double.Parse(tbStomata.Text)
                Catch ex As System.Exception
                    d = -1.0
                End Try
                ' Stomatal percent accepts 0 to 100 and is the last field checked in this chain.
                If d < 0 OrElse d > 100 Then
                    Dim hDlg As New OKDlg("Stomatal percent must be between 0 and 100.", "CIRAS-3")
                    hDlg.ShowDialog()
                    tbStomata.Focus()
                    success = False
                Else
                    mSettings.StomataPc = d
                End If
            End If
        End If

        ' Shows the same Diff Bal reminder as AoValidated. It appears even when the accessory is
        ' eAO, whatever the value of success.
        If Settings.ZeroMode = "Auto Zero/Stored Diff Bal" Then
            If Not Settings.DiffBalsStored Then
                Dim nextStep As String = "Warning: Diff Bal coefficients should be refreshed daily."
                nextStep &= vbCrLf
                nextStep &= "Please go to Operations>Calibration>Store Diff Bal and perform Diff Bal calibration."
                Dim hDlg As New OKDlg(nextStep, "CIRAS-3")
                hDlg.ShowDialog()
                hDlg.Dispose()
            End If
        End If
        ' False if any checked field failed. With an eAO accessory, only the CO2, H2O and analyzer
        ' flow checks run before this returns.
        Return success
    End Function

    ''' <summary>
    ''' Checks the boxes with the CF suffix: light intensity, LED shares, set temperature and leaf
    ''' area. It writes to the same mSettings fields as PlcValidated, so the last panel checked
    ''' determines the stored values. When the accessory is eAO, only leaf area is checked.
    ''' </summary>
    Private Function CFValidated() As Boolean
        Dim d As Double
        Dim success As Boolean = True
        d = 0.0

        'Light Source and intensity (Note: Safe to use handler because it changed itself)
        If mSettings.AccessoryId <> CirasLcsSettings.EAccId.eAO Then

            ' success is always True at this point.
            If success Then
                Try
                    d = Double.Parse(tbLightIntensityOptionCF.Text)
                Catch ex As System.Exception
                    d = -1
                End Try
                ' Applies the same per-source intensity rule as PlcValidated, read from
                ' tbLightIntensityOptionCF.
                Select Case mSettings.LightSourceMode
                    Case "LED", "CFM-3"
                        If d >= 0 AndAlso d <= 2500 Then
                            mSettings.LEDValue = d
                        Else
                            Dim hDlg As New OKDlg("Intensity must be between 0 and 2500.", "CIRAS-3")
                            hDlg.ShowDialog()
                            tbLightIntensityOptionCF.Focus()
                            success = False
                        End If
                    Case "Halogen"
                        If d >= 0 AndAlso d <= 2500 Then
                            mSettings.HalogenValue = d
                        Else
                            Dim hDlg As New OKDlg("Intensity must be between 0 and 2500.", "CIRAS-3")
                            hDlg.ShowDialog()
                            tbLightIntensityOptionCF.Focus()
                            success = False
                        End If
                    Case "User"
                        If d >= 0 AndAlso d <= 2500 Then
                            mSettings.UserPARValue = d
                        Else
                            Dim hDlg As New OKDlg("Intensity must be between 0 and 2500.", "CIRAS-3")
                            hDlg.ShowDialog()
                            tbLightIntensityOptionCF.Focus()
                            success = False
                        End If
                End Select
            End If

            ' LED shares are checked for LED and CFM-3 only, using the CF boxes, and each is
            ' stored as soon as it passes.
            If mSettings.LightSourceMode = "LED" OrElse mSettings.LightSourceMode = "CFM-3" Then
                'LED percentages
                If success Then
                    Try
                        d = Double.Parse(tbRedPcCF.Text)
                    Catch ex As System.Exception
                        d = -1
                    End Try
                    If d < 0 OrElse d > 100 Then
                        Dim hDlg As New OKDlg("Red must be between 0 and 100.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbRedPcCF.Focus()
                        success = False
                    Else
                        mSettings.LEDRedValue = d
                    End If
                End If

                If success Then
                    Try
                        d = Double.Parse(tbGreenPcCF.Text)
                    Catch ex As System.Exception
                        d = -1
                    End Try
                    If d < 0 OrElse d > 100 Then
                        Dim hDlg As New OKDlg("Green must be between 0 and 100.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbGreenPcCF.Focus()
                        success = False
                    Else
                        mSettings.LEDGreenValue = d
                    End If
                End If


                If success Then
                    Try
                        d = Double.Parse(tbBluePcCF.Text)
                    Catch ex As System.Exception
                        d = -1
                    End Try
                    If d < 0 OrElse d > 100 Then
                        Dim hDlg As New OKDlg("Blue must be between 0 and 100.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbBluePcCF.Focus()
                        success = False
                    Else
                        mSettings.LEDBlueValue = d
                    End If
                End If


                If success Then
                    Try
                        d = Double.Parse(tbWhitePcCF.Text)
                    Catch ex As System.Exception
                        d = -1
                    End Try
                    If d < 0 OrElse d > 100 Then
                        Dim hDlg As New OKDlg("White must be between 0 and 100.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbWhitePcCF.Focus()
                        success = False
                    Else
                        mSettings.LEDWhiteValue = d
                    End If
                End If

                If success Then
                    ' CDec converts each Double share before adding, so the sum avoids the small
                    ' binary rounding a Double sum can carry. The total must still be exactly 100.
                    If CDec(mSettings.LEDRedValue) + CDec(mSettings.LEDGreenValue) + CDec(mSettings.LEDBlueValue) + CDec(mSettings.LEDWhiteValue) <> 100D Then
                        Dim hDlg As New OKDlg("The sum of red, green, blue and white must equal 100.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbRedPcCF.Focus()
                        success = False
                    End If
                End If
            End If

            ' Unlike PlcValidated, this set temperature check has no probe type condition; it
            ' depends only on tbSetTempCF being enabled.
            If success AndAlso tbSetTempCF.Enabled Then
                Try
                    d = Double.Parse(tbSetTempCF.Text)
                Catch ex As System.Exception
                    d = -1.0
                End Try
                If d < 0 OrElse d > 45 Then 'still uncertain about this range
                    Dim hDlg As New OKDlg("Temperature must be between 0 and 45.", "CIRAS-3")
                    hDlg.ShowDialog()
                    tbSetTempCF.Focus()
                    success = False
                Else
                    mSettings.SetTpValue = d
                End If
            End If
        End If

        ' Here the reminder comes before the leaf area check, so it can appear before that box's
        ' error dialog.
        If Settings.ZeroMode = "Auto Zero/Stored Diff Bal" Then
            If Not Settings.DiffBalsStored Then
                Dim nextStep As String = "Warning: Diff Bal coefficients should be refreshed daily."
                nextStep &= vbCrLf
                nextStep &= "Please go to Operations>Calibration>Store Diff Bal and perform Diff Bal calibration."
                Dim hDlg As New OKDlg(nextStep, "CIRAS-3")
                hDlg.ShowDialog()
                hDlg.Dispose()
            End If
        End If

        ' Leaf area is checked even for an eAO accessory, provided nothing earlier failed, with
        ' the same 0 to 50 range.
        If success Then
            Try
                d = Double.Parse(tbLeafAreaCF.Text)
            Catch ex As System.Exception
                d = -1.0
            End Try
            If d < 0 OrElse d > 50 Then
                Dim hDlg As New OKDlg("Leaf Area must be between 0 and ?.", "CIRAS-3")
                hDlg.ShowDialog()
                tbLeafAreaCF.Focus()
                success = False
            Else
                mSettings.LeafArea = d
            End If
        End If

        ' False if any of the checks that ran rejected its box.
        Return success
    End Function

#Region "Closed Chamber, chamber option"

    ''' <summary>
    ''' Checks the closed chamber fields and writes them to Settings rather than mSettings. The
    ''' order is chamber volume, chamber area, collar volume, collar area, CO2 change limit, time
    ''' limit, then an accessory-dependent surface temperature. The first failure stops the rest.
    ''' </summary>
    Private Function ClosedValidated() As Boolean
        Dim d As Double
        ' d has no initial value here, but every path assigns it before it is compared.
        Dim success As Boolean = True

        ' success is always True here, so chamber volume is always checked.
        If success Then
            Try
                d = Double.Parse(tbChamberVolume.Text)
            Catch ex As System.Exception
                d = -1
            End Try
            ' Zero is accepted for every chamber and collar measurement. The upper limits differ:
            ' 10000 for chamber volume, 5000 for collar volume and 1000 for both areas.
            If d >= 0 AndAlso d <= 10000 Then
                Settings.ChamberVolume = d
            Else
                Dim hDlg As New OKDlg("Chamber volume must be between 0 and 10000.", "CIRAS-3")
                hDlg.ShowDialog()
                tbChamberVolume.Focus()
                success = False
            End If
        End If

        If success Then
            Try
                d = Double.Parse(tbChamberArea.Text)
            Catch ex As System.Exception
                d = -1
            End Try
            If d >= 0 AndAlso d <= 1000 Then
                Settings.ChamberArea = d
            Else
                Dim hDlg As New OKDlg("Chamber area must be between 0 and 1000.", "CIRAS-3")
                hDlg.ShowDialog()
                tbChamberArea.Focus()
                success = False
            End If
        End If

        If success Then
            Try
                d = Double.Parse(tbCollarVolume.Text)
            Catch ex As System.Exception
                d = -1
            End Try
            If d >= 0 AndAlso d <= 5000 Then
                Settings.CollarVolume = d
            Else
                Dim hDlg As New OKDlg("Collar volume must be between 0 and 5000.", "CIRAS-3")
                hDlg.ShowDialog()
                tbCollarVolume.Focus()
                success = False
            End If
        End If

        If success Then
            Try
                d = Double.Parse(tbCollarArea.Text)
            Catch ex As System.Exception
                d = -1
            End Try
            If d >= 0 AndAlso d <= 1000 Then
                Settings.CollarArea = d
            Else
                Dim hDlg As New OKDlg("Collar area must be between 0 and 1000.", "CIRAS-3")
                hDlg.ShowDialog()
                tbCollarArea.Focus()
                success = False
            End If
        End If

        'DeltaCO2 - now co2 fraction change...
        If success Then
            Try
                d = Double.Parse(tbDeltaCO2.Text)
            Catch ex As System.Exception
                d = -1
            End Try
            ' The CO2 change limit accepts 0 to 10000 and is stored as a Double.
            If d >= 0 AndAlso d <= 10000 Then
                Settings.MaxDeltaCO2 = d
            Else
                Dim hDlg As New OKDlg("CO2 must be between 0 and 10000.", "CIRAS-3")
                hDlg.ShowDialog()
                tbDeltaCO2.Focus()
                success = False
            End If
        End If

        'MaxDeltaTime
        If success Then
            Try
                d = Double.Parse(tbDeltaTime.Text)
            Catch ex As System.Exception
                d = -1
            End Try
            ' The time limit is range-checked as a Double before CInt rounds it. So 29.6 fails
            ' even though it would round to 30. CInt rounds half to even: 30.5 is stored as 30 and
            ' 31.5 as 32.
            If d >= 30 AndAlso d <= 10000 Then
                Settings.MaxDeltaTime = CInt(d)
            Else
                Dim hDlg As New OKDlg("Time must be between 30 and 10000.", "CIRAS-3")
                hDlg.ShowDialog()
                tbDeltaTime.Focus()
                success = False
            End If
        End If

        'Must get these Set Point values (if required)
        Select Case Settings.AccessoryId
            ' Only eSRC1 and eSRC1STP1 need a surface temperature; eSRC2 and every other accessory
            ' skip it.
            Case CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1
                'Temperature
                If success Then
                    Try
                        d = Double.Parse(tbSurfaceTemperature.Text)
                    Catch ex As System.Exception
                        ' The fallback is -100 rather than -1, because -1 is inside the accepted
                        ' range of -5 to 60 and would let unparseable text through.
                        d = -100.0
                    End Try
                    If d >= -5 AndAlso d <= 60 Then
                        Settings.TemperatureSurface = d
                    Else
                        Dim hDlg As New OKDlg("Surface temperature must be between -5 and 60.", "CIRAS-3")
                        hDlg.ShowDialog()
                        tbSurfaceTemperature.Focus()
                        success = False
                    End If
                End If

            ' eSRC2 has no set point to check here, so success is returned unchanged.
            Case CirasLcsSettings.EAccId.eSRC2
        End Select

        ' False if any closed chamber field failed; values accepted before the failure remain in
        ' Settings.
        Return success
    End Function

#End Region


#Region "Probe contols"
    ''' <summary>
    ''' Always returns True, because no probe control is checked.
    ''' </summary>
    Private Function ProbeValidated() As Boolean
        Dim result As Boolean = True

        Return result
    End Function
#End Region

End Class
