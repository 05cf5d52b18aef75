' Sets up and runs a dialog for viewing and editing the control settings held in mSettings,
' showing one tab page chosen by mSettings.AccessoryId. The Load handler picks the page, fills its
' fields and comment widgets from mSettings and the shared gComments and gCommentValue globals,
' then clears mSettings.Modified so editing starts under an unmodified title. Every function key,
' and every button click passed on as a function key, is funnelled into AllKeyDown. That method
' closes the dialog, queues environmental control commands on gMainForm, collects comment text,
' toggles the backlight, or opens the graph, CFM and help dialogs. FormValidated is called before
' closing with OK, sending commands, or opening the graph and CFM dialogs.
Partial Public Class ControlDlg
    Inherits Form

    '***************************************************************************
    'Display the current control settings, allow changes or updates
    '***************************************************************************

#Region " Form Load "

    Private Sub ControlDlg_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short
        ' Removing every page before adding one leaves exactly one tab visible, so each accessory
        ' sees only the controls that apply to it.
        tcControls.TabPages.Clear()
        ' Select Case runs only the first matching Case, so the insect-chamber id and the three
        ' CFM ids are tested before the 5 To 499 range and keep their own pages even if their
        ' values fall in that range; any other id gets the closed-and-probes page.
        Select Case mSettings.AccessoryId
            Case CirasLcsSettings.EAccId.eInsectChamber
                tcControls.TabPages.Add(tpInsectChamber)

            Case CirasLcsSettings.EAccId.e18CFM, _
                CirasLcsSettings.EAccId.e18x25CFM, _
                CirasLcsSettings.EAccId.e7x25CFM
                tcControls.TabPages.Add(tpCF)

            Case 5 To 499
                tcControls.TabPages.Add(tpPlcControls)

            Case Else
                tcControls.TabPages.Add(tpClosedandProbes)
        End Select

        'Setup the CO2
        SetupCO2()

        'Setup the H2O
        SetupH2O()

        Select Case mSettings.AccessoryId
            'first setup insect chamber frame if needed
            Case CirasLcsSettings.EAccId.eInsectChamber
                ' Settings values are assigned straight to Text, relying on Visual Basic's
                ' implicit conversion to string.
                tbCuvFlowInsect.Text = mSettings.FlowRateCuvette
                tbInsectWeight.Text = mSettings.InsectWeight
                tbNumInsect.Text = mSettings.NumInsects
                ' Focus starts on a control listed in the shared KeyDown handler, so function keys
                ' reach AllKeyDown as soon as the dialog opens.
                cbCO2Insect.Focus()
                ' Both radio buttons are set explicitly in each branch, and the comment box is
                ' shown only when gComments is true, carrying the current gCommentValue; the same
                ' pattern repeats for every page below.
                If gComments Then
                    rbCommentYesInsect.Checked = True
                    rbCommentNoInsect.Checked = False
                    tbCommentInsect.Visible = True
                    tbCommentInsect.Text = gCommentValue
                Else
                    rbCommentNoInsect.Checked = True
                    rbCommentYesInsect.Checked = False
                    tbCommentInsect.Visible = False
                End If

            Case 5 To 499
                'second setup the PAR and RGBW
                Call SetupPARandRGBW()

                'third setup the temperature sensor
                SetupTemperatureSensor()

                tbCuvFlow.Text = mSettings.FlowRateCuvette
                ' The n2 format gives two decimals with group separators, so a leaf area of 1234.5
                ' shows as 1,234.50 under an English culture.
                tbLeafArea.Text = String.Format("{0:n2}", mSettings.LeafArea)
                cbCO2.Focus()
                If gComments Then
                    rbCommentYes.Checked = True
                    rbCommentNo.Checked = False
                    'place the widgets in the message box.
                    tbComment.Visible = True
                    tbComment.Text = gCommentValue
                Else
                    rbCommentNo.Checked = True
                    rbCommentYes.Checked = False
                    tbComment.Visible = False
                End If

            Case CirasLcsSettings.EAccId.e18CFM, _
                CirasLcsSettings.EAccId.e18x25CFM, _
                CirasLcsSettings.EAccId.e7x25CFM
                'setup closed widgets
                rbCommentNoCF.Focus()
                'Comment Box
                If gComments Then
                    rbCommentYesCF.Checked = True
                    rbCommentNoCF.Checked = False
                    'place the widgets in the message box.
                    tbCommentCF.Visible = True
                    tbCommentCF.Text = gCommentValue
                Else
                    rbCommentNoCF.Checked = True
                    rbCommentYesCF.Checked = False
                    tbCommentCF.Visible = False
                End If

            ' Ids not matched above fill only the comment widgets of the closed-and-probes page.
            Case Else
                'setup closed widgets
                rbCommentNoClosed.Focus()
                'Comment Box
                If gComments Then
                    rbCommentYesClosed.Checked = True
                    rbCommentNoClosed.Checked = False
                    'place the widgets in the message box.
                    tbCommentClosed.Visible = True
                    tbCommentClosed.Text = gCommentValue
                Else
                    rbCommentNoClosed.Checked = True
                    rbCommentYesClosed.Checked = False
                    tbCommentClosed.Visible = False
                End If
        End Select

        ' A separate Select decides btn7's visibility: it is shown only for the nine ids listed
        ' here and hidden for all others.
        Select Case mSettings.AccessoryId
            Case CirasLcsSettings.EAccId.e18CFM, _
                CirasLcsSettings.EAccId.e18x25CFM, _
                CirasLcsSettings.EAccId.e7x25CFM, _
                CirasLcsSettings.EAccId.eCFM, _
                CirasLcsSettings.EAccId.ePLC318CFM, _
                CirasLcsSettings.EAccId.ePLC318x25CFM, _
                CirasLcsSettings.EAccId.ePLC37x25CFM, _
                CirasLcsSettings.EAccId.ePLC3B18x25CFM, _
                CirasLcsSettings.EAccId.ePLC3B7x25CFM
                btn7.Visible = True
            Case Else
                btn7.Visible = False
        End Select

        ' Cleared after every field is filled, so the dialog opens titled Controls whatever the
        ' setup calls above left in Modified.
        mSettings.Modified = False
        SetupTitle()
    End Sub


