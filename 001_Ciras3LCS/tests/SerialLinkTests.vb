''' <summary>
''' The serial link: received text becomes whole lines, each line reaches its sink or global, and
''' commands leave in the order queued.
''' </summary>
<Collection("Program")>
Public Class SerialLinkTests

    <Fact>
    Public Sub TextSplitAcrossReadsBecomesWholeLines()
        ' The test feeds text through AddText itself. The queue and the pending text are reset
        ' first so that earlier tests leave nothing behind.
        Dim lRx As New SerialDataRx(Program.Started(), Sub(s, e) Return, "")
        lRx.ThreadStop = True
        gRxQ.Clear()
        gSerialDataRxString = ""
        lRx.AddText("Y 001")
        ' A line with no CR yet stays pending and queues nothing.
        Assert.Empty(gRxQ)
        lRx.AddText("23" & vbCr & "Z 000")
        ' The LF between lines is dropped, and "E  5" waits as the pending text.
        lRx.AddText("45" & vbLf & vbCr & "E  5")
        Assert.Equal({"Y 00123", "Z 00045"}, gRxQ.Select(Function(t) t.myString).ToArray())
        Assert.Equal("E  5", gSerialDataRxString)
        gRxQ.Clear()
    End Sub

    <Fact>
    Public Sub EachLineReachesItsSinkOrGlobal()
        Dim lForm As MainForm = Program.Started()
        Dim lSeen As New List(Of String)
        ' The sink records each packet's slot 0, so the assert checks which lines reached a sink
        ' and in what order.
        Dim lSink As CPacketSink.CPacketRxedEventHandler = Sub(p) lSeen.Add(p(0))
        For Each lPacSink As CPacketSink In {gCPac, gMPac, gEPac, gkPac, gYPac, gZPac, gDPac, gMaxCPac}
            AddHandler lPacSink.CPacketRxed, lSink
        Next
        Try
            ' The "+" line reaches a sink with slot 0 "@", while "not a line" and the short M line
            ' reach none.
            For Each lLine As String In {"C,2,1.01,1.02,0.99,1.00,1.0", ParsingTests.MLine("03905", "00125", "123", "00250", "0800", "1200", "00"),
                                          "E  50", "k134F02104,3F800000", "Y 00123", "Z 00045", "D1,5", "+,350,1", "not a line", "M too short"}
                lForm.DispatchLine(New TaggedString(lLine))
            Next
        Finally
            For Each lPacSink As CPacketSink In {gCPac, gMPac, gEPac, gkPac, gYPac, gZPac, gDPac, gMaxCPac}
                RemoveHandler lPacSink.CPacketRxed, lSink
            Next
        End Try
        Assert.Equal({"C", "M", "E", "k", "Y", "Z", "D", "@"}, lSeen.ToArray())
        ' From the M line, CO2r 03905 in tenths gives 390.5, and adding the difference 00125 gives
        ' CO2a 403.0. H2Or 123 gives 12.3, and adding its difference 00250 in hundredths gives
        ' 14.8.
        Assert.Equal(390.5, gLiveData(EVars.e_CO2r, 0), 3)
        Assert.Equal(403.0, gLiveData(EVars.e_CO2a, 0), 3)
        Assert.Equal(12.3, gLiveData(EVars.e_H2Or, 0), 3)
        Assert.Equal(14.8, gLiveData(EVars.e_H2Oa, 0), 3)
        Assert.Equal(1200, gLiveData(EVars.e_PARi, 0))
        Assert.Equal(1000, gLiveData(EVars.e_AtPr, 0))

        ' The v line sets gFwVersion from its first value, 1.5, and gApaSN from its last serial,
        ' 105.
        lForm.DispatchLine(New TaggedString("v,1.5,101,2.1,102,3.2,103,4.3,104,5.4,105"))
        lForm.DispatchLine(New TaggedString("B5,0,0,2000,75,25,5,350,12"))
        lForm.DispatchLine(New TaggedString("B8,OK,0,1000,1.2,42,31,1"))
        Assert.Equal(1.5, gFwVersion)
        Assert.Equal(105, gApaSN)
        Assert.Equal(350, gCalCO2)
        Assert.Equal("0042", gCirasSN)
        Assert.Equal(31, gCirasModelDetected)
    End Sub

    <Fact>
    Public Sub CommandsLeaveInTheOrderQueued()
        Dim lInstrument As IO.Ports.SerialPort = Program.Instrument()
        ' gPacketCount counts each command sent, so twenty queued commands raise it by exactly
        ' twenty.
        Dim lCount As Integer = gPacketCount
        For i As Integer = 1 To 20
            gMainForm.QueXmitCmd("J4," & i & vbCr)
        Next
        For i As Integer = 1 To 20
            Assert.Equal("J4," & i, lInstrument.ReadLine())
        Next
        Assert.Equal(lCount + 20, gPacketCount)
    End Sub

End Class
