Imports System.IO.Ports
Imports System.Reflection

''' <summary>
''' The calibration screens: each one's rule, run by its own keys and by instrument lines fed
''' through the main window's dispatch; what a screen sends is read at the instrument's end.
''' </summary>
<Collection("Program")>
Public Class CalibrationTests

    ' A function key as the user presses it: with KeyPreview the form's KeyDown runs the screen's AllKeyDown.
    Private Shared Sub Press(ByVal aForm As Form, ByVal aKey As Keys)
        ' OnKeyDown is protected on Control, so it is reached by reflection; calling it raises the
        ' form's KeyDown event just as a real key press does.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(aForm, {New KeyEventArgs(aKey)})
    End Sub

    ''' <summary>
    ''' Each line is wrapped in a TaggedString and goes through gMainForm.DispatchLine in the order
    ''' given, so the open screen sees the lines as if the instrument had sent them one after
    ''' another.
    ''' </summary>
    Private Shared Sub Feed(ByVal ParamArray aLines() As String)
        For Each lLine As String In aLines
            gMainForm.DispatchLine(New TaggedString(lLine))
        Next
    End Sub

    ' The single characters that the screens write with no line end.
    Private Shared Function ReadRaw(ByVal aPort As SerialPort) As String
        ' ReadChar gives the character's code as an Integer, and ChrW turns it back into a
        ' one-character string; ReadLine would wait for a line end that these writes never send.
        Return ChrW(aPort.ReadChar())
    End Function

    ''' <summary>
    ''' The line is built by ParsingTests.MLine with its second and fourth fields fixed at "00000"
    ''' and the same PAR text used twice, so a test only varies CO2r, H2Or, PAR and status.
    ''' </summary>
    Private Shared Function M(ByVal aCO2r As String, ByVal aH2Or As String, ByVal aPAR As String, ByVal aStatus As String) As String
        Return ParsingTests.MLine(aCO2r, "00000", aH2Or, "00000", aPAR, aPAR, aStatus)
    End Function

    ' Answers the OK messages that the screens show modally, as the user's key would.
    Private Shared Sub CloseOKDlg(ByVal sender As Object, ByVal e As EventArgs)
        ' ToList copies the list first, because giving a modal form a DialogResult closes it, and
        ' that changes Application.OpenForms while the loop runs.
        For Each lDlg As OKDlg In Application.OpenForms.OfType(Of OKDlg)().ToList()
            lDlg.DialogResult = DialogResult.OK
        Next
    End Sub

    <Fact>
    Public Sub CheckJudgesTheCO2StageThenTheH2OStage()
        Dim lInstrument As SerialPort = Program.Instrument()
        gCheckCalDlg = New CheckCalDlg
        Try
            ' The screen writes G by itself on showing, before any key is pressed.
            gCheckCalDlg.Show()
            Assert.Equal("G", ReadRaw(lInstrument))
            ' Only the fourth field differs between this line and the next, 410 against 425, and
            ' that is enough to turn the CO2 verdict from OK to BAD.
            Feed("G,400.0,395.0,410.0,99.9,10.1,10.2")
            Assert.StartsWith("CO2 calibration OK", gCheckCalDlg.Graph1.Title.Text)
            Feed("G,400.0,395.0,425.0,99.9,10.1,10.2")
            Assert.StartsWith("CO2 calibration BAD", gCheckCalDlg.Graph1.Title.Text)
            ' Here the H2O fields change from 99.9,10.1,10.2 to 10.0,10.3,10.6, and the title
            ' moves on to the H2O stage.
            Feed("G,400.0,395.0,410.0,10.0,10.3,10.6")
            Assert.StartsWith("H2O calibration BAD", gCheckCalDlg.Graph1.Title.Text)
            Press(gCheckCalDlg, Keys.F1)
            Assert.Equal("Q", ReadRaw(lInstrument))
        Finally
            ' gCheckCalDlg is a global, so it is cleared as well as closed; otherwise later tests
            ' would still reach the closed screen through it.
            gCheckCalDlg.Close()
            gCheckCalDlg = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub ResultOfChannel2GivesTheNewH2OFactors()
        Dim lInstrument As SerialPort = Program.Instrument()
        Dim lDlg As New RecalibrationDlg
        Try
            lDlg.Show()
            lDlg.tbCO2.Text = "400"
            lDlg.tbH2O.Text = "12"
            ' F3 sends Sc followed by the two typed targets, exactly as they were entered.
            Press(lDlg, Keys.F3)
            Assert.Equal("Sc,400,12", lInstrument.ReadLine())
            ' The first C line carries the current factors and the second carries the readings;
            ' both are needed before F4 can ask for a channel's result.
            Feed("C,1.0150,0.9950,1.0224,1.0100,1.0000,1.0000,1.0000,1.0000", "C,400.0,400.2,399.9,12.0,12.1,12.2,100,1013,24.0")
            Press(lDlg, Keys.F4)
            Assert.Equal("2", ReadRaw(lInstrument))
            Feed("C,2,1.0150,0.9901,1.0224,0.9789")
            ' New Ref and An come from the result line's second and fourth values after the
            ' channel (0.9901, 0.9789). Current Ref and An come from the first C line's second and
            ' fourth values (0.9950, 1.0100), which are shown without trailing zeros.
            Assert.Equal({"0.9901", "0.9789", "0.995", "1.01"}, {lDlg.lblNewRef.Text, lDlg.lblNewAn.Text, lDlg.lblCurrentRef.Text, lDlg.lblCurrentAn.Text})
            Assert.True(lDlg.btnF5.Enabled AndAlso lDlg.btnF6.Enabled)
        Finally
            lDlg.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MidRangeResultShowsItsFactorsAndF5Accepts()
        Dim lInstrument As SerialPort = Program.Instrument()
        Dim lDlg As New MidcalibrationDlg
        Try
            lDlg.Show()
            Press(lDlg, Keys.F2)
            ' F2 writes Sc with 9999 in the CO2 place and the global gCalH2O as the H2O value.
            Assert.Equal(String.Format("Sc,9999,{0}", gCalH2O), lInstrument.ReadLine())
            Feed("C,1000.0,1015.1,1015.0,10.0,10.1,10.2,100,1013,24.0")
            Press(lDlg, Keys.F4)
            Assert.Equal("1", ReadRaw(lInstrument))
            Feed("C,1,1.0000,0.9852,1.0000,1000.0")
            ' After the channel number, the result line's first three values, 1.0000, 0.9852 and
            ' 1.0000, fill the old, calculated and factory factors in that order.
            Assert.Equal("old factor:1.0000,  calculated factor:0.9852,  factory factor:1.0000", lDlg.lblResultsString.Text)
            Press(lDlg, Keys.F5)
            Assert.Equal("4", ReadRaw(lInstrument))
        Finally
            lDlg.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MaxCSearchEndsOnItsECode()
        Dim lInstrument As SerialPort = Program.Instrument()
        Dim lDlg As New MaxcalibrationDlg
        ' The reference mode is kept here so the test can check that F1 restores it after the
        ' search has forced code 5.
        Dim lMode As String = gTransientSettings.CO2ReferenceMode
        ' The Idle handler answers any OKDlg the screen shows during the search; it is removed in
        ' Finally so that later tests see their own messages.
        AddHandler Application.Idle, AddressOf CloseOKDlg
        Try
            lDlg.Show()
            Press(lDlg, Keys.F2)
            Assert.Equal("5.0", lInstrument.ReadLine().Split(","c)(7))     ' S4 with CO2 code 5
            ' F2 stays disabled while a search runs, and the E0 line ends the search and enables
            ' it again.
            Assert.False(lDlg.btnF2.Enabled)
            Feed(M("04000", "150", "1000", "00"), "E0,51")
            Assert.True(lDlg.btnF2.Enabled)
            Press(lDlg, Keys.F2)
            lInstrument.ReadLine()
            ' After E0,50, the M lines with CO2r "15000" appear in the title as 1500, so the title
            ' shows the field divided by ten.
            Feed(M("05000", "150", "1000", "00"), M("05000", "150", "1000", "00"), "E0,50", M("15000", "150", "1000", "00"), M("15000", "150", "1000", "00"))
            Assert.Equal("CO2r = 1500 (μmol mol-1)        Max C succeeded.", lDlg.Graph1.Title.Text)
            Press(lDlg, Keys.F1)                                             ' back to the mode it had
            Assert.Equal(lMode, gTransientSettings.CO2ReferenceMode)
            ' The eighth field of the S4 line that F1 writes is no longer 5.0, which confirms the
            ' mode was put back.
            Assert.NotEqual("5.0", lInstrument.ReadLine().Split(","c)(7))
        Finally
            RemoveHandler Application.Idle, AddressOf CloseOKDlg
            lDlg.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LedTestSucceedsOnStatus64()
        Dim lInstrument As SerialPort = Program.Instrument()
        Dim lDlg As New LEDcalibrationDlg
        Try
            lDlg.Show()
            Press(lDlg, Keys.F2)
            Assert.EndsWith(",4", lInstrument.ReadLine())                   ' S9 in light mode 4
            ' The status-64 line at PAR 2100 still reads "in Progress"; only the next status-64
            ' line ends the test with success.
            Feed(M("04000", "150", "0350", "63"), M("04000", "150", "0700", "63"), M("04000", "150", "2100", "64"))
            Assert.Equal("PAR = 2100 (μmol m-2 s-1)        Calibration in Progress", lDlg.Graph1.Title.Text)
            Feed(M("04000", "150", "1000", "64"))
            Assert.Equal("PAR = 1000 (μmol m-2 s-1)        Calibration succeeded.", lDlg.Graph1.Title.Text)
            Press(lDlg, Keys.F1)
            ' Leaving the screen sends S9 again, this time ending in light mode 1.
            Assert.EndsWith(",1", lInstrument.ReadLine())
        Finally
            lDlg.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NewParFactorIsTargetOverObservedClamped()
        Dim lInstrument As SerialPort = Program.Instrument()
        Dim lDlg As New PARcalibrationDlg
        Try
            lDlg.Show()
            ' Opening the screen asks for the two factor addresses with empty k requests. Each
            ' answer here is the big-endian single 1.0, and that 1.0 is the current factor the
            ' comments below multiply by.
            Assert.Equal({"k134F02104,", "k134E02104,"}, {lInstrument.ReadLine(), lInstrument.ReadLine()})
            ' The M line's two PAR fields, 0800 and 1500, are the observed values that the F2 and
            ' F3 calculations divide by.
            Feed("k134F02104,3F800000", "k134E02104,3F800000", ParsingTests.MLine("04000", "00000", "150", "00000", "0800", "1500", "00"))
            lDlg.tbPARtarget.Text = "1000"
            Press(lDlg, Keys.F2)        ' 1000 / 800 x 1.0 = 1.25
            Press(lDlg, Keys.F3)        ' 1000 x 0.9 (Calflex window) / 1500 = 0.6, clamped to 0.7
            lDlg.tbPARtarget.Text = "2500"
            Press(lDlg, Keys.F2)        ' 2500 / 800 = 3.1, clamped to 1.3
            ' Each write carries the new factor as a big-endian single: 3FA00000 is 1.25, 3F333333
            ' is 0.7 and 3FA66666 is 1.3, in the same order as the presses.
            Assert.Equal({"k134F01004,3FA00000", "k134E01004,3F333333", "k134F01004,3FA66666"},
                         {lInstrument.ReadLine(), lInstrument.ReadLine(), lInstrument.ReadLine()})
            ' The labels keep the last value accepted for each factor, so the e factor shows the
            ' second F2 result.
            Assert.Equal({"1.3", "0.7"}, {lDlg.lblPareNewFactorVal.Text, lDlg.lblPariNewFactorVal.Text})
        Finally
            lDlg.Close()
        End Try
    End Sub

    ''' <summary>
    ''' BitConverter gives the bytes in machine order, and reversing them gives big-endian on a
    ''' little-endian machine; each byte becomes two uppercase hex digits, so 1.0 gives 3F800000.
    ''' </summary>
    Private Shared Function BigEndianHex(ByVal aVal As Single) As String
        Return String.Concat(BitConverter.GetBytes(aVal).Reverse().Select(Function(b) b.ToString("X2")))
    End Function

    ' The results screen, which StoreDbDlg shows from a thread of its own, once its window is up.
    Private Shared Function ShownResults() As DbCalResDlg
        ' ShownResults polls every 20 ms for up to five seconds and returns Nothing on time-out. A
        ' form only counts once its handle exists, because the caller then uses Invoke on it.
        Dim lUntil As DateTime = Now.AddSeconds(5)
        Do
            For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
                Dim lRes As DbCalResDlg = TryCast(Application.OpenForms(i), DbCalResDlg)
                If lRes IsNot Nothing AndAlso lRes.IsHandleCreated Then Return lRes
            Next
            Threading.Thread.Sleep(20)
        Loop While Now < lUntil
        Return Nothing
    End Function

    <Fact>
    Public Sub StoredDiffBalFitsTheOffsetsOfSixLevels()
        Dim lInstrument As SerialPort = Program.Instrument()
        Dim lSaved As CirasLcsSettings = gPersistantSettings
        ' The test works on a clone, and Finally restores the saved object, so the calibration's
        ' changes do not reach other tests.
        gPersistantSettings = lSaved.Clone
        ' These are known quadratic offsets for the fit to recover. At CO2 405 the CO2 offset is
        ' 0.5 + 1.62 - 0.2460375 = 1.8739625.
        Dim lOffC As Func(Of Double, Double) = Function(r) 0.5 + 0.004 * r - 0.0000015 * r * r
        Dim lOffH As Func(Of Double, Double) = Function(h) 0.02 + 0.006 * h + 0.0001 * h * h
        Dim lDlg As New StoreDbDlg
        Try
            lDlg.Show()
            Press(lDlg, Keys.F2)                                             ' CO2 0 to 2000, H2O 0 to 100 %
            Assert.Equal({"S1", "Sz"}, {lInstrument.ReadLine().Substring(0, 2), lInstrument.ReadLine()})
            ' The Z answer and one M line let the screen pass zeroing and start the first of the
            ' six levels.
            Feed("Z,00025", M("04000", "150", "1000", "00"))
            For i As Integer = 0 To 5
                Assert.StartsWith("S4", lInstrument.ReadLine())
                lDlg.TimerDiffBal.Interval = 1                                ' the level's settling time, shortened
                Dim lEnd As DateTime = Now.AddSeconds(5)
                ' Messages are pumped until the settling timer moves the mode on from eSetupLevel,
                ' with a five-second limit so a stuck level fails the test instead of hanging it.
                While lDlg.m_CalibMode = StoreDbDlg.ECALIBMODE.eSetupLevel AndAlso Now < lEnd
                    Application.DoEvents()
                End While
                Assert.Equal("Sd", lInstrument.ReadLine())
                ' The levels run from CO2 5 and H2O 0.2 up to 2005 and 15.2. At level 1, 405 × 10
                ' is sent as "04050" and 3.2 × 10 as "032".
                Dim lC As Double = 400 * i + 5, lH As Double = 3 * i + 0.2
                Feed("Y,00018", M((lC * 10).ToString("00000"), (lH * 10).ToString("000"), "1000", "00"))
                Assert.Equal("k114900110,", lInstrument.ReadLine())
                ' The read answer carries two 1.0 singles and then the level's two offsets as
                ' big-endian singles, which the screen collects for the fit.
                Feed("k114900110,3F8000003F800000" & BigEndianHex(CSng(lOffC(lC))) & BigEndianHex(CSng(lOffH(lH))))
            Next
            Assert.Equal(StoreDbDlg.ECALIBMODE.eAcceptable, lDlg.m_CalibMode)
            Dim f() As Double = lDlg.m_DbFactors
            For i As Integer = 0 To 5
                Dim lC As Double = 400 * i + 5, lH As Double = 3 * i + 0.2
                ' f(0) to f(2) are the CO2 quadratic and f(3) to f(5) the H2O one; each must give
                ' back the generated offset to four decimal places.
                Assert.Equal(lOffC(lC), f(0) + f(1) * lC + f(2) * lC * lC, 4)
                Assert.Equal(lOffH(lH), f(3) + f(4) * lH + f(5) * lH * lH, 4)
            Next
            Assert.Equal({"S1", "S4"}, {lInstrument.ReadLine().Substring(0, 2), lInstrument.ReadLine().Substring(0, 2)})
            Dim lRes As DbCalResDlg = ShownResults()
            ' The results form runs on a thread of its own, so Close is marshalled onto that
            ' thread with Invoke.
            lRes.Invoke(New MethodInvoker(AddressOf lRes.Close))
            Dim lClosed As DateTime = Now.AddSeconds(5)
            While Application.OpenForms.OfType(Of DbCalResDlg)().Any() AndAlso Now < lClosed
                Application.DoEvents()
            End While
            Press(lDlg, Keys.F4)
            Assert.StartsWith("Sa,", lInstrument.ReadLine())
            Assert.True(gPersistantSettings.DiffBalsStored)
            ' Storing with F4 sends Sa and saves the fit, with the quadratic CO2 term f(2) going
            ' into Cc.
            Assert.Equal(f(2), gPersistantSettings.Cc)
        Finally
            gPersistantSettings = lSaved
            lDlg.Close()
        End Try
    End Sub

    <Fact>
    Public Sub StoredDiffBalSkipsASettlingTimeWithF3AndAFailedLevelPutsTheSettingsBack()
        Dim lInstrument As SerialPort = Program.Instrument()
        Dim lSaved As CirasLcsSettings = gPersistantSettings
        gPersistantSettings = lSaved.Clone
        Dim lDlg As New StoreDbDlg
        AddHandler Application.Idle, AddressOf CloseOKDlg
        Try
            lDlg.Show()
            Press(lDlg, Keys.F2)
            Assert.Equal({"S1", "Sz"}, {lInstrument.ReadLine().Substring(0, 2), lInstrument.ReadLine()})
            Feed("Z,00025", M("04000", "150", "1000", "00"))
            Assert.StartsWith("S4", lInstrument.ReadLine())
            Press(lDlg, Keys.F3)                                             ' the level's settling time skipped
            Assert.Equal("Sd", lInstrument.ReadLine())
            Feed("Y,00018", M("00050", "002", "1000", "00"))
            Assert.Equal("k114900110,", lInstrument.ReadLine())
            Feed("k114900110,3F8000003F800000" & BigEndianHex(25) & BigEndianHex(0.1))   ' CO2 offset out of range
            ' A rejected level stops the run: S1 and S4 are sent again and the zero mode goes back
            ' to its saved value.
            Assert.Equal({"S1", "S4"}, {lInstrument.ReadLine().Substring(0, 2), lInstrument.ReadLine().Substring(0, 2)})
            Assert.Equal(lSaved.ZeroMode, gPersistantSettings.ZeroMode)
        Finally
            RemoveHandler Application.Idle, AddressOf CloseOKDlg
            gPersistantSettings = lSaved
            lDlg.Close()
        End Try
    End Sub

End Class
