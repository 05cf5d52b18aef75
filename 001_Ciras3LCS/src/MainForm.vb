Imports System.IO
Imports VelreNo.Windows.Forms
Imports Mooseworks.Trend

''' <summary>
''' The program's main window: starts and stops the program, talks to the instrument through
''' SerialPort1, hands each received line to the packet sinks, shows the set points, the measure or
''' custom display and the live graphs, runs recordings and opens every screen.
''' </summary>
Public Class MainForm

    ''' <summary>
    ''' Created last in MainForm_Load with SerialDataRxed as its handler, after the port is opened
    ''' and the set-up lines are queued. MainForm_FormClosing sets its ThreadStop flag.
    ''' </summary>
    Private mSerialDataRx As SerialDataRx
    ''' <summary>
    ''' VB bounds are inclusive, so this holds four labels, 0 to 3. UpdateDisplays fills them from
    ''' gUVN_Y1 to gUVN_Y4 using gTransientSettings.mGraphVarNI.
    ''' </summary>
    Private mMeasure(3) As VellabexLabel
    ''' <summary>
    ''' Twenty labels, 0 to 19, for the custom display. UpdateDisplays fills each one from gUVN_D1
    ''' to gUVN_D20 using gTransientSettings.mCustomVarNI.
    ''' </summary>
    Private mCustom(19) As VellabexLabel
    ''' <summary>
    ''' Three graphs. Index i pairs with gTransientSettings.mUserVarGD(i) and with gUVN_G(i+1)X and
    ''' Y. ResetGraphsX clears all of them.
    ''' </summary>
    Private mGraphs(2) As TrendGraph
    ' Seconds between records for the timed modes, indexed by ERecordingMode.
    Private ReadOnly mIntervals() As Integer = {2, 10, 20, 30, 60, 120, 180, 240, 300, 600, 1200, 1800}
    ''' <summary>
    ''' SaveM compares it with CfmNthGasRecordCount to start a repeated CFM measurement.
    ''' StartRecording and StartCfm reset it to 0. It also counts M lines that were not written to
    ''' the file.
    ''' </summary>
    Private mGasRecords As Integer = 0          'gas-exchange records saved since the last CFM measurement

#Region "Start and stop"

    ''' <summary>
    ''' The globals and the debug log are set up first because QueStatus and the debug log helpers
    ''' use them. Settings are read before UpdateDisplays because the displays read
    ''' gTransientSettings.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gMainForm = Me
        gAppPath = Application.StartupPath
        gStartTime = Now
        ' The second StreamWriter argument is append. A gnDebugLogOverwrite of 1 truncates
        ' DebugLog.txt, and any other value appends to it.
        gswDebugLog = New StreamWriter(Path.Combine(gAppPath, "DebugLog.txt"), gnDebugLogOverwrite <> 1)
        Dim lAppSet As Hashtable = ConfigurationSettings.AppSettings
        ' The comport and debuglevel keys are optional; without them the designer port name and
        ' the default level stay in force.
        If lAppSet.ContainsKey("comport") Then SerialPort1.PortName = CStr(lAppSet("comport"))
        If lAppSet.ContainsKey("debuglevel") Then gDebugLogLevel = CInt(lAppSet("debuglevel"))
        gPersistantSettings.ReadSettingsFile(CStr(lAppSet("settingsfilepath")))
        ' The transient copy is what DoControls and the response levels change and send. The
        ' persistent settings stay as read from the settings file until ApplySettings replaces
        ' them.
        gTransientSettings = gPersistantSettings.Clone
        gPersistantSettings.UpdateStdControls()
        ' This runs before the port opens, so the displays show the settings even when the port
        ' cannot be opened.
        UpdateDisplays()
        Try
            ' If Open throws, none of the sends below run, and the catch only reports the error.
            ' The form still finishes loading and still creates mSerialDataRx.
            SerialPort1.Open()
            ' The instrument's set-up, then its parameter lines (B1..B8) and module versions.
            SendSetupLines(gTransientSettings)
            QueXmitCmd("B" & vbCr)
            ' Written straight to the port with no CR and not through QueXmitCmd, so it is neither
            ' counted nor logged. Its reply is the v line that DispatchLine turns into the version
            ' and serial-number globals.
            SerialPort1.Write("v")
        Catch ex As Exception
            QueStatus("Unable to open " & SerialPort1.PortName & ": " & ex.Message, 0)
        End Try
        mSerialDataRx = New SerialDataRx(Me, AddressOf SerialDataRxed, "")
    End Sub

    ''' <summary>
    ''' Runs once the form is first on screen. ShowDialog does not dispose the form it shows, so the
    ''' splash is disposed here.
    ''' </summary>
    Private Sub MainForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim lSplash As New SplashDlg
        lSplash.ShowDialog()
        lSplash.Dispose()
    End Sub

    ''' <summary>
    ''' The timer is stopped before the data file closes, and the file closes before the port. The
    ''' debug log is closed last, after every call that may still write to it.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        gAppExitting = True
        mSerialDataRx.ThreadStop = True
        TimerEvent.Enabled = False
        ' The file is closed directly instead of through StopRecording, so no terminal CFM
        ' measurement is started on exit.
        If gRecording Then XmlFile.CloseDataFileAscii()
        SerialPort1.Close()
        ConfigurationSettings.WriteAppSettings()
        gswDebugLog.Close()
        gswDebugLog = Nothing
    End Sub

    ''' <summary>
    ''' Shows aMsg on the status bar, keeps the last 100 messages in gStatusQue and logs it.
    ''' </summary>
    Public Sub QueStatus(ByVal aMsg As String, ByVal aLevel As Integer)
        ' aLevel is passed on as an ETrace value, which the debug log uses to decide whether to
        ' write the message.
        LblStatusBar1.Text = aMsg
        gStatusQue.Enqueue(Now.ToString("HH:mm:ss ") & aMsg)
        ' One message is added per call, so this drops at most the oldest one. For example, the
        ' 101st message removes the first.
        While gStatusQue.Count > 100
            gStatusQue.Dequeue()
        End While
        DebugLogWriteLineTS(aMsg, CType(aLevel, ETrace))
    End Sub

