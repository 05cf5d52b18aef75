' Checks the numbers typed into the settings dialog's text boxes and copies each accepted value
' into a settings object, one block per field. Each block parses its box with Double.Parse and
' turns a parse failure into a fallback number outside the allowed range. It then compares the
' value against fixed bounds, which often depend on a mode string, the probe type or the
' accessory. On failure it shows a MsgDlg, focuses the offending box and clears the shared ok
' flag. Because later field blocks are guarded by ok, checking stops at the first bad field, while
' fields already accepted stay written. PlcValidated fills mSettings and ClosedValidated fills
' Settings, and both hand ok back to their caller.
Partial Public Class TabSettingsDlg
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------------
    ' Procedure : PlcValidated
    '---------------------------------------------------------------------------------------
    Private Function PlcValidated() As Boolean

        ' Validates the fields in a fixed order: CO2, then H2O, then analyser flow. Unless the
        ' accessory is eAO, it goes on to cuvette flow, light, LED mix, set temperature, leaf
        ' area, boundary resistance and stomata. It returns False at the first rejected field, and
        ' the Diff Bal reminder at the end is shown whatever the result.
        Dim d As Double
        Dim ok As Boolean = True

        ' d is shared by every block, and each block assigns it before reading it, so this
        ' starting value is never relied on.
        d = 0

        If ok Then
            ' Ambient mode takes no CO2 number, so the box is neither parsed nor checked. For the
            ' other modes, the number is stored in the field for the current mode as soon as it
            ' parses, and the 0 to 2000 check follows. A mode outside the three listed is range
            ' checked but stores nothing.
            If (mSettings.CO2ReferenceMode = "Ambient (remove chemicals)") Then
            Else
                Try
                    ' Double.Parse uses the current culture, so the expected decimal separator
                    ' follows the system's regional settings.
                    d = Double.Parse(tbCO2rOption.Text)
                    Select Case mSettings.CO2ReferenceMode
                        Case "Exact reference air", "Approximate reference air"
                            mSettings.CO2FixedRefValue = d
                        Case "Fixed analysis air"
                            mSettings.CO2FixedAValue = d
                    End Select
                Catch ex As Exception
                    ' -1 makes an unparsable entry, such as empty text or letters, fail the d < 0
                    ' test below.
                    d = -1
                End Try
                If (d < 0) OrElse (d > 2000) Then
                    Dim dlg As New MsgDlg("CO2 value must be between 0 and 2000", "CIRAS-3")
                    dlg.ShowDialog()
                    dlg.Dispose()
                    tbCO2rOption.Focus()
                    ok = False
                End If
            End If
        End If

        If ok Then
            Try
                ' d is parsed before the mode is examined, so in Ambient mode or an unlisted mode
                ' an unparsable H2O box is silently ignored rather than rejected.
                d = Double.Parse(tbH2OOption.Text)
            Catch ex As Exception
                d = -1
            End Try
            ' Each mode has its own upper bound and target field: percent 0 to 100, millibar 0 to
            ' 70, VPD 0 to 10. For example, 80 is accepted as a percent but rejected as millibars.
            Select Case mSettings.H2OReferenceMode
                Case "Fixed % of reference"
                    If d >= 0 AndAlso d <= 100 Then
                        mSettings.H2OFixedFraction = d
                    Else
                        Dim dlg As New MsgDlg("H2O percent must be between 0 and 100", "CIRAS-3")
                        dlg.ShowDialog()
                        dlg.Dispose()
                        tbH2OOption.Focus()
                        ok = False
                    End If
                Case "Fixed reference mb"
                    If d >= 0 AndAlso d <= 70 Then
                        mSettings.H2OFixedMb = d
                    Else
                        Dim dlg As New MsgDlg("H2O reference must be between 0 and 70", "CIRAS-3")
                        dlg.ShowDialog()
                        dlg.Dispose()
                        tbH2OOption.Focus()
                        ok = False
                    End If
                Case "Constant VPD"
                    If d >= 0 AndAlso d <= 10 Then
                        mSettings.H2OConstantVPD = d
                    Else
                        Dim dlg As New MsgDlg("VPD must be between 0 and 10", "CIRAS-3")
                        dlg.ShowDialog()
                        dlg.Dispose()
                        tbH2OOption.Focus()
                        ok = False
                    End If
                Case "Ambient (remove chemicals)"
            End Select
        End If

        If ok Then
            Try
                d = Double.Parse(tbAnFlow.Text)
            Catch ex As Exception
                d = -1
            End Try
            ' Probe type 0 accepts any analyser flow from 0 to 100, while every other probe type
            ' needs at least 50. So an entry of 40 passes only with probe type 0.
            Select Case mSettings.ProbeType
                Case 0
                    If (d >= 0 AndAlso d <= 100) Then
                        mSettings.FlowRateAnalyser = d
                    Else
                        Dim dlg As New MsgDlg("Analyzer flow must be between 0 and 100", "CIRAS-3")
                        dlg.ShowDialog()
                        dlg.Dispose()
                        tbAnFlow.Focus()
                        ok = False
                    End If
                Case Else
                    If (d >= 50 AndAlso d <= 100) Then
                        mSettings.FlowRateAnalyser = d
                    Else
                        Dim dlg As New MsgDlg("Analyzer flow must be between 50 and 100", "CIRAS-3")
                        dlg.ShowDialog()
                        dlg.Dispose()
                        tbAnFlow.Focus()
                        ok = False
                    End If
            End Select
        End If

        ' The eAO accessory skips everything from cuvette flow through stomata, so none of those
        ' boxes are read or stored for it.
        If mSettings.AccessoryId <> CirasLcsSettings.EAccId.eAO Then
            If ok Then
                Try
                    d = Double.Parse(tbCuvFlow.Text)
                Catch ex As Exception
                    ' Here the fallback is 0 rather than -1, and it still fails because the lower
                    ' bound is 150.
                    d = 0
                End Try
                If (d >= 150 AndAlso d <= 500) Then
                    mSettings.FlowRateCuvette = d
                Else
                    Dim dlg As New MsgDlg("Cuvette flow must be between 150 and 500", "CIRAS-3")
                    dlg.ShowDialog()
                    dlg.Dispose()
                    tbCuvFlow.Focus()
                    ok = False
                End If
            End If

            If ok Then
                Try
                    d = Double.Parse(tbLightIntensityOption.Text)
                Catch ex As Exception
                    d = -1
                End Try
                ' All three light modes share the 0 to 2500 range but store into separate fields,
                ' so a value typed in one mode leaves the other modes' values untouched. A mode
                ' not listed leaves the box unchecked.
                Select Case mSettings.LightSourceMode
                    Case "LED", "CFM-3"
                        If d >= 0 AndAlso d <= 2500 Then
                            mSettings.LEDValue = d
                        Else
                            Dim dlg As New MsgDlg("Intensity must be between 0 and 2500", "CIRAS-3")
                            dlg.ShowDialog()
                            dlg.Dispose()
                            tbLightIntensityOption.Focus()
                            ok = False
                        End If
                    Case "Halogen"
                        If d >= 0 AndAlso d <= 2500 Then
                            mSettings.HalogenValue = d
                        Else
                            Dim dlg As New MsgDlg("Intensity must be between 0 and 2500", "CIRAS-3")
                            dlg.ShowDialog()
                            dlg.Dispose()
                            tbLightIntensityOption.Focus()
                            ok = False
                        End If
                    Case "User"
                        If d >= 0 AndAlso d <= 2500 Then
                            mSettings.UserPARValue = d
                        Else
                            Dim dlg As New MsgDlg("Intensity must be between 0 and 2500", "CIRAS-3")
                            dlg.ShowDialog()
                            dlg.Dispose()
                            tbLightIntensityOption.Focus()
                            ok = False
                        End If
                End Select
            End If

            ' Each channel percentage is checked and stored in turn (red, green, blue, white), and
            ' only when all four pass is their total compared with 100.
            If mSettings.LightSourceMode = "LED" OrElse mSettings.LightSourceMode = "CFM-3" Then
                If ok Then
                    Try
                        d = Double.Parse(tbRedPc.Text)
                    Catch ex As Exception
                        d = -1
                    End Try
                    If d < 0 OrElse d > 100 Then
                        Dim dlg As New MsgDlg("Red must be between 0 and 100", "CIRAS-3")
                        dlg.ShowDialog()
                        dlg.Dispose()
                        tbRedPc.Focus()
                        ok = False
                    Else
                        mSettings.LEDRedValue = d
                    End If
                End If
                If ok Then
                    Try
                        d = Double.Parse(tbGreenPc.Text)
                    Catch ex As Exception
                        d = -1
                    End Try
                    If d < 0 OrElse d > 100 Then
                        Dim dlg As New MsgDlg("Green must be between 0 and 100", "CIRAS-3")
                        dlg.ShowDialog()
                        dlg.Dispose()
                        tbGreenPc.Focus()
                        ok = False
                    Else
                        mSettings.LEDGreenValue = d
                    End If
                End If
                If ok Then
                    Try
                        d = Double.Parse(tbBluePc.Text)
                    Catch ex As Exception
                        d = -1
                    End Try
                    If d < 0 OrElse d > 100 Then
                        Dim dlg As New MsgDlg("Blue must be between 0 and 100", "CIRAS-3")
                        dlg.ShowDialog()
                        dlg.Dispose()
                        tbBluePc.Focus()
                        ok = False
                    Else
                        mSettings.LEDBlueValue = d
                    End If
                End If
                If ok Then
                    Try
                        d = Double.Parse(tbWhitePc.Text)
                    Catch ex As Exception
                        d = -1
                    End Try
                    If d < 0 OrElse d > 100 Then
                        Dim dlg As New MsgDlg("White must be between 0 and 100", "CIRAS-3")
                        dlg.ShowDialog()
                        dlg.Dispose()
                        tbWhitePc.Focus()
                        ok = False
                    Else
                        mSettings.LEDWhiteValue = d
                    End If
                End If
                If ok Then
                    ' Each Double goes through CDec before adding, so decimal entries such as
                    ' 33.3, 33.3 and 33.4 total exactly 100. Added as Doubles they can carry a
                    ' tiny binary rounding error that would fail the <> 100 test. Focus goes to
                    ' the red box whichever channel is off.
                    If (CDec(mSettings.LEDRedValue) + CDec(mSettings.LEDGreenValue) + CDec(mSettings.LEDBlueValue) + CDec(mSettings.LEDWhiteValue) <> 100) Then
                        Dim dlg As New MsgDlg("Sum of red, green, blue and white must be exactly 100%", "CIRAS-3")
                        dlg.ShowDialog()
                        dlg.Dispose()
                        tbRedPc.Focus()
                        ok = False
                    End If
                End If

            End If

            ' Set temperature is checked only for probe types 5, 7 and 8, and only while its box
            ' is enabled. With a disabled box SetTpValue keeps whatever value it already had.
            If mSettings.ProbeType = 5 OrElse mSettings.ProbeType = 7 OrElse mSettings.ProbeType = 8 Then
                If ok AndAlso tbSetTemp.Enabled Then
                    Try
                        d = Double.Parse(tbSetTemp.Text)
                    Catch ex As Exception
                        d = -1
                    End Try
                    If d < 0 OrElse d > 45 Then
                        Dim dlg As New MsgDlg("Temperature must be between 0 and 45", "CIRAS-3")
                        dlg.ShowDialog()
                        dlg.Dispose()
                        tbSetTemp.Focus()
                        ok = False
                    Else
                        mSettings.SetTpValue = d
                    End If
                End If
            End If

            If ok Then
                Try
                    d = Double.Parse(tbLeafArea.Text)
                Catch ex As Exception
                    d = -1
                End Try
                ' Both ends are inclusive, so a leaf area of 0 or 50 is accepted.
                If d < 0 OrElse d > 50 Then
                    Dim dlg As New MsgDlg("Leaf area must be between 0 and ?", "CIRAS-3")
                    dlg.ShowDialog()
                    dlg.Dispose()
                    tbLeafArea.Focus()
                    ok = False
                Else
                    mSettings.LeafArea = d
                End If
            End If

            If ok Then
                Try
                    d = Double.Parse(tbBR.Text)
                Catch ex As Exception
                    d = -1
                End Try
                ' Boundary resistance must stay below 1: 0.999 passes, while 1 fails.
                If d < 0 OrElse d > 0.999 Then
                    Dim dlg As New MsgDlg("Resistance must be between 0 and .999", "CIRAS-3")
                    dlg.ShowDialog()
                    dlg.Dispose()
                    tbBR.Focus()
                    ok = False
                Else
                    mSettings.BoundaryResistance = d
                End If
            End If

            If ok Then
                Try
                    d = Double.Parse(tbStomata.Text)
                Catch ex As Exception
                    d = -1
                End Try
                If d < 0 OrElse d > 100 Then
                    Dim dlg As New MsgDlg("Stomatal percent must be between 0 and 100", "CIRAS-3")
                    dlg.ShowDialog()
                    dlg.Dispose()
                    tbStomata.Focus()
                    ok = False
                Else
                    mSettings.StomataPc = d
                End If
            End If
        End If

        ' This reminder sits outside every ok guard, so it can appear even after a rejected field,
        ' and it never changes the returned result. It reads Settings, not mSettings.
        If (Settings.ZeroMode = "Auto zero, stored Diff Bal") Then
            If Not Me.Settings.DiffBalsStored Then
                Dim msg As String = "Warning: Diff Bal coefficients not yet determined."
                msg &= vbCrLf
                msg &= "Please go to Operations>Calibration>Store Diff Bal and perform Diff Bal Calibration."
                Dim warnDlg As New MsgDlg(msg, "CIRAS-3")
                warnDlg.ShowDialog()
                warnDlg.Dispose()
            End If
        End If

        Return ok

    End Function

    '---------------------------------------------------------------------------------------
    ' Procedure : ClosedValidated
    '---------------------------------------------------------------------------------------
    Private Function ClosedValidated() As Boolean

        ' Checks the closed-chamber fields in order: chamber volume and area, collar volume and
        ' area, maximum CO2 change and maximum time. For the SRC1 accessories it then checks
        ' surface temperature. Each accepted value is written straight into Settings, and checking
        ' stops at the first rejected one.
        Dim d As Double
        Dim ok As Boolean = True

        ' ok is always True at this point; the guard only keeps this block in the same shape as
        ' those after it.
        If ok Then
            Try
                d = Double.Parse(tbChamberVolume.Text)
            Catch ex As Exception
                d = -1
            End Try
            If d >= 0 AndAlso d <= 10000 Then
                Settings.ChamberVolume = d
            Else
                Dim dlg As New MsgDlg("Chamber volume must be between 0 and 10000", "CIRAS-3")
                dlg.ShowDialog()
                dlg.Dispose()
                tbChamberVolume.Focus()
                ok = False
            End If
        End If

        If ok Then
            Try
                d = Double.Parse(tbChamberArea.Text)
            Catch ex As Exception
                d = -1
            End Try
            If d >= 0 AndAlso d <= 1000 Then
                Settings.ChamberArea = d
            Else
                Dim dlg As New MsgDlg("Chamber area must be between 0 and 1000", "CIRAS-3")
                dlg.ShowDialog()
                dlg.Dispose()
                tbChamberArea.Focus()
                ok = False
            End If
        End If

        If ok Then
            Try
                d = Double.Parse(tbCollarVolume.Text)
            Catch ex As Exception
                d = -1
            End Try
            If d >= 0 AndAlso d <= 5000 Then
                Settings.CollarVolume = d
            Else
                Dim dlg As New MsgDlg("Collar volume must be between 0 and 5000", "CIRAS-3")
                dlg.ShowDialog()
                dlg.Dispose()
                tbCollarVolume.Focus()
                ok = False
            End If
        End If

        If ok Then
            Try
                d = Double.Parse(tbCollarArea.Text)
            Catch ex As Exception
                d = -1
            End Try
            If d >= 0 AndAlso d <= 1000 Then
                Settings.CollarArea = d
            Else
                Dim dlg As New MsgDlg("Collar area must be between 0 and 1000", "CIRAS-3")
                dlg.ShowDialog()
                dlg.Dispose()
                tbCollarArea.Focus()
                ok = False
            End If
        End If

        If ok Then
            Try
                d = Double.Parse(tbDeltaCO2.Text)
            Catch ex As Exception
                d = -1
            End Try
            If d >= 0 AndAlso d <= 10000 Then
                Settings.MaxDeltaCO2 = d
            Else
                Dim dlg As New MsgDlg("CO2 must be between 0 and 10000", "CIRAS-3")
                dlg.ShowDialog()
                dlg.Dispose()
                tbDeltaCO2.Focus()
                ok = False
            End If
        End If

        If ok Then
            Try
                d = Double.Parse(tbDeltaTime.Text)
            Catch ex As Exception
                d = -1
            End Try
            If d >= 30 AndAlso d <= 10000 Then
                ' CInt rounds to the nearest whole number with ties going to the even one, so 45.5
                ' stores 46 and 44.5 stores 44. The 30 to 10000 test is applied to the unrounded
                ' value, so 29.6 is rejected.
                Settings.MaxDeltaTime = CInt(d)
            Else
                Dim dlg As New MsgDlg("Time must be between 30 and 10000", "CIRAS-3")
                dlg.ShowDialog()
                dlg.Dispose()
                tbDeltaTime.Focus()
                ok = False
            End If
        End If

        ' Surface temperature applies only to the SRC1 and SRC1STP1 accessories; eSRC2 and any
        ' other accessory leave it unchecked.
        Select Case Settings.AccessoryId
            Case CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1
                If ok Then
                    Try
                        d = Double.Parse(tbSurfaceTemperature.Text)
                    Catch ex As Exception
                        ' The fallback is -100 here because -1 lies inside the allowed -5 to 60
                        ' range and would let an unparsable entry through.
                        d = -100
                    End Try
                    If d >= -5 AndAlso d <= 60 Then
                        Settings.TemperatureSurface = d
                    Else
                        Dim dlg As New MsgDlg("Surface temperature must be between -5 and 60", "CIRAS-3")
                        dlg.ShowDialog()
                        dlg.Dispose()
                        tbSurfaceTemperature.Focus()
                        ok = False
                    End If
                End If

            Case CirasLcsSettings.EAccId.eSRC2
        End Select

        Return ok

    End Function

    '---------------------------------------------------------------------------------------
    ' Procedure : ProbeValidated
    '---------------------------------------------------------------------------------------
    Private Function ProbeValidated() As Boolean

        ' No probe fields are checked, so this always reports success.
        Dim ok As Boolean = True
        Return ok

    End Function


End Class
