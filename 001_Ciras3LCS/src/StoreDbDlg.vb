' Runs a stored differential-balance calibration: it reads CO2 and H2O range limits from the user,
' saves the current reference settings, zeroes the analyser, and then works through six reference
' levels from minimum to maximum, recording the CO2 and H2O offsets at each one. Key presses, the
' settle timer and incoming M, Y, Z and k packets are all turned into short string events and
' passed to StoredDBStateMachine, which advances m_CalibMode one step at a time. The handlers that
' feed it are attached on Load and removed on Closing. After the sixth level, DBFit fits a
' quadratic of offset against reference for each gas, the user's settings are put back and the
' results are shown. F4 then sends the six coefficients and reference limits to the instrument and
' stores them in gPersistantSettings.
Imports System.Math
Imports System.ComponentModel
Imports Mooseworks

Public Class StoreDbDlg


    ''' <summary>
    ''' Current calibration step. Failures set it back to eNotStarted, and F1 treats any value above
    ''' zero as meaning SaveParameters has already run, so eNotStarted must stay the first enum
    ''' member.
    ''' </summary>
    Public m_CalibMode As ECALIBMODE = ECALIBMODE.eNotStarted
    Public Enum ECALIBMODE
        eNotStarted
        eStartZero
        eDoingZero
        eSetupLevel
        eStartDb
        eDoingDb
        eGetDbOffsets
        eAcceptable
    End Enum

    ''' <summary>
    ''' Index of the level being measured, 0 to 5, into the offset and reference arrays. F2 resets
    ''' it to 0.
    ''' </summary>
    Private m_DbLevel As Integer = 0                    'the diff bal level
    ''' <summary>
    ''' Snapshot written by SaveParameters and read back by RestoreParameters. Each Value holds only
    ''' the one setting that the saved mode uses.
    ''' </summary>
    Private m_SavedCO2Mode As String = ""           'used to save user settings
    Private m_SavedCO2Value As Double
    Private m_SavedH2OMode As String = ""
    Private m_SavedH2OValue As Double
    Private m_SavedCuvetteFlow As Double
    Private m_SavedZeroMode As String = ""          'used to save user setting

    ''' <summary>
    ''' Upper bound 5 gives six slots, one per level. DBFit and the increase check both rely on all
    ''' six being filled.
    ''' </summary>
    Private m_Co2Offsets(5) As Double
    Private m_H2oOffsets(5) As Double
    Private m_Co2Refs(5) As Double
    Private m_H2oRefs(5) As Double
    ''' <summary>
    ''' Latest offsets decoded by kPacReceived. They are Single because they come from
    ''' BitConverter.ToSingle.
    ''' </summary>
    Private m_CurCo2Offset As Single = 0
    Private m_CurH2oOffset As Single = 0
    ''' <summary>
    ''' Latest measured references from MPacReceived. They are copied into the level arrays when the
    ''' k1 event arrives.
    ''' </summary>
    Private m_CurCo2Ref As Double = 0
    Private m_CurH2oRef As Double = 0

    ''' <summary>
    ''' Fit result: indices 0 to 2 hold the CO2 constant, linear and quadratic terms, and 3 to 5
    ''' hold the same for H2O.
    ''' </summary>
    Public m_DbFactors(5) As Double

    ''' <summary>
    ''' Limits parsed on F2. Each increment is the range divided by 5, so six evenly spaced targets
    ''' run from min to max.
    ''' </summary>
    Private m_CO2min As Double = 0
    Private m_CO2max As Double = 0
    Private m_CO2incr As Double = 0
    Private m_H2Omin As Double = 0
    Private m_H2Omax As Double = 0
    Private m_H2Oincr As Double = 0

    'these global vars are used for updating the Graph
    Private m_CurCo2Target As Double = 0
    ''' <summary>
    ''' Reference targets for the level in progress; the CO2 target also appears in the graph title.
    ''' </summary>
    Private m_CurH2oTarget As Double = 0

    Private Sub StoreDbDlg_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

    End Sub

    ''' <summary>
    ''' Detaches the four packet handlers added in Load, so the global packet objects stop calling
    ''' into this form once it closes.
    ''' </summary>
    Private Sub StoreDbDlg_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Remove event handlers.
        RemoveHandler gMPac.CPacketRxed, AddressOf MPacReceived
        RemoveHandler gYPac.CPacketRxed, AddressOf YPacReceived
        RemoveHandler gZPac.CPacketRxed, AddressOf ZPacReceived
        RemoveHandler gkPac.CPacketRxed, AddressOf kPacReceived
    End Sub

    Private Sub StoreDbDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short
        ' User new global Serial-Line reciever routines.
        AddHandler gMPac.CPacketRxed, AddressOf MPacReceived
        AddHandler gkPac.CPacketRxed, AddressOf kPacReceived
        AddHandler gYPac.CPacketRxed, AddressOf YPacReceived
        AddHandler gZPac.CPacketRxed, AddressOf ZPacReceived

        ProgressBarDiffBal.Value = 0

        ' At the start only cancel, start and help respond. The state machine enables F3 during
        ' each settle period and F4 once a fit is accepted.
        btnF1.Enabled = True    'cancel
        btnF2.Enabled = True    'start stored db
        btnF8.Enabled = True    'help
        btnF3.Enabled = False   'skip setup time
        btnF4.Enabled = False   'Accept
        btnF5.Enabled = False
        btnF6.Enabled = False
        btnF7.Enabled = False

        ' Default limits shown to the user. These are also the values F2 falls back to when a box
        ' fails to parse, except for H2O max.
        tbCO2min.Text = 0
        tbCO2max.Text = 2000
        tbH2Omin.Text = 0
        tbH2Omax.Text = 100

        tbCO2min.Focus()    'give this textbox the focus. 
    End Sub

    Private Sub StoreDbDlg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' All function keys go through AllKeyDown.
        AllKeyDown(e.KeyData)
    End Sub

    ''' <summary>
    ''' Maps F1 to F8 onto the calibration. A key whose button is disabled only beeps, so the button
    ''' Enabled flags act as the gate for each step.
    ''' </summary>
    Private Sub AllKeyDown(ByVal aKey As Keys)
        Select Case aKey
            Case Keys.F1
                'cancels. the state machine will end the routine
                If m_CalibMode > 0 Then RestoreParameters()
                Me.DialogResult = Windows.Forms.DialogResult.Cancel

            Case Keys.F2
                'beginning of test
                If btnF2.Enabled Then
                    Dim Problems As Boolean = False
                    'set up variables 
                    'clear out the progress bar thing
                    m_DbLevel = 0
                    ProgressBarDiffBal.Value = 0
                    TimerDiffBal.Enabled = False
                    'get limits
                    Try
                        m_CO2min = Double.Parse(tbCO2min.Text)
                    Catch ex As Exception
                        tbCO2min.Text = 0
                        m_CO2min = 0
                    End Try
                    Try
                        m_CO2max = Double.Parse(tbCO2max.Text)
                    Catch ex As Exception
                        tbCO2max.Text = 2000
                        m_CO2max = 2000
                    End Try
                    Try
                        m_H2Omin = Double.Parse(tbH2Omin.Text)
                    Catch ex As Exception
                        tbH2Omin.Text = 0
                        m_H2Omin = 0
                    End Try
                    Try
                        m_H2Omax = Double.Parse(tbH2Omax.Text)
                    Catch ex As Exception
                        ' With the H2O min defaulting to 0, this fallback of 51 still passes the
                        ' 50 minimum range check below.
                        tbH2Omax.Text = 51
                        m_H2Omax = 51
                    End Try
                    ' Both range checks run, so both warnings can appear. If either fails the run
                    ' does not start and the limits are simply re-entered.
                    If (m_CO2max - m_CO2min) < 90 Then
                        MessageBox.Show("CO2 max minus CO2 min must be at least 90", "CO2 range inadequit", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                        tbCO2min.Focus()
                        Problems = True
                    End If
                    If (m_H2Omax - m_H2Omin) < 50 Then
                        MessageBox.Show("H2O max minus H2O min must be at least 50%", "H2O range inadequit", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                        tbH2Omin.Focus()
                        Problems = True
                    End If
                    If Not Problems Then
                        ' For example, CO2 from 0 to 2000 gives an increment of 400 and targets of
                        ' 0, 400, 800, 1200, 1600 and 2000; H2O from 0 to 100 gives steps of 20.
                        m_CO2incr = (m_CO2max - m_CO2min) / 5
                        m_H2Oincr = (m_H2Omax - m_H2Omin) / 5
                        StoredDBStateMachine("F2")
                    End If
                Else
                    NativeAPI.MessageBeep(-1)
                End If


            Case Keys.F3
                'used to skip forward during setup time
                If btnF3.Enabled Then
                    StoredDBStateMachine("F3")
                Else
                    NativeAPI.MessageBeep(-1)
                End If

            Case Keys.F4
                'accept this diff bal into persistent settings
                If btnF4.Enabled Then
                    AcceptStoredDiffBals()
                Else
                    NativeAPI.MessageBeep(-1)
                End If

            ' F5 and F6 beep, and F7 is deliberately ignored.
            Case Keys.F5, Keys.F6
                NativeAPI.MessageBeep(-1)
            Case Keys.F7
            Case Keys.F8
                Dim HelpDialog As New HelpDlg(HelpDlg.ETopics.eStoredDB)
                HelpDialog.ShowDialog()

        End Select
    End Sub


    '-------------------------------------------------------------
    'Updating Routine for Charting
    '-------------------------------------------------------------
    Public Sub UpdateGraph(ByVal aCO2r As Double, ByVal aCO2a As Double, ByVal aH2Or As Double, ByVal aH2Oa As Double)
        ' Static, so the sample counter keeps counting across calls for this form. All four series
        ' share it as their x value.
        Static Cntr As Double = 0
        Dim xValues(3) As Double
        Dim yValues(3) As Double

        xValues(0) = Cntr
        xValues(1) = Cntr
        xValues(2) = Cntr
        xValues(3) = Cntr
        yValues(0) = aCO2r
        yValues(1) = aCO2a
        yValues(2) = aH2Or
        yValues(3) = aH2Oa

        ' Layout is suspended while the point and title change and resumed once the axis has been
        ' adjusted.
        Graph1.SuspendLayout()
        Graph1.AddPoint(xValues, yValues)
        Cntr += 1

        Graph1.Title.Text = String.Format("CO2r: Target = {0:F0}  Measured = {1:F0}        H2Or: Measured = {2:F3}", m_CurCo2Target, aCO2r, aH2Or)

        'Scroll the X-Axis once the counter reaches its maximum
        If Cntr >= Graph1.XAxis.MaxValue Then
            Graph1.XAxis.MaxValue = Cntr + 100
            Graph1.XAxis.MinValue = Graph1.XAxis.MaxValue - 1000
        End If
        Graph1.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Decodes fixed-width digit fields that carry an implied decimal point. Field 7 "03505"
    ''' becomes 350.5 as CO2r. Fields 8 and 11 are differences from the reference, with a leading
    ''' sign digit where 0 means plus.
    ''' </summary>
    Private Sub MPacReceived(ByVal aData As CirasTxPacket)

        Try
            Dim CO2r As Double
            Dim CO2a As Double
            Dim CO2aDiff As Double
            Dim H2Or As Double
            Dim H2Oa As Double
            Dim StrTmp As String

            StrTmp = aData(7).Substring(0, 4) + "." + aData(7).Substring(4)
            CO2r = Double.Parse(StrTmp)

            If (aData(8).Substring(0, 1) = "0") Then
                StrTmp = "+"
            Else
                StrTmp = "-"
            End If
            ' For example, "10123" becomes "-012.3", so CO2a equals CO2r minus 12.3.
            StrTmp += aData(8).Substring(1, 3) + "." + aData(8).Substring(4)
            CO2aDiff = Double.Parse(StrTmp)
            CO2a = CO2r + CO2aDiff      'cause this is expressed as a difference. 

            ' H2O fields put two digits before the point, for example "1234" becomes 12.34.
            StrTmp = aData(10).Substring(0, 2) + "." + aData(10).Substring(2)
            H2Or = Double.Parse(StrTmp)

            If (aData(11).Substring(0, 1) = "0") Then
                StrTmp = "+"
            Else
                StrTmp = "-"
            End If
            StrTmp += aData(11).Substring(1, 2) + "." + aData(11).Substring(3)
            Dim H2OaDiff As Double = Double.Parse(StrTmp)
            H2Oa = H2Or + H2OaDiff

            'make it so
            UpdateGraph(CO2r, CO2a, H2Or, H2Oa)

            m_CurCo2Ref = CO2r
            m_CurH2oRef = H2Or
        Catch ex As Exception
            LogFile.DebugLogWriteLine("StoredDB.MPacRx error parsing M packet", ETrace.eShowErrors)
        End Try

        ' Every M packet is forwarded, so during eDoingDb the reference recorded for a level is
        ' the one just parsed from this same packet.
        StoredDBStateMachine("M")
    End Sub

    Private Sub YPacReceived(ByVal aData As CirasTxPacket)
        StoredDBStateMachine("Y")
    End Sub
    Private Sub ZPacReceived(ByVal aData As CirasTxPacket)
        StoredDBStateMachine("Z")
    End Sub

    ''' <summary>
    ''' Handles the k packet, but only field 1 equal to 1 triggers the offset decode. Field 8 is
    ''' read as four 8-character hex groups, and the offsets come from the third and fourth groups.
    ''' </summary>
    Private Sub kPacReceived(ByVal aData As CirasTxPacket)
        Dim typeString As String
        Dim CO2slopeString As String
        Dim CO2offsetString As String
        Dim HexVal1 As Byte
        Dim HexVal3(3) As Byte
        Dim CO2offsetBytes(3) As Byte
        Dim HexVal4(3) As Byte
        Dim H2OoffsetBytes(3) As Byte
        Dim StrTmp As String

        If (aData(1) = 1) Then    'we are intereste if it is the diff bal line (1) and not the gains line (2)
            typeString = aData(8).Substring(0, 32)
            Try
                CO2slopeString = typeString.Substring(0, 8)      ' "838D82AE"
                CO2offsetString = typeString.Substring(8, 8)
                Dim blah As String = typeString.Substring(16, 8)  '"0314E1BE"
                Dim i As Integer
                For i = 0 To 3
                    ' Each pair of hex characters becomes one byte in transmitted order.
                    HexVal1 = Byte.Parse(blah.Substring(i * 2, 2), System.Globalization.NumberStyles.HexNumber)
                    CO2offsetBytes(i) = HexVal1
                Next
                ' The bytes are reversed so that the first hex pair becomes the most significant
                ' byte of the float on a little-endian host, because BitConverter reads in the
                ' machine's byte order.
                System.Array.Reverse(CO2offsetBytes)
                m_CurCo2Offset = BitConverter.ToSingle(CO2offsetBytes, 0)

                blah = typeString.Substring(24, 8)  '"0314E1BE"
                For i = 0 To 3
                    HexVal1 = Byte.Parse(blah.Substring(i * 2, 2), System.Globalization.NumberStyles.HexNumber)
                    H2OoffsetBytes(i) = HexVal1
                Next
                System.Array.Reverse(H2OoffsetBytes)
                m_CurH2oOffset = BitConverter.ToSingle(H2OoffsetBytes, 0)


                'Update status block
                StrTmp = String.Format("CO2 offset={0}   H2O offset={1}", m_CurCo2Offset, m_CurH2oOffset)
                gMainForm.QueStatus(StrTmp, 0)
            Catch ex As Exception
                ' If decoding fails, the previous offsets stay in place. The k1 event below is
                ' still raised, so the state machine records those older values for this level.
                StrTmp = String.Format("Error receiving Diff Bal offsets, {0}", ex.Message)
                gMainForm.QueStatus(StrTmp, 0)
                LogFile.DebugLogWriteLine(StrTmp, ETrace.eShowErrors)
            End Try

            StoredDBStateMachine("k1")
        Else
            StrTmp = "k line other than type 1 rxed"
            LogFile.DebugLogWriteLine(StrTmp, ETrace.eShowErrors)
        End If
    End Sub

    ''' <summary>
    ''' Single dispatcher for the whole sequence. Each state reacts to exactly one event name and
    ''' ignores all others. The normal order is F2, then Z, then M, then repeated rounds of F3, Y, M
    ''' and k1 until six levels are done.
    ''' </summary>
    Private Sub StoredDBStateMachine(ByVal aEvent As String)

        Select Case m_CalibMode

            Case ECALIBMODE.eNotStarted
                'this catches the Start time from the user
                If (aEvent = "F2") Then
                    ' The user's settings are saved before ZeroMode and the reference modes are
                    ' overwritten, so RestoreParameters can put back the originals. The S1 line
                    ' sends the disabled zero mode ahead of the zero command.
                    m_CalibMode = ECALIBMODE.eStartZero
                    btnF2.Enabled = False
                    SaveParameters()
                    gPersistantSettings.ZeroMode = "Disabled"
                    gMainForm.QueXmitCmd(gPersistantSettings.BuildS1Line)
                    gMainForm.SendZeroCmd()

                    m_CurCo2Target = m_CO2min
                    m_CurH2oTarget = m_H2Omin

                End If

            Case ECALIBMODE.eStartZero
                'catches the beginning of the zero to continue the sequence
                If (aEvent = "Z") Then
                    m_CalibMode = ECALIBMODE.eDoingZero
                End If

            Case ECALIBMODE.eDoingZero
                ' The first M after the zero switches the instrument to fixed reference targets at
                ' the minimums with a cuvette flow of 300, then opens the settle period for level
                ' 0.
                If (aEvent = "M") Then
                    gTransientSettings.CO2ReferenceMode = "Approximate Reference Air"
                    gTransientSettings.H2OReferenceMode = "Fixed % of Reference"
                    gTransientSettings.FlowRateCuvette = 300
                    gTransientSettings.CO2FixedRefValue = m_CO2min
                    gTransientSettings.H2OFixedFraction = m_H2Omin
                    gMainForm.QueXmitCmd(gTransientSettings.BuildS4Line)
                    m_CalibMode = ECALIBMODE.eSetupLevel
                    ' Progress adds up to 60 for the zero, 240 after level 0 and 180 for each of
                    ' the five later levels, 1200 in all.
                    ProgressBarDiffBal.Value = 60   '60 = 1 min for Zero
                    ' Level 0 settles for 4 minutes (240000 ms); later levels use 3 minutes.
                    TimerDiffBal.Interval = (4 * 60 * 1000)
                    TimerDiffBal.Enabled = True
                    btnF3.Enabled = True
                End If

            Case ECALIBMODE.eSetupLevel
                'timer will put us into the next state, or the F3 key will. 
                If (aEvent = "F3") Then
                    TimerDiffBal.Enabled = False
                    gMainForm.SendDiffBalCmd()
                    m_CalibMode = ECALIBMODE.eStartDb
                    btnF3.Enabled = False
                End If

            Case ECALIBMODE.eStartDb
                ' A Y packet confirms the diff bal has started.
                If (aEvent = "Y") Then
                    m_CalibMode = ECALIBMODE.eDoingDb
                End If

            Case ECALIBMODE.eDoingDb
                ' The first M after the diff bal asks the instrument for its k1 line, which
                ' carries the resulting offsets.
                If (aEvent = "M") Then
                    gMainForm.QueXmitCmd(gTransientSettings.Buildk1_GetDB)
                    m_CalibMode = ECALIBMODE.eGetDbOffsets
                End If

            Case ECALIBMODE.eGetDbOffsets
                If (aEvent = "k1") Then
                    Dim StrTmp As String

                    ' The offsets and references for the current level are stored before the range
                    ' check, so the arrays always describe the last level measured.
                    m_Co2Offsets(m_DbLevel) = m_CurCo2Offset
                    m_H2oOffsets(m_DbLevel) = m_CurH2oOffset
                    m_Co2Refs(m_DbLevel) = m_CurCo2Ref
                    m_H2oRefs(m_DbLevel) = m_CurH2oRef

                    'Make sure that the bals won't be destructive
                    If (Math.Abs(m_Co2Offsets(m_DbLevel)) > 20) OrElse (Math.Abs(m_H2oOffsets(m_DbLevel)) > 0.5) Then

                        TimerDiffBal.Enabled = False

                        Dim TempStr As String = "Diff Bal failed. Try again." & vbCr
                        Dim MsgBoxBal As New OKDlg(TempStr, "Diff Bal Warning")
                        MsgBoxBal.ShowDialog()
                        MsgBoxBal.Dispose()
                        RestoreParameters()
                        btnF2.Enabled = True
                        m_CalibMode = ECALIBMODE.eNotStarted

                    Else

                        'put in to limit how long diff bal takes on zero
                        If m_DbLevel = 0 Then
                            ProgressBarDiffBal.Value += 240
                        Else
                            ProgressBarDiffBal.Value += 180
                        End If

                        ' After the increment, a value of 6 means levels 0 to 5 are all recorded.
                        m_DbLevel += 1

                        'This is where the data should be crunched and the coeffs dumped. 
                        If m_DbLevel >= 6 Then
                            'quit after the last captured point
                            Dim MaxCO2increasesInsufficient As Boolean = False
                            Dim MaxH2OincreasesInsufficient As Boolean = False
                            ' Each pair of neighbouring measured references must rise by at least
                            ' 15 for CO2 and 0.5 for H2O. The F2 range checks guarantee target
                            ' steps of at least 18 and 10, so this check is on what was actually
                            ' measured.
                            For i As Integer = 0 To 4
                                If ((m_Co2Refs(i + 1) - m_Co2Refs(i)) < 15) Then MaxCO2increasesInsufficient = True
                                If ((m_H2oRefs(i + 1) - m_H2oRefs(i)) < 0.5) Then
                                    MaxH2OincreasesInsufficient = True
                                End If
                            Next

                            Dim ParameterInsufficient As String = ""
                            If MaxCO2increasesInsufficient AndAlso MaxH2OincreasesInsufficient Then
                                ParameterInsufficient = "Both CO2 and H2O"
                            ElseIf MaxCO2increasesInsufficient Then
                                ParameterInsufficient = "CO2"
                            ElseIf MaxH2OincreasesInsufficient Then
                                ParameterInsufficient = "H2O"
                            End If

                            If MaxCO2increasesInsufficient OrElse MaxH2OincreasesInsufficient Then
                                TimerDiffBal.Enabled = False
                                Dim TempStr As String = "Diff Bal failed." & vbCr
                                TempStr &= String.Format("{0} measured increases insufficient.", ParameterInsufficient)
                                Dim MsgBoxBal As New OKDlg(TempStr, "Diff Bal Warning")
                                MsgBoxBal.ShowDialog()
                                MsgBoxBal.Dispose()
                                RestoreParameters()
                                btnF2.Enabled = True
                                m_CalibMode = ECALIBMODE.eNotStarted
                                ' Exit Select leaves the state machine at once, keeping
                                ' eNotStarted.
                                Exit Select
                            End If

                            'Determine Diff Bal Factors
                            m_DbFactors = DBFit(m_Co2Refs, m_Co2Offsets, m_H2oRefs, m_H2oOffsets)

                            ' Success needs at least one nonzero CO2 term and at least one nonzero
                            ' H2O term. DBFit returns all zeros for a gas when the fit is
                            ' singular, when the arrays are too short or when it throws.
                            If Not ((m_DbFactors(0) = 0) AndAlso (m_DbFactors(1) = 0) AndAlso (m_DbFactors(2) = 0)) AndAlso _
                               ((m_DbFactors(3) <> 0) OrElse (m_DbFactors(4) <> 0) OrElse (m_DbFactors(5) <> 0)) Then
                                ' The user's settings are restored before the results appear.
                                ' eAcceptable ignores all events, so the run now waits for F4 or
                                ' F1.
                                RestoreParameters()
                                ' The results dialog is shown on a new thread, so this method
                                ' carries on and enables F4 without waiting for that dialog to
                                ' close.
                                Dim th As New System.Threading.Thread(AddressOf CreateShowDlg)
                                th.Start()  'Display items to the user.
                                btnF4.Enabled = True
                                m_CalibMode = ECALIBMODE.eAcceptable
                                Refresh()
                            Else

                                TimerDiffBal.Enabled = False
                                StrTmp = "Diff Bal failed." & vbCr
                                StrTmp &= String.Format("Unable to fit curve. Please recalibrate.", ParameterInsufficient)
                                Dim MsgBoxBal As New OKDlg(StrTmp, "Diff Bal Warning")
                                MsgBoxBal.ShowDialog()
                                MsgBoxBal.Dispose()
                                RestoreParameters()
                                btnF2.Enabled = True
                                m_CalibMode = ECALIBMODE.eNotStarted
                                Exit Select


                            End If
                        Else
                            'get ready to do the next level
                            m_CurCo2Target = m_CO2min + (m_CO2incr * m_DbLevel)
                            m_CurH2oTarget = m_H2Omin + (m_H2Oincr * m_DbLevel)
                            gTransientSettings.CO2FixedRefValue = m_CurCo2Target
                            gTransientSettings.H2OFixedFraction = m_CurH2oTarget
                            gMainForm.QueXmitCmd(gTransientSettings.BuildS4Line)
                            m_CalibMode = ECALIBMODE.eSetupLevel
                            TimerDiffBal.Interval = 180 * 1000
                            TimerDiffBal.Enabled = True
                            btnF3.Enabled = True
                        End If
                    End If
                End If

            ' Final state; only F4 (accept) or F1 (cancel) leads anywhere from here.
            Case ECALIBMODE.eAcceptable


        End Select
    End Sub

    ''' <summary>
    ''' Saves the mode strings and the one numeric value that each mode uses. An unrecognised mode
    ''' saves 0, and RestoreParameters then writes no value back for it.
    ''' </summary>
    Private Sub SaveParameters()
        'Save current user mode settings
        m_SavedZeroMode = gPersistantSettings.ZeroMode
        m_SavedCO2Mode = gTransientSettings.CO2ReferenceMode
        m_SavedH2OMode = gTransientSettings.H2OReferenceMode
        m_SavedCuvetteFlow = gTransientSettings.FlowRateCuvette

        Select Case m_SavedCO2Mode
            Case "Exact Reference Air", "Approximate Reference Air"
                m_SavedCO2Value = gTransientSettings.CO2FixedRefValue

            Case "Fixed Analysis Air"
                m_SavedCO2Value = gTransientSettings.CO2FixedAValue
            Case Else
                '"None"
                m_SavedCO2Value = 0
        End Select

        Select Case m_SavedH2OMode
            Case "Fixed % of Reference"
                m_SavedH2OValue = gTransientSettings.H2OFixedFraction
            Case "Fixed Reference mb"
                m_SavedH2OValue = gTransientSettings.H2OFixedMb
            Case "Constant VPD"
                m_SavedH2OValue = gTransientSettings.H2OConstantVPD
            Case Else
                '"None"
                m_SavedH2OValue = 0
        End Select

    End Sub

    ''' <summary>
    ''' Writes the saved settings back and then sends both S1 and S4 lines, so the instrument
    ''' returns to the user's zero mode, flow and reference targets.
    ''' </summary>
    Private Sub RestoreParameters()
        gPersistantSettings.ZeroMode = m_SavedZeroMode
        gTransientSettings.CO2ReferenceMode = m_SavedCO2Mode
        gTransientSettings.H2OReferenceMode = m_SavedH2OMode
        gTransientSettings.FlowRateCuvette = m_SavedCuvetteFlow
        Select Case m_SavedCO2Mode
            Case "Exact Reference Air", "Approximate Reference Air"
                gTransientSettings.CO2FixedRefValue = m_SavedCO2Value
            Case "Fixed Analysis Air"
                gTransientSettings.CO2FixedAValue = m_SavedCO2Value
        End Select
        Select Case m_SavedH2OMode
            Case "Fixed % of Reference"
                gTransientSettings.H2OFixedFraction = m_SavedH2OValue
            Case "Fixed Reference mb"
                gTransientSettings.H2OFixedMb = m_SavedH2OValue
            Case "Constant VPD"
                gTransientSettings.H2OConstantVPD = m_SavedH2OValue

        End Select
        gMainForm.QueXmitCmd(gPersistantSettings.BuildS1Line)
        gMainForm.QueXmitCmd(gTransientSettings.BuildS4Line)
    End Sub

    ''' <summary>
    ''' Selecting all on focus makes typing replace the whole limit.
    ''' </summary>
    Private Sub tbCO2max_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCO2max.GotFocus
        tbCO2max.SelectAll()
    End Sub


    Private Sub tbCO2min_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCO2min.GotFocus
        tbCO2min.SelectAll()
    End Sub

    Private Sub tbH2Omax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbH2Omax.GotFocus
        tbH2Omax.SelectAll()
    End Sub

    Private Sub tbH2Omin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbH2Omin.GotFocus
        tbH2Omin.SelectAll()
    End Sub

    'This function does the diff bal curve fit
    Private Function DBFit(ByVal aCo2r() As Double, ByVal aCo2o() As Double, ByVal aH2or() As Double, ByVal aH2oo() As Double) As Double()
        Dim DbFactors(5) As Double
        Dim N, Sumx, Sumx2, Sumy, Sumx3, Sumxy, Sumx4, Sumx2y As Double
        Dim ADet, BDet, CDet As Double
        Dim v As Double
        Dim i As Integer

        Try
            ' Exit Try skips both fits, so arrays shorter than six give all six factors as zero.
            If ((aCo2r.Length < 6) OrElse (aCo2o.Length < 6) OrElse (aH2or.Length < 6) OrElse (aH2oo.Length < 6)) Then
                LogFile.DebugLogWriteLine("DBFit: error in args.", ETrace.eShowAll)
                Exit Try
            End If

            'Do co2
            N = 0
            Sumx = 0
            Sumx2 = 0
            Sumy = 0
            Sumx3 = 0
            Sumxy = 0
            Sumx4 = 0
            Sumx2y = 0

            For i = 0 To 5
                N += 1
                Sumx += aCo2r(i)
                Sumx2 += aCo2r(i) ^ 2
                Sumy += aCo2o(i)
                Sumx3 += aCo2r(i) ^ 3
                Sumxy += aCo2r(i) * aCo2o(i)
                Sumx4 += aCo2r(i) ^ 4
                Sumx2y += (aCo2r(i) ^ 2) * aCo2o(i)
            Next

            ' These are the first-row cofactors of the symmetric matrix
            ' [[N,Σx,Σx²],[Σx,Σx²,Σx³],[Σx²,Σx³,Σx⁴]], and v is its determinant.
            ADet = (Sumx2 * Sumx4) - (Sumx3 ^ 2)
            BDet = (Sumx2 * Sumx3) - (Sumx * Sumx4)
            CDet = (Sumx * Sumx3) - Sumx2 ^ 2

            v = (N * ADet) + (Sumx * BDet) + (Sumx2 * CDet)
            ' v is zero when the references hold fewer than three distinct values, for example six
            ' identical readings; the caller treats the resulting zeros as a failed fit.
            If (v = 0) Then
                DbFactors(0) = 0
                DbFactors(1) = 0
                DbFactors(2) = 0
            Else
                'find a, b and c
                DbFactors(0) = ((ADet * Sumy) + (BDet * Sumxy) + (CDet * Sumx2y)) / v
                DbFactors(1) = ((BDet * Sumy) + ((N * Sumx4) - (Sumx2 ^ 2)) * Sumxy + ((Sumx * Sumx2) - (N * Sumx3)) * Sumx2y) / v
                DbFactors(2) = ((CDet * Sumy) + ((Sumx * Sumx2) - (N * Sumx3)) * Sumxy + ((N * Sumx2) - (Sumx ^ 2)) * Sumx2y) / v
            End If

            'Do h2o
            N = 0
            Sumx = 0
            Sumx2 = 0
            Sumy = 0
            Sumx3 = 0
            Sumxy = 0
            Sumx4 = 0
            Sumx2y = 0
            For i = 0 To 5
                N += 1
                Sumx += aH2or(i)
                Sumx2 += aH2or(i) ^ 2
                Sumy += aH2oo(i)
                Sumx3 += aH2or(i) ^ 3
                Sumxy += aH2or(i) * aH2oo(i)
                Sumx4 += aH2or(i) ^ 4
                Sumx2y += (aH2or(i) ^ 2) * aH2oo(i)
            Next

            ADet = (Sumx2 * Sumx4) - (Sumx3 ^ 2)
            BDet = (Sumx2 * Sumx3) - (Sumx * Sumx4)
            CDet = (Sumx * Sumx3) - Sumx2 ^ 2
            v = (N * ADet) + (Sumx * BDet) + (Sumx2 * CDet)
            If (v = 0) Then
                DbFactors(3) = 0
                DbFactors(4) = 0
                DbFactors(5) = 0
            Else
                'find a, b and c
                DbFactors(3) = ((ADet * Sumy) + (BDet * Sumxy) + (CDet * Sumx2y)) / v
                DbFactors(4) = ((BDet * Sumy) + ((N * Sumx4) - (Sumx2 ^ 2)) * Sumxy + ((Sumx * Sumx2) - (N * Sumx3)) * Sumx2y) / v
                DbFactors(5) = ((CDet * Sumy) + ((Sumx * Sumx2) - (N * Sumx3)) * Sumxy + ((N * Sumx2) - (Sumx ^ 2)) * Sumx2y) / v
            End If

        Catch ex2 As Exception
            ' If an exception occurs, any factors already computed are kept and the rest stay
            ' zero.
            gMainForm.QueStatus("DBFit: Exception -" & ex2.Message, 0)
            LogFile.DebugLogWriteLine("DBFit: exception -" & ex2.Message, ETrace.eShowErrors)
        End Try

        Return DbFactors

    End Function

    Private Sub AcceptStoredDiffBals()
        'Accept the current db settings.

        Dim CO2refMax As Double
        Dim H2OrefMax As Double
        Dim CO2refMin As Double
        Dim H2OrefMin As Double
        ' The accepted reference range runs 100 beyond the lowest and highest measured CO2 and 4
        ' beyond for H2O, with each minimum clamped at 0. For example, CO2 references from 5 to
        ' 1990 give limits of 0 and 2090.
        CO2refMax = m_Co2Refs(5) + 100
        H2OrefMax = m_H2oRefs(5) + 4
        CO2refMin = m_Co2Refs(0) - 100
        H2OrefMin = m_H2oRefs(0) - 4
        If CO2refMin < 0 Then CO2refMin = 0
        If H2OrefMin < 0 Then H2OrefMin = 0

        ' The coefficients and limits go to the instrument first. The old values are logged before
        ' the new ones overwrite them in gPersistantSettings.
        gMainForm.QueXmitCmd(gTransientSettings.BuildSaLine(m_DbFactors(0), m_DbFactors(1), m_DbFactors(2), m_DbFactors(3), m_DbFactors(4), m_DbFactors(5), CO2refMax, CO2refMin, H2OrefMax, H2OrefMin))
        LogFile.DebugLogWriteLineTS("User accepts new stored diff bals", ETrace.eShowInfo)
        Dim StrTmp As String
        StrTmp = String.Format("{0}, {1}, {2}, {3}, {4}, {5}", gPersistantSettings.Ac, gPersistantSettings.Bc, gPersistantSettings.Cc, gPersistantSettings.Ah, gPersistantSettings.Bh, gPersistantSettings.Ch)
        LogFile.DebugLogWriteLine("old coefficients: " & StrTmp, ETrace.eShowInfo)
        gPersistantSettings.Ac = m_DbFactors(0)
        gPersistantSettings.Bc = m_DbFactors(1)
        gPersistantSettings.Cc = m_DbFactors(2)
        gPersistantSettings.Ah = m_DbFactors(3)
        gPersistantSettings.Bh = m_DbFactors(4)
        gPersistantSettings.Ch = m_DbFactors(5)
        gPersistantSettings.DiffBalsStored = True
        StrTmp = String.Format("{0}, {1}, {2}, {3}, {4}, {5}", gPersistantSettings.Ac, gPersistantSettings.Bc, gPersistantSettings.Cc, gPersistantSettings.Ah, gPersistantSettings.Bh, gPersistantSettings.Ch)
        LogFile.DebugLogWriteLine("new coefficients: " & StrTmp, ETrace.eShowInfo)

        ' The dialog closes with the same result as F1; the accepted values are already stored by
        ' this point.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TimerDiffBal_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDiffBal.Tick
        ' The timer is one-shot per settle period. Its tick acts exactly like the user pressing
        ' F3.
        TimerDiffBal.Enabled = False
        StoredDBStateMachine("F3")
    End Sub

    ' Runs on a separate thread
    Private Sub CreateShowDlg()
        ' Passes the form's reference and offset arrays and the fitted factors for display.
        ' ShowDialog blocks this thread until the user closes it, after which the dialog is
        ' disposed.
        LogFile.DebugLogWriteLineTS("--- displaying diff bal coeffs  ----", ETrace.eShowAll)
        Dim DbCalRes As New DbCalResDlg(m_Co2Refs, m_Co2Offsets, m_H2oRefs, m_H2oOffsets, m_DbFactors)
        Dim dbr As DialogResult = DbCalRes.ShowDialog
        LogFile.DebugLogWriteLineTS("--- stopped displaying diff bal coeffs  ----", ETrace.eShowAll)
        DbCalRes.Dispose()
    End Sub


    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub


End Class
