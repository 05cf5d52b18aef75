Imports System.Xml

''' <summary>
''' Recordings as the main window runs them: timed records of the M lines into a data file that
''' ViewSavedDlg loads, and a response curve stepping through its script's levels.
''' </summary>
<Collection("Program")>
Public Class RecordingTests

    Private Const kFolder As String = "\Flash Disk\Ciras3\Data\"

    ' Runs the message loop (TimerEvent ticks, background loads) until aDone or ten seconds.
    Private Shared Sub PumpUntil(ByVal aDone As Func(Of Boolean))
        ' DoEvents must run here because the recording's timer and ViewSavedDlg's background load
        ' only advance through this thread's message loop. The closing assert fails the test on
        ' time-out rather than letting it go on.
        Dim lEnd As DateTime = Now.AddSeconds(10)
        While Not aDone() AndAlso Now < lEnd
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.True(aDone())
    End Sub

    ' Each time the event timer asks for a record, the next M line arrives with that CO2r.
    Private Shared Sub FeedRecords(ByVal ParamArray aCO2r() As String)
        For Each lCO2r As String In aCO2r
            ' gSaveNextM turns true when the event timer wants a record, so each line is
            ' dispatched only once asked for and counts as one record.
            PumpUntil(Function() gSaveNextM)
            ' Only CO2r varies; the other fields stay fixed so that each record differs in CO2r
            ' alone.
            gMainForm.DispatchLine(New TaggedString(ParsingTests.MLine(lCO2r, "00000", "120", "00000", "0000", "0000", "00")))
        Next
    End Sub

    ' The lines sent to the instrument, until none comes within the port's read time-out.
    Private Shared Function SentLines(ByVal aPort As IO.Ports.SerialPort) As List(Of String)
        Dim lLines As New List(Of String)
        ' Reading ends only through the TimeoutException, so this call always waits one full read
        ' time-out after the last line.
        Try
            Do
                lLines.Add(aPort.ReadLine())
            Loop
        Catch ex As TimeoutException
        End Try
        Return lLines
    End Function

    <Fact>
    Public Sub TimedRecordingGivesAFileThatViewSavedDlgLoads()
        Program.Started()
        gRecordingMode = ERecordingMode.eALL
        gDataFilePath = kFolder
        gDataFileName = "ZZ_timed.xml"
        gComments = True
        ' The ampersand, quotes and angle bracket check that the comment survives XML escaping and
        ' reads back unchanged.
        gCommentValue = "Leaf 3 & 4 ""shaded"" <A>"
        gMainForm.StartRecording()
        FeedRecords("03901", "03955", "04012")
        gMainForm.StopRecording()
        ' This is reset so that later tests in the collection write no comments.
        gComments = False

        Assert.False(gRecording)
        Dim lDoc As New XmlDocument
        lDoc.Load(kFolder & gDataFileName)
        Assert.Equal(3, lDoc.SelectNodes("/PelreZoCiras3/Ciras3DataRecord[@RecType='M']").Count)
        Assert.Equal(gCommentValue, lDoc.SelectSingleNode("//Ciras3DataRecord/@Comment").Value)

        Dim lView As New ViewSavedDlg
        lView.Show()
        ' The dialog fills its grid in the background, and the wait ends once DataSource becomes a
        ' DataTable.
        PumpUntil(Function() TypeOf lView.mDataGrid1.DataSource Is DataTable)
        Dim lTable As DataTable = CType(lView.mDataGrid1.DataSource, DataTable)
        ' CO2r arrives in tenths and is shown with two decimals, so "03901" gives 390.10.
        Assert.Equal({"390.10", "395.50", "401.20"}, lTable.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("CO2r"))).ToArray())
        lView.Close()
        File.Delete(kFolder & gDataFileName)
    End Sub

    <Fact>
    Public Sub ResponseCurveChosenWithNoScriptsLeavesTheScriptUnselected()
        Program.Started()
        gRecordingMode = ERecordingMode.eALL
        Dim lDlg As New RecordDlg(gMainForm)
        Try
            lDlg.Show()
            ' Choosing response curve must not pick a script when there is none, and Finally
            ' closes the dialog even when the assert fails.
            lDlg.rbRspCrv.Checked = True                            ' the response folder holds no script
            Assert.Equal(-1, lDlg.cbRspFile.SelectedIndex)
        Finally
            lDlg.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ResponseCurveSendsEachLevelAndSavesItsRecords()
        ' Instrument() also points SerialPort1 at the cable and discards pending input, so
        ' SentLines sees only this test's commands.
        Dim lInstrument As IO.Ports.SerialPort = Program.Instrument()
        Dim lScript As New RspScriptData
        ' The fifth column is each level's CO2, 600 then 200. The test feeds two records at the
        ' first level and one at the second, matching the third column's 2 and 1.
        lScript.GetDataDT().Rows.Add("1", "0", "2", "0", "600", "80", "25", "1000", "38-37-25-0")
        lScript.GetDataDT().Rows.Add("2", "0", "1", "0", "200", "80", "25", "500", "38-37-25-0")
        lScript.GetDS().WriteXml("\Flash Disk\CIRAS3\Response\ZZ_two.xml")
        gTransientSettings.CO2ReferenceMode = CirasLcsSettings.kCR0
        gRecordingMode = ERecordingMode.eRSPCURVE
        gResponseScriptFile = "ZZ_two.xml"
        gDataFilePath = kFolder
        gDataFileName = "ZZ_curve.xml"

        gMainForm.StartRecording()
        ' Levels count from 0. After the last record of the last level, recording stops by itself.
        Assert.Equal(0, gCurrentResponseLevel)
        FeedRecords("06001", "06002")
        Assert.Equal(1, gCurrentResponseLevel)
        FeedRecords("02001")
        Assert.False(gRecording)

        ' Each level's set point goes out as an S4 line whose fourth comma token is the CO2 with
        ' one decimal.
        Assert.Equal({"600.0", "200.0"}, SentLines(lInstrument).Where(Function(l) l.StartsWith("S4")).Select(Function(l) l.Split(","c)(3)).ToArray())
        Dim lDoc As New XmlDocument
        lDoc.Load(kFolder & gDataFileName)
        Assert.Equal(3, lDoc.SelectNodes("/PelreZoCiras3/Ciras3DataRecord").Count)
        File.Delete(kFolder & gDataFileName)
        File.Delete("\Flash Disk\CIRAS3\Response\ZZ_two.xml")
    End Sub

    <Fact>
    Public Sub ResponseCurveMeasuresItsScriptsCfmRowsAndKeepsItsLevelTiming()
        Dim lInstrument As IO.Ports.SerialPort = Program.Instrument()
        ' The settings are cloned here and restored in Finally so that the CFM changes do not leak
        ' into other tests.
        Dim lSaved As CirasLcsSettings = gPersistantSettings
        gPersistantSettings = lSaved.Clone
        gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e18CFM
        gPersistantSettings.SaveCalcCfm = True
        ' The settings ask for Fv/Fm first and last, but the script's CFM rows decide what is
        ' measured: ΦPSII-SP initially, Fs repeated and None at the end. So no J3 line may appear
        ' in what is sent.
        gPersistantSettings.CfmInitialCalc = 2                  ' the settings say Fv/Fm first and last
        gPersistantSettings.CfmTerminalCalc = 2
        gPersistantSettings.CfmNthGasRecordCount = 1
        gPersistantSettings.CfmTotalRepeatRecords = 1
        Dim lScript As New RspScriptData
        lScript.GetCfmDT().Rows.Clear()
        lScript.GetDataDT().Rows.Add("1", "0.1", "2", "0.05", "600", "80", "25", "1000", "38-37-25-0")
        lScript.GetCfmDT().Rows.Add("False", "True", "Initial", "ΦPSII-SP", "1", "50", "4", "0.8", "9000", "0.3", "6000", "5000", "4000", "3000", "2000")
        lScript.GetCfmDT().Rows.Add("", "", "Repeated", "Fs")
        lScript.GetCfmDT().Rows.Add("", "", "Terminal", "None")
        lScript.GetDS().WriteXml("\Flash Disk\CIRAS3\Response\ZZ_cfm.xml")
        gRecordingMode = ERecordingMode.eRSPCURVE
        gResponseScriptFile = "ZZ_cfm.xml"
        gDataFilePath = kFolder
        gDataFileName = "ZZ_cfmcurve.xml"
        Try
            gMainForm.StartRecording()
            ' This m5 line stands for the instrument's answer to the initial measurement.
            gMainForm.DispatchLine(New TaggedString("m5,632,976,0.353,0.506,0.652,1.412,0"))
            ' The expected 6 and 3 seconds are the level row's 0.1 and 0.05 multiplied by 60.
            Assert.Equal(6, gSecondsTillNextEvent)              ' the level's acclimation, after the initial measurement
            FeedRecords("06001")
            gMainForm.DispatchLine(New TaggedString("m8,632,0"))
            Assert.Equal(3, gSecondsTillNextEvent)              ' its RecInterval, after the repeated one
            FeedRecords("06002")
            Assert.False(gRecording)
        Finally
            gPersistantSettings = lSaved
        End Try

        ' ΦPSII-SP goes out as J4,10 and Fs as J4,12, one line per measurement; the terminal None
        ' sends nothing.
        Assert.Equal({"J4,10", "J4,12"}, SentLines(lInstrument).Where(Function(l) l.StartsWith("J3") OrElse l.StartsWith("J4")).ToArray())
        Dim lDoc As New XmlDocument
        lDoc.Load(kFolder & gDataFileName)
        ' Each fluorescence answer is saved as its own record, ahead of the M record that follows
        ' it.
        Assert.Equal({"m5", "M", "m8", "M"}, lDoc.SelectNodes("//Ciras3DataRecord/@RecType").Cast(Of XmlNode).Select(Function(n) n.Value).ToArray())
        File.Delete(kFolder & gDataFileName)
        File.Delete("\Flash Disk\CIRAS3\Response\ZZ_cfm.xml")
    End Sub

End Class