#End Region 'Form Load

#Region "Modify"
    ''' <summary>
    ''' The title is the on-screen sign of unsaved edits; it is refreshed from mSettings.Modified
    ''' after load and after an F3 update.
    ''' </summary>
    Private Sub SetupTitle()
        If mSettings.Modified Then
            lblTitle.Text = "Controls Modified"
        Else
            lblTitle.Text = "Controls"
        End If
    End Sub
#End Region

#Region " Button Clicks and Key Events "

    ''' <summary>
    ''' Dispatches a key code, either from a KeyDown event or from a button click passed on as the
    ''' matching function key; keys not listed here, including F4, do nothing.
    ''' </summary>
    Private Sub AllKeyDown(ByVal aKey As Keys)
        Dim lMySettings As HelpDlg
        Select Case aKey
            Case Keys.F2
                ' F2 closes with OK only when FormValidated passes; otherwise the dialog stays
                ' open for correction.
                If FormValidated() Then
                    DialogResult = DialogResult.OK
                    Me.Close()
                End If
                Exit Sub

            Case Keys.F1
                ' F1 closes with Cancel and skips validation.
                DialogResult = DialogResult.Cancel
                Me.Close()
                Exit Sub

            Case Keys.F3
                ' F3 validates and pushes the settings to the instrument while keeping the dialog
                ' open.
                If FormValidated() Then
                    'Update the Environmental Control Set
                    gMainForm.QueStatus("Updating Environmental Control Values...", 1)
                    ' The S9 line built with 1 is queued ahead of the S4 line, so the two commands
                    ' enter gMainForm's transmit queue in that order.
                    Dim lcmd As String = mSettings.BuildS9Line(1) 'Enable Env Ctrl
                    gMainForm.QueXmitCmd(lcmd)
                    lcmd = mSettings.BuildS4Line 'Send S4 line
                    gMainForm.QueXmitCmd(lcmd)
                    ' Once the commands are queued the settings count as applied, so the flag is
                    ' cleared and the title reverts to Controls.
                    mSettings.Modified = False
                    SetupTitle()
                End If
                Exit Sub

            Case Keys.F4
                Exit Sub

            Case Keys.F5 'Comment
                ' F5 opens the text input dialog for the first page whose Yes comment button is
                ' checked, in the order PLC, insect, closed, CF, then copies Globals.gCommentValue
                ' into that page's comment box and sets gInputFlag.
                If rbCommentYes.Checked Then
                    Dim lDlg As New TxtInputDlg("", "CIRAS-3")
                    ' ShowDialog blocks until the input dialog closes, so the comment box is
                    ' refreshed only after entry ends.
                    lDlg.ShowDialog()
                    gInputFlag = True
                    tbComment.Text = Globals.gCommentValue
                ElseIf rbCommentYesInsect.Checked Then
                    Dim lDlg As New TxtInputDlg("", "CIRAS-3")
                    lDlg.ShowDialog()
                    gInputFlag = True
                    tbCommentInsect.Text = Globals.gCommentValue
                ElseIf rbCommentYesClosed.Checked Then
                    Dim lDlg As New TxtInputDlg("", "CIRAS-3")
                    lDlg.ShowDialog()
                    gInputFlag = True
                    tbCommentClosed.Text = Globals.gCommentValue
                ElseIf rbCommentYesCF.Checked Then
                    Dim lDlg As New TxtInputDlg("", "CIRAS-3")
                    lDlg.ShowDialog()
                    gInputFlag = True
                    tbCommentCF.Text = Globals.gCommentValue
                Else
                    ' With no Yes comment button checked, F5 clears gInputFlag and toggles the
                    ' backlight: brightness 0 when gDesireBacklight is true, 100 when false. The
                    ' flag flips only if BKL_SetBrightness returns without throwing; a failure is
                    ' logged and reported, and the flag keeps its old value.
                    gInputFlag = False
                    If Globals.gDesireBacklight Then
                        Try
                            BKL_SetBrightness(0)
                            gDesireBacklight = False
                        Catch ex As Exception
                            DebugLogWriteLine("Call to disable backlight failed: " + ex.Message, ETrace.eShowErrors)
                            Dim laDlg = New OKDlg("Not supported on this hardware.", "CIRAS-3")
                            laDlg.ShowDialog()
                        End Try
                    Else
                        Try
                            BKL_SetBrightness(100)
                            gDesireBacklight = True
                        Catch ex As Exception
                            DebugLogWriteLine("Call to enable backlight failed: " + ex.Message, ETrace.eShowErrors)
                            Dim laDlg = New OKDlg("Not supported on this hardware.", "CIRAS-3")
                            laDlg.ShowDialog()
                        End Try
                    End If
                End If
                Exit Sub

            Case Keys.F6
                ' F6 copies the graph dialog's choices back only when it closes with OK and
                ' reports Modified; four graph variable indices and three user graph definitions
                ' are written.
                If FormValidated() Then
                    Dim lDlg As New SetGraphDlg(mSettings)
                    Dim lResult As DialogResult = lDlg.ShowDialog()
                    If lResult = Windows.Forms.DialogResult.OK Then
                        If lDlg.Modified = True Then
                            mSettings.Modified = True
                            ' The title is set directly here instead of through SetupTitle.
                            Me.lblTitle.Text = "Controls Modified"
                            ' Indices 0 to 3 of mGraphVarNI take the four variable combo boxes in
                            ' order.
                            mSettings.mGraphVarNI(0) = lDlg.cbVar1.SelectedIndex
                            mSettings.mGraphVarNI(1) = lDlg.cbVar2.SelectedIndex
                            mSettings.mGraphVarNI(2) = lDlg.cbVar3.SelectedIndex
                            mSettings.mGraphVarNI(3) = lDlg.cbVar4.SelectedIndex
                            ' mKeepGraphs is taken from the graph dialog as well and is held on
                            ' this form, outside mSettings.
                            mKeepGraphs = lDlg.mKeepGraphs

                            mSettings.mUserVarGD(0).YIndex = lDlg.cbG1Y.SelectedIndex
                            ' Text box strings are assigned to these members, so each assignment
                            ' depends on implicit conversion to the member's type.
                            mSettings.mUserVarGD(0).YMax = lDlg.tbG1YMax.Text
                            mSettings.mUserVarGD(0).YMin = lDlg.tbG1YMin.Text
                            mSettings.mUserVarGD(0).XIndex = lDlg.cbG1X.SelectedIndex
                            mSettings.mUserVarGD(0).XMax = lDlg.tbG1XMax.Text
                            mSettings.mUserVarGD(0).XMin = lDlg.tbG1XMin.Text
                            mSettings.mUserVarGD(0).XSpanIndex = lDlg.tbG1XSpan.Text

                            mSettings.mUserVarGD(1).YIndex = lDlg.cbG2Y.SelectedIndex
                            mSettings.mUserVarGD(1).YMax = lDlg.tbG2YMax.Text
                            mSettings.mUserVarGD(1).YMin = lDlg.tbG2YMin.Text
                            mSettings.mUserVarGD(1).XIndex = lDlg.cbG2X.SelectedIndex
                            mSettings.mUserVarGD(1).XMax = lDlg.tbG2XMax.Text
                            mSettings.mUserVarGD(1).XMin = lDlg.tbG2XMin.Text
                            mSettings.mUserVarGD(1).XSpanIndex = lDlg.tbG2XSpan.Text

                            mSettings.mUserVarGD(2).YIndex = lDlg.cbG3Y.SelectedIndex
                            mSettings.mUserVarGD(2).YMax = lDlg.tbG3YMax.Text
                            mSettings.mUserVarGD(2).YMin = lDlg.tbG3YMin.Text
                            mSettings.mUserVarGD(2).XIndex = lDlg.cbG3X.SelectedIndex
                            mSettings.mUserVarGD(2).XMax = lDlg.tbG3XMax.Text
                            mSettings.mUserVarGD(2).XMin = lDlg.tbG3XMin.Text
                            mSettings.mUserVarGD(2).XSpanIndex = lDlg.tbG3XSpan.Text
                        End If
                    End If
                    ' All of the dialog's controls are read above, so Dispose has to stay after
                    ' the last of those reads.
                    lDlg.Dispose()
                End If
                Exit Sub

            Case Keys.F7
                'Get the CFM settings from the user.  The cfm accessory must be in place.
                If gPersistantSettings.SaveCalcCfm = False Then
                    Dim lErrDlg As New OKDlg("To use this function, select a CFM equipped accessory.", "CIRAS-3")
                    lErrDlg.ShowDialog()
                    Exit Sub
                End If
                If FormValidated() Then
                    Dim lDlg As New CFMControlsDlg
                    ' The six CFM values are loaded into the dialog and copied back only when it
                    ' closes with OK and reports Modified.
                    lDlg.tbSatPulseDuration.Text = mSettings.CfmSatPulseDuration
                    lDlg.tbSatPulseIntensity.Text = mSettings.CfmSatPulseIntensity
                    lDlg.tbModLightGainPc.Text = mSettings.CfmModGain
                    lDlg.tbModLightLevel.Text = mSettings.CfmModLevel
                    lDlg.tbJaVal.Text = mSettings.CfmAbsFactor
                    lDlg.tbJfIIVal.Text = mSettings.CfmAbsFraction
                    Dim lResult As DialogResult = lDlg.ShowDialog()
                    If lResult = Windows.Forms.DialogResult.OK Then
                        If lDlg.Modified = True Then
                            mSettings.CfmSatPulseDuration = lDlg.tbSatPulseDuration.Text
                            mSettings.CfmSatPulseIntensity = lDlg.tbSatPulseIntensity.Text
                            mSettings.CfmModGain = lDlg.tbModLightGainPc.Text
                            mSettings.CfmModLevel = lDlg.tbModLightLevel.Text
                            mSettings.CfmAbsFactor = lDlg.tbJaVal.Text
                            mSettings.CfmAbsFraction = lDlg.tbJfIIVal.Text
                        End If
                    End If
                    lDlg.Dispose()
                End If
                Exit Sub

            Case Keys.F8
                Select Case mSettings.AccessoryId
                    ' Accessory ids 500 To 599 get the eControlOptions_SRC_CPY help topic; every
                    ' other id gets eControlOptions.
                    Case 500 To 599
                        lMySettings = New HelpDlg(HelpDlg.ETopics.eControlOptions_SRC_CPY)
                    Case Else
                        lMySettings = New HelpDlg(HelpDlg.ETopics.eControlOptions)
                End Select
                lMySettings.ShowDialog()
                Exit Sub

        End Select
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs)
        AllKeyDown(Keys.F2)
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        AllKeyDown(Keys.F1)
    End Sub

    Private Sub btnThree_Click(ByVal sender As Object, ByVal e As EventArgs)
        AllKeyDown(Keys.F3)
    End Sub

    Private Sub btnFour_Click(ByVal sender As Object, ByVal e As EventArgs)
        AllKeyDown(Keys.F4)
    End Sub

    Private Sub btnFive_Click(ByVal sender As Object, ByVal e As EventArgs)
        AllKeyDown(Keys.F5)
    End Sub

    Private Sub btnSix_Click(ByVal sender As Object, ByVal e As EventArgs)
        AllKeyDown(Keys.F6)
    End Sub

    Private Sub btnEight_Click(ByVal sender As Object, ByVal e As EventArgs)
        AllKeyDown(Keys.F8)
    End Sub

    Private Sub btnSeven_Click(ByVal sender As Object, ByVal e As EventArgs)
        AllKeyDown(Keys.F7)
    End Sub

    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' KeyData carries modifier flags, so Shift+F2 differs from Keys.F2 and matches no Case in
        ' AllKeyDown.
        AllKeyDown(e.KeyData)
    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets a typed value replace the old one; the handlers below do
    ''' the same for the other numeric fields.
    ''' </summary>
    Private Sub tbCO2_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbCO2.GotFocus
        tbCO2.SelectAll()
    End Sub

    Private Sub tbH2O_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbH2O.GotFocus
        tbH2O.SelectAll()
    End Sub

    Private Sub tbLeafArea_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbLeafArea.GotFocus
        tbLeafArea.SelectAll()
    End Sub

    Private Sub tbPAR_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbPAR.GotFocus
        tbPAR.SelectAll()
    End Sub

    Private Sub tbRedPc_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbRedPc.GotFocus
        tbRedPc.SelectAll()
    End Sub

    Private Sub tbGreenPc_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbGreenPc.GotFocus
        tbGreenPc.SelectAll()
    End Sub

    Private Sub tbBluePc_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbBluePc.GotFocus
        tbBluePc.SelectAll()
    End Sub

    Private Sub tbWhitePc_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbWhitePc.GotFocus
        tbWhitePc.SelectAll()
    End Sub

    Private Sub tbLeafTp_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbSetTp.GotFocus
        tbSetTp.SelectAll()
    End Sub

    Private Sub tbFlowUnits_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbCuvFlow.GotFocus
        tbCuvFlow.SelectAll()
    End Sub

    ''' <summary>
    ''' One handler serves the fields and comment buttons of all four pages, plus tcControls itself,
    ''' so function keys act from whichever of these controls has focus.
    ''' </summary>
    Private Sub cbCO2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
        Handles tbLeafArea.KeyDown, _
            cbCO2.KeyDown, tbCO2.KeyDown, _
            cbH2O.KeyDown, tbH2O.KeyDown, tbSetTp.KeyDown, _
            tbPAR.KeyDown, tbCuvFlow.KeyDown, _
            tbRedPc.KeyDown, tbGreenPc.KeyDown, _
            tbBluePc.KeyDown, tbWhitePc.KeyDown, tcControls.KeyDown, rbCommentNo.KeyDown, rbCommentYes.KeyDown, _
            rbCommentNoInsect.KeyDown, rbCommentYesInsect.KeyDown, _
            cbCO2Insect.KeyDown, tbCO2Insect.KeyDown, _
            cbH2OInsect.KeyDown, tbH2OInsect.KeyDown, _
            tbCuvFlowInsect.KeyDown, tbInsectWeight.KeyDown, tbAnFlowInsect.KeyDown, _
            rbCommentNoClosed.KeyDown, rbCommentYesClosed.KeyDown, tbNumInsect.KeyDown, _
            rbCommentNoCF.KeyDown, rbCommentYesCF.KeyDown

        AllKeyDown(e.KeyData)

    End Sub
#End Region

End Class