#End Region

#Region "Sending"

    ''' <summary>
    ''' Sends the commands in the order they were queued; each already ends in CR.
    ''' </summary>
    Public Sub QueXmitCmd(ByVal aCmd As String)
        ' The caller that enqueues also drains the queue under the lock, so commands from any
        ' thread go out one at a time in queue order. A failed write is logged and dropped, not
        ' retried, and the loop goes on with the next command.
        SyncLock gTxQ
            gTxQ.Enqueue(aCmd)
            While gTxQ.Count > 0
                Dim lCmd As String = gTxQ.Dequeue()
                Try
                    SerialPort1.Write(lCmd)
                    ' gPacketCount is shared with DispatchLine, so it counts both sent and
                    ' received lines.
                    gPacketCount += 1
                    DebugLogWriteLineTS("Tx: " & lCmd, ETrace.eShowAll)
                Catch ex As Exception
                    DebugLogWriteLineTS("Tx failed: " & ex.Message, ETrace.eShowErrors)
                End Try
            End While
        End SyncLock
    End Sub

    Public Sub SendStartCal(ByVal aCO2 As Double, ByVal aH2O As Double)
        ' For example, SendStartCal(400, 15) sends "Sc,400,15" followed by CR. The numbers are
        ' formatted by String.Format with the current culture.
        QueXmitCmd(String.Format("Sc,{0},{1}", aCO2, aH2O) & vbCr)
    End Sub

    Public Sub SendZeroCmd()
        QueXmitCmd("Sz" & vbCr)
    End Sub

    Public Sub SendDiffBalCmd()
        QueXmitCmd("Sd" & vbCr)
    End Sub

    ''' <summary>
    ''' The set-up lines that describe the settings; the CFM lines only for a CFM accessory.
    ''' </summary>
    Friend Sub SendSetupLines(ByVal aSettings As CirasLcsSettings)
        ' Sent in the order S1, S2, S3, S9, S4, then the CFM lines. This runs at start-up, after
        ' ApplySettings, and whenever the instrument sends an F line.
        QueXmitCmd(aSettings.BuildS1Line)
        QueXmitCmd(aSettings.BuildS2Line)
        QueXmitCmd(aSettings.BuildS3Line)
        QueXmitCmd(aSettings.BuildS9Line)
        QueXmitCmd(aSettings.BuildS4Line)
        SendCfmLines(aSettings)
    End Sub

    ''' <summary>
    ''' Also called on its own when a response curve swaps in the script's CFM settings and when
    ''' StopRecording restores the saved ones.
    ''' </summary>
    Private Sub SendCfmLines(ByVal aSettings As CirasLcsSettings)
        If IsCfm(aSettings.AccessoryId) Then
            QueXmitCmd(aSettings.BuildJ1Line)
            QueXmitCmd(aSettings.BuildJ2Line)
            QueXmitCmd(aSettings.BuildJ5Line)
        End If
    End Sub

    Private Function IsCfm(ByVal aId As CirasLcsSettings.EAccId) As Boolean
        ' The choice rests on enum member names: any EAccId member whose name ends in "CFM" counts
        ' as a CFM accessory, whatever its value.
        Return [Enum].GetName(GetType(CirasLcsSettings.EAccId), aId).EndsWith("CFM")
    End Function

#End Region

