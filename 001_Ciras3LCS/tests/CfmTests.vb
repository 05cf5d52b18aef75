Imports System.Xml

''' <summary>
''' Chlorophyll fluorescence while recording with a CFM accessory: m lines into gLiveData and the
''' data file, and the event timer's CFM time-out.
''' </summary>
<Collection("Program")>
Public Class CfmTests

    ''' <summary>
    ''' This is the path that StartCfmRecording assembles from gDataFilePath and gDataFileName; each
    ''' test deletes the file once it has read it.
    ''' </summary>
    Private Const kFile As String = "\Flash Disk\Ciras3\Data\ZZ_cfm.xml"

    ' Records with a CFM head, measuring PSII-SP at the start and nothing at the end.
    Private Shared Function StartCfmRecording() As CirasLcsSettings
        Program.Instrument()
        Dim lSaved As CirasLcsSettings = gPersistantSettings
        ' The recording changes a clone, and each test's Finally puts the saved settings back.
        gPersistantSettings = lSaved.Clone
        gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e18CFM
        gPersistantSettings.SaveCalcCfm = True
        gPersistantSettings.SaveRawCfm = True
        gPersistantSettings.CfmInitialCalc = 0
        gPersistantSettings.CfmTerminalCalc = 0
        gRecordingMode = ERecordingMode.eKEYPRESSONLY
        gDataFilePath = "\Flash Disk\Ciras3\Data\"
        gDataFileName = "ZZ_cfm.xml"
        ' The flag is set here so that the assertion after StartRecording proves that starting a
        ' recording clears it.
        gPSIIValid = True
        gMainForm.StartRecording()
        Assert.Equal(ETimerMode.eCfmTO, gTimerMode)
        Assert.False(gPSIIValid)                    ' no value of an earlier recording is valid in this one
        Return lSaved
    End Function

    Private Shared Function RecordTypes() As String()
        ' Stopping the recording first leaves the file complete; the record types are then read in
        ' document order before the file is deleted.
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
            ' The m1 line's count of 10 is followed by ten samples, and each sample becomes its
            ' own m1 record ahead of the m2 result.
            gMainForm.DispatchLine(New TaggedString("m1,10,600,700,800,900,1000,1100,1200,1300,1400,1500"))
            gMainForm.DispatchLine(New TaggedString("m2,400,2353,1953,0.830,0"))
            ' In the m2 line the fourth value, 0.830, sets FvFm and the third, 1953, sets Fv. The
            ' result also ends the CFM wait and returns the timer to ePhoto.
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
    Public Sub EachMeasurementsRawSamplesComeJustBeforeItsOwnResult()
        Dim lSaved As CirasLcsSettings = StartCfmRecording()
        Try
            gPersistantSettings.SavePhotosynthesis = True
            ' These three settings make one gas record trigger one repeated PSII-SP measurement,
            ' which supplies the second m1/m5 pair.
            gPersistantSettings.CfmRepeatedCalc = 1             ' PSII-SP again after a gas record
            gPersistantSettings.CfmNthGasRecordCount = 1
            gPersistantSettings.CfmTotalRepeatRecords = 1
            Dim lT As DateTime = Now
            gMainForm.DispatchLine(New TaggedString("m1,10,600,700,800,900,1000,1100,1200,1300,1400,1500") With {.myDT = lT})
            gMainForm.DispatchLine(New TaggedString("m5,632,976,0.353,0.506,0.652,1.412,0") With {.myDT = lT})
            gMainForm.DispatchLine(New TaggedString("R"))
            gMainForm.DispatchLine(New TaggedString(ParsingTests.MLine("03905", "00125", "137", "00250", "0800", "1200", "00")) With {.myDT = lT.AddSeconds(10)})
            gMainForm.DispatchLine(New TaggedString("m1,10,600,700,800,900,1000,1100,1200,1300,1400,1500") With {.myDT = lT.AddSeconds(20)})
            gMainForm.DispatchLine(New TaggedString("m5,632,976,0.353,0.506,0.652,1.412,0") With {.myDT = lT.AddSeconds(20)})
            gMainForm.StopRecording()
            Dim lDoc As New XmlDocument
            lDoc.Load(kFile)
            File.Delete(kFile)
            Dim lRecs As XmlNode() = lDoc.SelectNodes("//Ciras3DataRecord").Cast(Of XmlNode).ToArray()
            Dim lWant As String() = Enumerable.Repeat("m1", 10).Concat({"m5", "M"}).Concat(Enumerable.Repeat("m1", 10)).Concat({"m5"}).ToArray()
            Assert.Equal(lWant, lRecs.Select(Function(r) r.Attributes("RecType").Value).ToArray())
            ' Skip(12) passes the first ten m1 records, the m5 and the M. The second batch must
            ' fall between 18.9 and 20 s after lT, which places it with its own measurement rather
            ' than at lT.
            For Each lRaw As XmlNode In lRecs.Skip(12).Take(10)
                Dim lAt As DateTime = DateTime.FromOADate(CDbl(lRaw.Attributes("ExcelTime").Value))
                Assert.InRange(lAt, lT.AddSeconds(18.9), lT.AddSeconds(20))
            Next
        Finally
            gPersistantSettings = lSaved
        End Try
    End Sub

    <Fact>
    Public Sub NoAnswerInTimeWritesTheCfmErrorRecord()
        Dim lSaved As CirasLcsSettings = StartCfmRecording()
        Try
            ' With one second left until the next event and no CFM answer, the loop pumps messages
            ' for up to five seconds waiting for the time-out.
            gSecondsTillNextEvent = 1
            Dim lEnd As DateTime = Now.AddSeconds(5)
            While gTimerMode = ETimerMode.eCfmTO AndAlso Now < lEnd
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            Assert.Equal(ETimerMode.ePhoto, gTimerMode)
            ' The time-out writes a single E record and nothing else.
            Assert.Equal({"E"}, RecordTypes())
        Finally
            gPersistantSettings = lSaved
        End Try
    End Sub

End Class
