''' <summary>
''' The main window's start-up, status queue and the applying of SettingsDlg's result.
''' </summary>
<Collection("Program")>
Public Class MainWindowTests

    Private Const kDefaultFile As String = "\Flash Disk\Ciras3\Settings\Analyzer Only.xml"

    <Fact>
    Public Sub StartUpCreatesAndReadsTheDefaultSettings()
        Dim lForm As MainForm = Program.Started()
        Assert.True(Program.SplashShown)
        Assert.True(File.Exists(kDefaultFile))
        Assert.True(File.Exists(gPersistantSettings.SettingsFilePath))
        Assert.EndsWith("Analyzer Only.xml", gPersistantSettings.SettingsFilePath)
        Assert.Equal(CirasLcsSettings.EAccId.eAO, gPersistantSettings.AccessoryId)
        ' Label9 shows the fixed CO2 reference with one decimal place, and FlowCuvSetI shows the
        ' cuvette flow with none.
        Assert.Equal(gPersistantSettings.CO2FixedRefValue.ToString("F1"), lForm.Label9.Text)
        Assert.Equal(gPersistantSettings.FlowRateCuvette.ToString("F0"), lForm.FlowCuvSetI.Text)
        Dim lSettingsDlg As New SettingsDlg With {.Settings = gPersistantSettings.Clone}
        lSettingsDlg.Show()
        Assert.Equal("Analyzer Only", lSettingsDlg.cbApplication.Text)
        lSettingsDlg.Close()
    End Sub

    <Fact>
    Public Sub AMissingSettingsFileGivesTheSavedAnalyzerOnlySettings()
        Program.Started()
        Dim lSettings As CirasLcsSettings = gPersistantSettings.Clone
        lSettings.CO2FixedRefValue = 456
        ' This writes the clone with 456 to its own file. Reading a missing file must then fall
        ' back to Analyzer Only.xml and get that 456. Finally writes the global settings back.
        lSettings.WriteSettingFile()
        Try
            lSettings.ReadSettingsFile("\Flash Disk\Ciras3\Settings\ZZ_gone.xml")
            Assert.EndsWith("Analyzer Only.xml", lSettings.SettingsFilePath)
            Assert.Equal(456, lSettings.CO2FixedRefValue)
        Finally
            gPersistantSettings.WriteSettingFile()
        End Try
    End Sub

    <Fact>
    Public Sub QueStatusKeepsTheLastHundred()
        Dim lForm As MainForm = Program.Started()
        For i As Integer = 1 To 150
            ' Of 150 messages only the last 100 stay in the queue, so the oldest left is message
            ' 51 while the status bar shows the newest.
            lForm.QueStatus("message " & i, 1)
        Next
        Assert.Equal(100, gStatusQue.Count)
        Assert.EndsWith("message 51", gStatusQue.Peek())
        Assert.Equal("message 150", lForm.LblStatusBar1.Text)
    End Sub

    <Fact>
    Public Sub AcceptedSettingsAreWrittenAndSent()
        Dim lInstrument As IO.Ports.SerialPort = Program.Instrument()
        Dim lSettings As CirasLcsSettings = gPersistantSettings.Clone
        lSettings.CO2FixedRefValue = 455
        ' ApplySettings writes the settings file and then sends S1, S2, S3, S9 and S4, in that
        ' order. The fifth line, S4, carries the new reference as 455.0.
        gMainForm.ApplySettings(lSettings)

        Assert.Contains("<Ciras3CO2rFixedReference value=""455""", File.ReadAllText(gPersistantSettings.SettingsFilePath))
        Dim lSent As New List(Of String)
        For i As Integer = 1 To 5
            lSent.Add(lInstrument.ReadLine())
        Next
        Assert.Equal({"S1", "S2", "S3", "S9", "S4"}, lSent.ConvertAll(Function(l) l.Substring(0, 2)).ToArray())
        Assert.Contains(",455.0,", lSent(4))
        Assert.Equal("455.0", gMainForm.Label9.Text)
    End Sub

End Class