#Region "Receiving"

    ''' <summary>
    ''' Holds the gRxQ lock only for each dequeue, so new lines can be queued while DispatchLine
    ''' runs. Exit Do inside SyncLock releases the lock. The loop returns once the queue is empty.
    ''' </summary>
    Private Sub SerialDataRxed(ByVal sender As Object, ByVal e As EventArgs)
        Dim lLine As TaggedString
        Do
            SyncLock gRxQ
                If gRxQ.Count = 0 Then Exit Do
                lLine = gRxQ.Dequeue()
            End SyncLock
            DispatchLine(lLine)
        Loop
    End Sub

    ''' <summary>
    ''' Parses one received line and hands it to the globals and sinks that read its type.
    ''' </summary>
    Friend Sub DispatchLine(ByVal aLine As TaggedString)
        ' The work has two stages. First the line is parsed into a typed packet by its first
        ' character, and B and m lines by their second as well. Then the packet is routed by its
        ' field 0.
        Dim lPac As CirasTxPacket
        ' Trimming removes the trailing CR. An empty line makes Substring(0, 1) throw, which the
        ' catch below logs before dropping the line.
        Dim lText As String = aLine.myString.Trim()
        Try
            ' Counted before parsing, so lines that fail to parse are counted too.
            gPacketCount += 1
            Select Case lText.Substring(0, 1)
                Case "B"
                    lPac = ReadB(lText, aLine.myDT)
                Case "m"
                    lPac = ReadCfm(lText, aLine.myDT)
                Case Else
                    lPac = New CirasTxPacket(lText, aLine.myDT)
            End Select
        Catch ex As Exception
            DebugLogWriteLineTS("Bad line """ & lText & """: " & ex.Message, ETrace.eShowErrors)
            Return
        End Try

        ' Field 0 is the line's letter; ReadCfm reads the digit after an m from field 1. B and m
        ' lines match no case here because ReadB and ReadCfm already handled them. Unknown letters
        ' only reach the status check at the end.
        Select Case lPac(0)
            Case "C" : gCPac.RaiseRx(lPac)
            Case "M"
                ' ReadM runs first so that gLiveData, the displays and the graphs hold this line's
                ' values before the sinks see the packet and SaveM records it.
                ReadM(lPac)
                gMPac.RaiseRx(lPac)
                SaveM(lPac)
            Case "E" : gEPac.RaiseRx(lPac)
            Case "k" : gkPac.RaiseRx(lPac)
            Case "Y" : gYPac.RaiseRx(lPac)
            Case "Z" : gZPac.RaiseRx(lPac)
            Case "D" : gDPac.RaiseRx(lPac)
            Case "@" : gMaxCPac.RaiseRx(lPac)
            ' The instrument asked for its set-up, so the whole set-up is resent from
            ' gTransientSettings, which includes control changes that were never saved.
            Case "F" : SendSetupLines(gTransientSettings)
            ' Behaves like F4: it requests a save only in key-press recording mode.
            Case "R" : RecordKey()
            Case "G"
                ' gCheckCalDlg is set only while btnCheckCal_Click shows that dialog, so G lines
                ' arriving at other times are ignored.
                If gCheckCalDlg IsNot Nothing Then
                    gCheckCalDlg.UpdateGraph(CDbl(lPac(1)), CDbl(lPac(2)), CDbl(lPac(3)), CDbl(lPac(4)), CDbl(lPac(5)), CDbl(lPac(6)))
                End If
            Case "v"
                ' Val returns 0 for a field that does not start with a number, and CInt rounds the
                ' result to a whole serial number.
                gFwVersion = Val(lPac(1)) : gFwSN = CInt(Val(lPac(2)))
                gAirVersion = Val(lPac(3)) : gAirSN = CInt(Val(lPac(4)))
                gPlcVersion = Val(lPac(5)) : gPlcSN = CInt(Val(lPac(6)))
                gIrgaVersion = Val(lPac(7)) : gIrgaSN = CInt(Val(lPac(8)))
                gApaVersion = Val(lPac(9)) : gApaSN = CInt(Val(lPac(10)))
        End Select
        ' Any packet can carry a status message; ReadB sets one for B6 lines. Such messages go to
        ' QueStatus at level 2.
        If lPac.StatusString.Trim.Length > 0 Then QueStatus(lPac.StatusString, 2)
    End Sub

    ''' <summary>
    ''' The digit after B picks the packet type. B5 copies its calibration values into the globals,
    ''' and B8 sets the serial number and detected model. Any other digit gets the generic packet.
    ''' </summary>
    Private Function ReadB(ByVal aText As String, ByVal aDT As DateTime) As CirasTxPacket
        Select Case aText.Substring(1, 1)
            Case "5"
                Dim lB5 As New CirasTxPacketB5(aText, aDT)
                gLowC = lB5.LowC : gLowH = lB5.LowH : gHighC = lB5.HighC : gHighH = lB5.HighH
                gCDif = lB5.CDif : gHDif = lB5.HDif : gCalCO2 = lB5.CalCO2 : gCalH2O = lB5.CalH2O
                Return lB5
            Case "6"
                Dim lB6 As New CirasTxPacketB6(aText, aDT)
                lB6.StatusString = "Instrument clock " & lB6.HwDT.ToString("yyyy-MM-dd HH:mm:ss")
                Return lB6
            Case "8"
                Dim lB8 As New CirasTxPacketB8(aText, aDT)
                gCirasSN = lB8.SN
                gCirasModelDetected = lB8.ModelCode
                Return lB8
            Case "3" : Return New CirasTxPacketB3(aText, aDT)
            Case "4" : Return New CirasTxPacketB4(aText, aDT)
            Case "7" : Return New CirasTxPacketB7(aText, aDT)
        End Select
        Return New CirasTxPacket(aText, aDT)
    End Function

    ''' <summary>
    ''' The named M columns: CO2r (slot 7, tenths), CO2a-CO2r (slot 8, sign flag then tenths),
    ''' H2Or (slot 10, tenths), H2Oa-H2Or (slot 11, sign flag then hundredths), PAR external and
    ''' internal (slots 15 and 16, whole units), pressure, cuvette flow and RH (slots 4 to 6) and the
    ''' cuvette, leaf and ambient temperatures (slots 12 to 14, tenths).
    ''' </summary>
    Private Sub ReadM(ByVal aPac As CirasTxPacket)
        ' Worked example: a slot 7 of "4012" gives 401.2, and a slot 8 of "10125" gives -12.5 (a
        ' leading 1 is negative). CO2a is then 401.2 - 12.5 = 388.7.
        gLiveData(EVars.e_CO2r, 0) = Val(aPac(7)) / 10
        gLiveData(EVars.e_CO2d, 0) = Signed(aPac(8)) / 10
        gLiveData(EVars.e_CO2a, 0) = gLiveData(EVars.e_CO2r, 0) + gLiveData(EVars.e_CO2d, 0)
        gLiveData(EVars.e_H2Or, 0) = Val(aPac(10)) / 10
        ' The H2O difference is in hundredths. For example, "00150" gives +1.50, and "10150" gives
        ' -1.50.
        gLiveData(EVars.e_H2Od, 0) = Signed(aPac(11)) / 100
        gLiveData(EVars.e_H2Oa, 0) = gLiveData(EVars.e_H2Or, 0) + gLiveData(EVars.e_H2Od, 0)
        gLiveData(EVars.e_PARe, 0) = Val(aPac(15))
        gLiveData(EVars.e_PARi, 0) = Val(aPac(CirasTxPacket.EFields.eParF))
        gLiveData(EVars.e_AtPr, 0) = Val(aPac(4))
        gLiveData(EVars.e_FlowCuv, 0) = Val(aPac(5))
        gLiveData(EVars.e_RH, 0) = Val(aPac(6))
        gLiveData(EVars.e_TpCuv, 0) = Val(aPac(12)) / 10
        gLiveData(EVars.e_TpLeaf, 0) = Val(aPac(13)) / 10
        gLiveData(EVars.e_TpAmb, 0) = Val(aPac(14)) / 10
        ' Every M line refreshes the labels and adds one graph point at the line's receive time.
        UpdateDisplays()
        AddGraphPoints(aPac.RxDT)
    End Sub

    ' A leading "0" is positive, anything else negative; the digits follow.
    Private Function Signed(ByVal aField As String) As Double
        ' Val reads the digits after the flag, for example "0250" gives 250 and "1250" gives -250.
        ' Any flag other than 0, such as 1 or 9, counts as negative.
        Return If(aField.StartsWith("0"), 1, -1) * Val(aField.Substring(1))
    End Function

#End Region

#Region "Screens"

    ''' <summary>
    ''' F-keys, the on-screen buttons and Button8 all come through here, and the instrument's R line
    ''' goes to RecordKey. Returns True only for a key it acted on. KeyData includes modifiers, so
    ''' Shift+F1, for example, matches no case and returns False.
    ''' </summary>
    Private Function AllKeyDown(ByVal aKey As Keys) As Boolean
        Select Case aKey
            Case Keys.F1 : DoSettings()
            Case Keys.F2 : DoControls()
            Case Keys.F3 : DoRecord()
            Case Keys.F4 : RecordKey()
            Case Keys.F5 : ShowScreen(New ViewSavedDlg)
            Case Keys.F6
                ' Custom switches to the measure display; any other view, not only the measure
                ' display, switches to custom.
                gDataView = If(gDataView = EDisplayState.eViewCustom, EDisplayState.eViewMeasureDisplay, EDisplayState.eViewCustom)
                UpdateDisplays()
            Case Keys.F7 : DoClock()
            Case Keys.F8 : ShowScreen(New HelpDlg(HelpDlg.ETopics.eStdData_GE))
            Case Else : Return False
        End Select
        Return True
    End Function

    Private Sub MainForm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        e.Handled = AllKeyDown(e.KeyData)
    End Sub

    Private Sub btn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn1.Click, btn2.Click, btn3.Click, btn4.Click, btn5.Click, btn6.Click, btn7.Click, btn8.Click
        ' Takes the control name after its first three characters. For example, "btn5" becomes
        ' "F5" and then Keys.F5. The senders are cast to Label.
        AllKeyDown(CType([Enum].Parse(GetType(Keys), "F" & CType(sender, Label).Name.Substring(3)), Keys))
    End Sub

    ''' <summary>
    ''' A second way to toggle between the measure and custom views.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button8.Click
        AllKeyDown(Keys.F6)
    End Sub

    ''' <summary>
    ''' ShowDialog does not dispose the form, so each screen is disposed here once it closes;
    ''' callers must not use aDlg afterwards.
    ''' </summary>
    Private Sub ShowScreen(ByVal aDlg As Form)
        aDlg.ShowDialog()
        aDlg.Dispose()
    End Sub

    Private Sub btnCheckCal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCheckCal.Click
        ' The global holds the dialog only while it is shown and is reset to Nothing afterwards.
        ' DispatchLine's G case relies on this so that lines stop reaching the dialog once it is
        ' disposed.
        gCheckCalDlg = New CheckCalDlg
        ShowScreen(gCheckCalDlg)
        gCheckCalDlg = Nothing
    End Sub

    Private Sub btnRecal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRecal.Click
        gRecalibrationDlg = New RecalibrationDlg
        ShowScreen(gRecalibrationDlg)
        gRecalibrationDlg = Nothing
    End Sub

    Private Sub btnMidcal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMidcal.Click
        gMidcalibrationDlg = New MidcalibrationDlg
        ShowScreen(gMidcalibrationDlg)
        gMidcalibrationDlg = Nothing
    End Sub

    Private Sub btnMaxcal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMaxcal.Click
        ShowScreen(New MaxcalibrationDlg)
    End Sub

    Private Sub btnLEDcal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLEDcal.Click
        ShowScreen(New LEDcalibrationDlg)
    End Sub

    Private Sub btnPARcal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPARcal.Click
        ShowScreen(New PARcalibrationDlg)
    End Sub

    Private Sub btnStoreDb_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnStoreDb.Click
        ShowScreen(New StoreDbDlg)
    End Sub

    Private Sub btnFirmware_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFirmware.Click
        ShowScreen(New FWUpgradeDlg)
    End Sub

    ''' <summary>
    ''' SettingsDlg edits the clone it is given, even on Cancel; OK adopts it.
    ''' </summary>
    Private Sub DoSettings()
        Dim lDlg As New SettingsDlg
        lDlg.Settings = gPersistantSettings.Clone
        If lDlg.ShowDialog() = DialogResult.OK Then ApplySettings(lDlg.Settings)
        lDlg.Dispose()
        ' Runs after both OK and Cancel, so the labels always match the settings in force.
        UpdateDisplays()
    End Sub

    Friend Sub ApplySettings(ByVal aSettings As CirasLcsSettings)
        ' After this, the transient copy is cloned again, which drops any DoControls changes. Both
        ' files are written, the full set-up is sent from the new settings, and the graphs are
        ' cleared of old points.
        gPersistantSettings = aSettings
        gTransientSettings = aSettings.Clone
        gPersistantSettings.WriteSettingFile()
        ConfigurationSettings.WriteAppSettings()
        SendSetupLines(gPersistantSettings)
        gPersistantSettings.UpdateStdControls()
        ResetGraphsX()
    End Sub

    Private Sub DoControls()
        Dim lDlg As New ControlDlg
        ' Works on a clone of the transient settings, so Cancel changes nothing. On OK, only the
        ' S9 line (argument 1) and the S4 line are sent, and the settings file is not written.
        lDlg.mSettings = gTransientSettings.Clone
        If lDlg.ShowDialog() = DialogResult.OK Then
            gTransientSettings = lDlg.mSettings
            QueXmitCmd(gTransientSettings.BuildS9Line(1))
            QueXmitCmd(gTransientSettings.BuildS4Line)
            gTransientSettings.UpdateStdControls()
        End If
        lDlg.Dispose()
        UpdateDisplays()
    End Sub

    ''' <summary>
    ''' Hands the chosen date and time to the instrument's clock; this machine's clock is left alone.
    ''' </summary>
    Private Sub DoClock()
        Dim lDlg As New SetClockDlg
        ' The clock is sent only when the dialog returns OK and reports that something changed.
        If lDlg.ShowDialog() = DialogResult.OK AndAlso lDlg.mModified Then
            ' The date part comes from Date1 and the time of day from Time1. The format gives six
            ' zero-padded, comma-separated fields after "St,".
            Dim lDT As DateTime = lDlg.Date1.Value.Date + lDlg.Time1.Value.TimeOfDay
            QueXmitCmd("St," & lDT.ToString("yyyy,MM,dd,HH,mm,ss") & vbCr)
            QueStatus("Instrument clock set to " & lDT.ToString("yyyy-MM-dd HH:mm:ss"), 1)
        End If
        lDlg.Dispose()
    End Sub

