Imports System.Xml

''' <summary>
''' Chlorophyll fluorescence while recording with a CFM accessory: m lines into gLiveData and the
''' data file, and the event timer's CFM time-out.
''' </summary>
<Collection("Program")>
Public Class CfmTests

    Private Const kFile As String = "\Flash Disk\Ciras3\Data\ZZ_cfm.xml"

    ' Records with a CFM head, measuring PSII-SP at the start and nothing at the end.
    Private Shared Function StartCfmRecording() As CirasLcsSettings
        Program.Instrument()
        Dim lSaved As CirasLcsSettings = gPersistantSettings
        gPersistantSettings = lSaved.Clone
        gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e18CFM
        gPersistantSettings.SaveCalcCfm = True
        gPersistantSettings.SaveRawCfm = True
        gPersistantSettings.CfmInitialCalc = 0
        gPersistantSettings.CfmTerminalCalc = 0
        gRecordingMode = ERecordingMode.eKEYPRESSONLY
        gDataFilePath = "\Flash Disk\Ciras3\Data\"
        gDataFileName = "ZZ_cfm.xml"
        gMainForm.StartRecording()
        Assert.Equal(ETimerMode.eCfmTO, gTimerMode)
        Return lSaved
    End Function

    Private Shared Function RecordTypes() As String()
        gMainForm.StopRecording()
        Dim lDoc As New XmlDocument
        lDoc.Load(kFile)
        File.Delete(kFile)
        Return lDoc.SelectNodes("//Ciras3DataRecord/@RecType").Cast(Of XmlNode).Select(Function(n) n.Value).ToArray()
    End Function

    <Fact>
    Public Sub M2LineSetsFvFmAndIsSavedAfterItsRawSamples()
        Dim lSaved As CirasLcsSettings = StartCfmRecording()
        Try
            gMainForm.DispatchLine(New TaggedString("m1,10,600,700,800,900,1000,1100,1200,1300,1400,1500"))
            gMainForm.DispatchLine(New TaggedString("m2,400,2353,1953,0.830,0"))
            Assert.Equal(0.83, gLiveData(EVars.e_FvFm, 0))
            Assert.Equal(1953, gLiveData(EVars.e_Fv, 0))
            Assert.True(gFvFmValid)
            Assert.Equal(ETimerMode.ePhoto, gTimerMode)
            Assert.Equal(Enumerable.Repeat("m1", 10).Concat({"m2"}).ToArray(), RecordTypes())
        Finally
            gPersistantSettings = lSaved
        End Try
    End Sub

    <Fact>
    Public Sub NoAnswerInTimeWritesTheCfmErrorRecord()
        Dim lSaved As CirasLcsSettings = StartCfmRecording()
        Try
            gSecondsTillNextEvent = 1
            Dim lEnd As DateTime = Now.AddSeconds(5)
            While gTimerMode = ETimerMode.eCfmTO AndAlso Now < lEnd
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            Assert.Equal(ETimerMode.ePhoto, gTimerMode)
            Assert.Equal({"E"}, RecordTypes())
        Finally
            gPersistantSettings = lSaved
        End Try
    End Sub

End Class