#End Region

#Region "Recording"

    ''' <summary>
    ''' RecordDlg sets no global itself: OK while not recording starts a recording with its choices,
    ''' OK while recording stops it.
    ''' </summary>
    Private Sub DoRecord()
        Dim lDlg As New RecordDlg(Me)
        If lDlg.ShowDialog() = DialogResult.OK Then
            If gRecording Then
                StopRecording()
            Else
                ' Manual choice means key-press saves. For the timed choice, the list's index is
                ' cast straight to ERecordingMode and later indexes mIntervals, so the list, the
                ' enum and the array must stay in the same order. The last choice is a response
                ' curve driven by the chosen script file.
                If lDlg.rbManualRecording.Checked Then
                    gRecordingMode = ERecordingMode.eKEYPRESSONLY
                ElseIf lDlg.rbTimedOptions.Checked Then
                    ' For example, index 3 becomes mode 3, and mIntervals(3) is 30 seconds between
                    ' records.
                    gRecordingMode = CType(lDlg.cbRecordingInterval.SelectedIndex, ERecordingMode)
                Else
                    gRecordingMode = ERecordingMode.eRSPCURVE
                    gResponseScriptFile = CStr(lDlg.cbRspFile.SelectedItem)
                End If
                gDataFilePath = lDlg.lbFolderName.Text
                ' The file name is the text box plus ".xml"; the folder comes from the label's
                ' text.
                gDataFileName = lDlg.tbStartRec.Text & ".xml"
                gRecFolderExternal = lDlg.rbStorageCard.Checked
                StartRecording()
            End If
        End If
        lDlg.Dispose()
    End Sub

    Friend Sub StartRecording()
        ' If the data file cannot be opened, none of the recording state below changes.
        If Not XmlFile.OpenDataFileAscii() Then Return
        gEventTimerUserPaused = False
        gTimerMode = ETimerMode.ePhoto
        mGasRecords = 0
        ' The CFM result flags are cleared so that values from an earlier recording are not
        ' treated as valid in this one.
        gFvFmValid = False : gFoPValid = False : gPSIIValid = False : gFsValid = False
        If gRecordingMode = ERecordingMode.eRSPCURVE Then
            Dim lScript As New RspScriptData
            ' The script data is cleared before ReadXml so that rows from an earlier script do not
            ' remain alongside the new ones.
            lScript.GetDS().Clear()
            lScript.GetDS().ReadXml(Path.Combine("\Flash Disk\CIRAS3\Response", gResponseScriptFile))
            gScriptGasDT = lScript.GetDataDT()
            gScriptCfmDT = lScript.GetCfmDT()
            ' The script's CFM rows hold until the curve ends (StopRecording reads the file again).
            gPersistantSettings.SetCfmResponse()
            SendCfmLines(gPersistantSettings)
            ' Starts at -1 so that NextResponseLevel's increment lands on row 0.
            gCurrentResponseLevel = -1
            NextResponseLevel()
        ElseIf gRecordingMode <> ERecordingMode.eKEYPRESSONLY Then
            ' For example, mode 1 waits mIntervals(1) = 10 seconds before the first save.
            gSecondsTillNextEvent = mIntervals(gRecordingMode)
        End If
        ' Key-press mode needs no countdown: saves come from RecordKey through F4 or the
        ' instrument's R line.
        TimerEvent.Enabled = gRecordingMode <> ERecordingMode.eKEYPRESSONLY
        ' The stage is set to eInitialCfm even when StartCfm below declines, for example without a
        ' CFM accessory.
        gCfmStage = Globals.ECfmPhase.eInitialCfm
        gCfmRepeatCount = 0
        StartCfm(Globals.ECfmPhase.eInitialCfm, mInitialCmds, gPersistantSettings.CfmInitialCalc, gPersistantSettings.CfmDarkPeriod)
        QueStatus("Recording to " & gDataFileName, 1)
    End Sub

    ''' <summary>
    ''' Stops a recording; with a terminal CFM measurement the file closes once its answer is saved.
    ''' </summary>
    Friend Sub StopRecording()
        TimerEvent.Enabled = False
        ' While recording, and not already in the terminal stage, this tries to start the terminal
        ' CFM measurement and returns early if one starts, leaving the file open. After that
        ' measurement, EndCfm calls StopRecording again; now the stage is eTermCfm, so this call
        ' goes on to close the file.
        If gRecording AndAlso gCfmStage <> Globals.ECfmPhase.eTermCfm AndAlso _
            StartCfm(Globals.ECfmPhase.eTermCfm, mTerminalCmds, gPersistantSettings.CfmTerminalCalc, gPersistantSettings.CfmTerminalDarkPeriod) Then Return
        XmlFile.CloseDataFileAscii()
        If gRecordingMode = ERecordingMode.eRSPCURVE Then
            ' Reading the settings file again replaces the script's CFM rows in
            ' gPersistantSettings with the saved values, which are then resent.
            gPersistantSettings.ReadSettingsFile(gPersistantSettings.SettingsFilePath)
            SendCfmLines(gPersistantSettings)
        End If
        gCurrentResponseLevel = -1
        QueStatus("Recording stopped.", 1)
    End Sub

    ''' <summary>
    ''' Moves a response curve to its next level: its set points go to the instrument, then it waits
    ''' the level's acclimation minutes before its first record. After the last level it stops.
    ''' </summary>
    Private Sub NextResponseLevel()
        gCurrentResponseLevel += 1
        gCurrentResponseRecord = 0
        ' Past the last script row, the curve ends. StopRecording may still run a terminal CFM
        ' measurement before the file closes.
        If gCurrentResponseLevel >= gScriptGasDT.Rows.Count Then
            StopRecording()
            Return
        End If
        ' The level's set points change only the transient settings and are sent as the S9(1) and
        ' S4 lines, the same as DoControls.
        gTransientSettings.SetGasResponse(gCurrentResponseLevel)
        QueXmitCmd(gTransientSettings.BuildS9Line(1))
        QueXmitCmd(gTransientSettings.BuildS4Line)
        gTransientSettings.UpdateStdControls()
        ' For example, an Acclimation value of 2.5 minutes gives 150 seconds before the level's
        ' first record.
        gSecondsTillNextEvent = LevelSeconds("Acclimation")
    End Sub

    ' A column of the present level's script row, in minutes, as seconds.
    Private Function LevelSeconds(ByVal aColumn As String) As Long
        ' Val reads the cell's leading number and gives 0 for text that is not a number. CLng
        ' rounds the seconds, so 0.75 minutes gives 45 and 1.5 gives 90.
        Return CLng(Val(gScriptGasDT.Rows(gCurrentResponseLevel)(aColumn)) * 60)
    End Function

    ''' <summary>
    ''' Counts gSecondsTillNextEvent down once a second: a recording event in ePhoto, the end of
    ''' dark adaptation in eDark, and no CFM answer in eCfmTO.
    ''' </summary>
    Private Sub TimerEvent_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerEvent.Tick
        ' The counter is decremented before the test, so a value of 1 fires on this tick. In
        ' eDark, gDarkPeriodWaited grows only on ticks that do not end the wait.
        If gSecondsTillNextEvent > 0 Then gSecondsTillNextEvent -= 1
        If gSecondsTillNextEvent > 0 Then
            If gTimerMode = ETimerMode.eDark Then gDarkPeriodWaited += 1
            Return
        End If
        Select Case gTimerMode
            Case ETimerMode.eDark
                ' J3(1) went out when the dark period started; J3(3) follows here once the
                ' countdown reaches 0.
                QueXmitCmd(gTransientSettings.BuildJ3Line(3))
            Case ETimerMode.eCfmTO
                ' On a CFM time-out, an error is written to the data file while recording, the
                ' time-out is reported, and the recording carries on or ends through EndCfm.
                If gRecording Then XmlFile.AppendCfmErrorAscii()
                QueStatus("No answer from the CFM.", 0)
                EndCfm()
            Case Else
                ' When no recording is running, the first tick that reaches 0 in ePhoto turns the
                ' timer off.
                If Not gRecording Then
                    TimerEvent.Enabled = False
                ElseIf gRecordingMode = ERecordingMode.eRSPCURVE Then
                    ' This only asks for a save; SaveM writes the next M line that arrives and
                    ' then clears the flag.
                    gSaveNextM = True
                    gSecondsTillNextEvent = LevelSeconds("RecInterval")
                Else
                    gSaveNextM = True
                    gSecondsTillNextEvent = mIntervals(gRecordingMode)
                End If
        End Select
    End Sub

    Private Sub RecordKey()
        ' Timed and response-curve recordings ignore F4 and R lines.
        If gRecording AndAlso gRecordingMode = ERecordingMode.eKEYPRESSONLY Then gSaveNextM = True
    End Sub

    ''' <summary>
    ''' Saves the M line that gSaveNextM asks for, once gLiveData holds its values.
    ''' </summary>
    Private Sub SaveM(ByVal aPac As CirasTxPacket)
        If Not (gSaveNextM AndAlso gRecording) Then Return
        ' The flag is cleared even when the record is not written, and the counters below still
        ' advance.
        gSaveNextM = False
        ' The record is written unless the accessory is a CFM one and SavePhotosynthesis is off.
        If Not IsCfm(gPersistantSettings.AccessoryId) OrElse gPersistantSettings.SavePhotosynthesis Then
            XmlFile.AppendDataRecordAscii(New CirasRecordData("M", aPac.RxDT))
        End If
        mGasRecords += 1
        If gRecordingMode = ERecordingMode.eRSPCURVE Then
            gCurrentResponseRecord += 1
            ' For example, with a Records value of 5, the fifth saved M line of a level moves the
            ' curve to the next level.
            If gCurrentResponseRecord >= Val(gScriptGasDT.Rows(gCurrentResponseLevel)("Records")) Then NextResponseLevel()
        End If
        ' gRecording is checked again because NextResponseLevel may just have stopped the
        ' recording. The count grows only when StartCfm returns True, since AndAlso
        ' short-circuits. Example: with Nth 3 and total 2, repeats follow gas records 3 and 6,
        ' then no more.
        If gRecording AndAlso mGasRecords >= gPersistantSettings.CfmNthGasRecordCount AndAlso gCfmRepeatCount < gPersistantSettings.CfmTotalRepeatRecords _
            AndAlso StartCfm(Globals.ECfmPhase.eRepeatCfm, mRepeatedCmds, gPersistantSettings.CfmRepeatedCalc, 0) Then gCfmRepeatCount += 1
    End Sub

#End Region

#Region "Chlorophyll fluorescence"

    ' The J4 command for each choice in SetCFMDlg's lists: 0 is Fv/Fm after the dark period (J3),
    ' -1 none. Initial: PSII-SP, PSII-MP, Fv/Fm; repeated: none, PSII-SP, PSII-MP, Fs (3, and 4 as
    ' settings files written before held it); terminal: none, Fo', Fv/Fm.
    Private ReadOnly mInitialCmds() As Integer = {10, 5, 0}
    Private ReadOnly mRepeatedCmds() As Integer = {-1, 10, 5, 12, 12}
    Private ReadOnly mTerminalCmds() As Integer = {-1, 14, 0}

    ''' <summary>
    ''' Starts a CFM measurement while recording with a CFM accessory: Fv/Fm waits its dark period
    ''' first (TimerEvent in eDark), the others are sent at once and wait for their m lines (eCfmTO).
    ''' Returns whether one was started.
    ''' </summary>
    Private Function StartCfm(ByVal aStage As Globals.ECfmPhase, ByVal aCmds() As Integer, ByVal aCalc As Integer, ByVal aDarkMinutes As Double) As Boolean
        ' Returns False with no side effects when the accessory is not a CFM one, aCalc is outside
        ' the array, or the entry is -1. For example, a repeated calc of 0 does nothing, and a
        ' terminal calc of 1 sends J4 with 14.
        If Not IsCfm(gPersistantSettings.AccessoryId) OrElse aCalc < 0 OrElse aCalc >= aCmds.Length OrElse aCmds(aCalc) < 0 Then Return False
        gCfmStage = aStage
        ' The gas count restarts here, so the next repeated measurement counts gas records from
        ' this point.
        mGasRecords = 0
        gCfmSavePostData = False
        If aCmds(aCalc) = 0 Then
            gDarkPeriodWaited = 0
            ' Minutes become seconds, for example 20 gives 1200 and 0.5 gives 30.
            gSecondsTillNextEvent = CLng(aDarkMinutes * 60)
            QueXmitCmd(gTransientSettings.BuildJ3Line(1))
        Else
            QueXmitCmd(gTransientSettings.BuildJ4Line(aCmds(aCalc)))
        End If
        Return True
    End Function

    ''' <summary>
    ''' After a CFM measurement's answer or time-out: the terminal one ends the recording, the others
    ''' return to the recording interval.
    ''' </summary>
    Private Sub EndCfm()
        ' The gRecording check means a terminal stage left over after a stopped recording does not
        ' call StopRecording again.
        If gRecording AndAlso gCfmStage = Globals.ECfmPhase.eTermCfm Then
            StopRecording()
        Else
            ResumePhoto()
        End If
    End Sub

    Private Sub ResumePhoto()
        gTimerMode = ETimerMode.ePhoto
        ' Modes below eKEYPRESSONLY index mIntervals directly; the others get 0, and a response
        ' curve is overridden on the next line.
        gSecondsTillNextEvent = If(gRecording AndAlso gRecordingMode < ERecordingMode.eKEYPRESSONLY, mIntervals(gRecordingMode), 0)
        ' A response curve waits its level's acclimation until the level's first record, then its RecInterval.
        If gRecording AndAlso gRecordingMode = ERecordingMode.eRSPCURVE Then gSecondsTillNextEvent = LevelSeconds(If(gCurrentResponseRecord = 0, "Acclimation", "RecInterval"))
        ' The timer runs only while a timed or response-curve recording is active.
        TimerEvent.Enabled = gRecording AndAlso gRecordingMode <> ERecordingMode.eKEYPRESSONLY
    End Sub

    Private Function ReadCfm(ByVal aText As String, ByVal aDT As DateTime) As CirasTxPacket
        Dim lPac As CirasTxPacket
        Select Case aText.Substring(1, 1)
            Case "1"
                Dim lM1 As New CirasTxPacketm1(aText, aDT)
                ' Each m1 line replaces the raw queue with its own data fields. They are saved
                ' only when gCfmSavePostData is set, and StartCfm clears that flag.
                gCfmRawQ.Clear()
                For i As Integer = 0 To CInt(lM1.DataCount) - 1
                    gCfmRawQ.Enqueue(lM1.DataField(i))
                Next
                If gCfmSavePostData AndAlso gRecording Then XmlFile.AppendPostRawDataAscii()
                lPac = lM1
            Case "2"
                Dim lM2 As New CirasTxPacketm2(aText, aDT)
                SetLive(EVars.e_Fo, lM2.Fo) : SetLive(EVars.e_Fm, lM2.Fm) : SetLive(EVars.e_Fv, lM2.Fv) : SetLive(EVars.e_FvFm, lM2.FvFm)
                gFv = lM2.Fv
                gFvFmValid = True
                lPac = lM2
            Case "3"
                Dim lM3 As New CirasTxPacketm3(aText, aDT)
                SetPsII(lM3.Fs, lM3.FmP, lM3.phiPSII, lM3.qP, lM3.qNP, lM3.NPQ)
                lPac = lM3
            Case "4"
                Dim lM4 As New CirasTxPacketm4(aText, aDT)
                SetLive(EVars.e_FoP, lM4.FoP) : SetLive(EVars.e_FvP, lM4.FvP) : SetLive(EVars.e_FvPFmP, lM4.FvPFmP)
                gFvP = lM4.FvP
                gFoPValid = True
                lPac = lM4
            Case "5"
                Dim lM5 As New CirasTxPacketm5(aText, aDT)
                SetPsII(lM5.Fs, lM5.FmP, lM5.phiPSII, lM5.qP, lM5.qNP, lM5.NPQ)
                lPac = lM5
            Case "6"
                Dim lM6 As New CirasTxPacketm6(aText, aDT)
                SetLive(EVars.e_FmP, lM6.FoP)
                lPac = lM6
            Case "7"
                Dim lM7 As New CirasTxPacketm7(aText, aDT)
                SetLive(EVars.e_Fo, lM7.Fo)
                lPac = lM7
            Case "8"
                Dim lM8 As New CirasTxPacketm8(aText, aDT)
                SetLive(EVars.e_Fs, lM8.Fs)
                gFsValid = True
                lPac = lM8
            ' Any second character other than 1 to 8, not only 9, is parsed as an m9 line.
            Case Else
                Dim lM9 As New CirasTxPacketm9(aText, aDT)
                SetPsII(lM9.Fs, lM9.FmPApp, lM9.phiPSII, lM9.qP, lM9.qNP, lM9.NPQ)
                lPac = lM9
        End Select
        ' The error flag is checked on every m line, whatever its type.
        If lPac.CfmError <> 0 Then QueStatus("CFM voltage too low.", 0)
        ' Only the computed-result lines (m2, m3, m4, m5, m8 and m9) are time-stamped, saved and
        ' allowed to end a waiting CFM measurement; m1, m6 and m7 are not.
        Select Case lPac(1)
            Case "2", "3", "4", "5", "8", "9"
                gCfmCalcedTS = aDT
                If gRecording AndAlso gPersistantSettings.SaveCalcCfm Then XmlFile.AppendDataRecordAscii(New CirasRecordData("m" & lPac(1), aDT))
                ' EndCfm runs only while the timer is waiting for an answer, so results that
                ' arrive at other times leave the recording state alone.
                If gTimerMode = ETimerMode.eCfmTO Then EndCfm()
                UpdateDisplays()
        End Select
        Return lPac
    End Function

    Private Sub SetPsII(ByVal aFs As Double, ByVal aFmP As Double, ByVal aPhi As Double, ByVal aQP As Double, ByVal aQNP As Double, ByVal aNPQ As Double)
        ' Shared by m3, m5 and m9 lines; for m9, its FmPApp value is stored as the Fm' value.
        SetLive(EVars.e_Fs, aFs) : SetLive(EVars.e_FmP, aFmP) : SetLive(EVars.e_phiPSII, aPhi)
        SetLive(EVars.e_qP, aQP) : SetLive(EVars.e_qNP, aQNP) : SetLive(EVars.e_NPQ, aNPQ)
        gPSIIValid = True
    End Sub

    Private Sub SetLive(ByVal aVar As EVars, ByVal aValue As Double)
        gLiveData(aVar, 0) = aValue
    End Sub

#End Region

#Region "Displays"

    ''' <summary>
    ''' Shows the four measure-display variables or the twenty custom-display ones, as gDataView
    ''' says, each with its name, gLiveData value and units (an unselected choice, -1, shows None).
    ''' </summary>
    Friend Sub UpdateDisplays()
        ' The lists are typed Object, so lY(i)(n) is resolved by late binding at run time.
        ' Math.Max turns a -1 choice into index 0.
        Dim lY() As Object = {gUVN_Y1, gUVN_Y2, gUVN_Y3, gUVN_Y4}
        Dim lD() As Object = {gUVN_D1, gUVN_D2, gUVN_D3, gUVN_D4, gUVN_D5, gUVN_D6, gUVN_D7, gUVN_D8, gUVN_D9, gUVN_D10, _
                              gUVN_D11, gUVN_D12, gUVN_D13, gUVN_D14, gUVN_D15, gUVN_D16, gUVN_D17, gUVN_D18, gUVN_D19, gUVN_D20}
        For i As Integer = 0 To 3
            ShowVar(mMeasure(i), lY(i)(Math.Max(gTransientSettings.mGraphVarNI(i), 0)))
        Next
        For i As Integer = 0 To 19
            ShowVar(mCustom(i), lD(i)(Math.Max(gTransientSettings.mCustomVarNI(i), 0)))
        Next
        ' Both panels' labels are refreshed every time; only the visibility follows gDataView.
        pnlCustom.Visible = (gDataView = EDisplayState.eViewCustom)
        pnlMeasure.Visible = Not pnlCustom.Visible
    End Sub

    Private Sub ShowVar(ByVal aLabel As VellabexLabel, ByVal aVar As CirasUserVarNames)
        aLabel.VarNameText = aVar.ShortName
        aLabel.VarUnitsText = aVar.Units
        ' DecimalPlaces builds a fixed-point format. For example, 2 gives "F2", which shows
        ' 401.234 as 401.23.
        aLabel.VarValueText = gLiveData(aVar.Id, 0).ToString("F" & aVar.DecimalPlaces)
        aLabel.MidgroundColor = aVar.Color
        aLabel.BackColor = aVar.Color
        aLabel.VarValueFColor = aVar.TextColor
    End Sub

    ''' <summary>
    ''' Adds the latest gLiveData values to each graph: its Y variable against time or against its
    ''' X variable, over the span and limits the settings give.
    ''' </summary>
    Private Sub AddGraphPoints(ByVal aDT As DateTime)
        Dim lX() As Object = {gUVN_G1X, gUVN_G2X, gUVN_G3X}
        Dim lY() As Object = {gUVN_G1Y, gUVN_G2Y, gUVN_G3Y}
        For i As Integer = 0 To 2
            Dim lGD As CirasUserVarGraphData = gTransientSettings.mUserVarGD(i)
            Dim lYVar As CirasUserVarNames = lY(i)(Math.Max(lGD.YIndex, 0))
            Dim lXVar As CirasUserVarNames = lX(i)(Math.Max(lGD.XIndex, 0))
            With mGraphs(i)
                .Title.Text = lYVar.ShortName & " (" & lYVar.Units & ")"
                ' SetAxis returns True only when both limits are numbers; otherwise the Y axis
                ' scales itself.
                .YLeftAxisAutoScale = Not SetAxis(.YLeftAxis, lGD.YMin, lGD.YMax)
                ' An XIndex of 0 or -1 puts time on the X axis. The axis uses DateTime ticks, 100
                ' ns each, and shows the last XSpanIndex minutes ending at this point, with a
                ' minimum of 1. For example, 5 shows the five minutes up to aDT.
                If lGD.XIndex <= 0 Then
                    .XAxis.LabelFormat = LabelFormat.Time
                    .XAxisAutoScale = False
                    .XAxis.MaxValue = aDT.Ticks
                    .XAxis.MinValue = aDT.AddMinutes(-Math.Max(lGD.XSpanIndex, 1)).Ticks
                    .AddPoint(New DateTime() {aDT}, New Double() {gLiveData(lYVar.Id, 0)})
                Else
                    .XAxis.LabelFormat = LabelFormat.Decimal
                    ' With a variable on X, both values come from gLiveData and limits are set
                    ' from XMin and XMax when both are numbers.
                    .XAxisAutoScale = Not SetAxis(.XAxis, lGD.XMin, lGD.XMax)
                    .AddPoint(New Double() {gLiveData(lXVar.Id, 0)}, New Double() {gLiveData(lYVar.Id, 0)})
                End If
            End With
        Next
    End Sub

    ' Fixed limits unless either is "Auto"; returns whether they were set.
    Private Function SetAxis(ByVal aAxis As XAxis, ByVal aMin As String, ByVal aMax As String) As Boolean
        ' IsNumeric must accept both strings; any other text leaves the axis limits unchanged.
        If Not (IsNumeric(aMin) AndAlso IsNumeric(aMax)) Then Return False
        aAxis.MinValue = CDbl(aMin)
        aAxis.MaxValue = CDbl(aMax)
        Return True
    End Function

    Public Sub ResetGraphsX()
        For Each lGraph As TrendGraph In mGraphs
            ' Called from ApplySettings, so points drawn under the old settings do not stay on the
            ' graphs.
            lGraph.Clear()
        Next
    End Sub

#End Region

End Class
