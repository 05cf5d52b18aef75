<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' CirasTxPacket's parsing of the line types that the screens rely on.
''' </summary>
Public Class ParsingTests

    ' An M line in its fixed-width layout: CO2r, CO2a-CO2r, H2Or, H2Oa-H2Or, PARe, PARi and status.
    Friend Shared Function MLine(ByVal aCO2r As String, ByVal aCO2d As String, ByVal aH2Or As String, ByVal aH2Od As String,
                                 ByVal aPARe As String, ByVal aPARi As String, ByVal aStatus As String) As String
        ' The pieces are joined with no separators, so each argument must be exactly its slot's
        ' width: CO2r 5, CO2 difference 5, H2Or 3, H2O difference 5, each PAR 4 and status 2. The
        ' fixed "1000" is read as atmospheric pressure.
        Return "M" & "101" & "1000" & "000" & "00" & aCO2r & aCO2d & "0000" & aH2Or & aH2Od & "000" & "000" & "0000" &
            aPARe & aPARi & "0000" & "0000" & "0000" & "0000" & aStatus & "0" & "000" & "000"
    End Function

    <Fact>
    Public Sub FixedWidthMLineGivesSlotsAndStatus()
        Dim lPac As New CirasTxPacket(MLine("03905", "10125", "123", "00250", "0800", "1200", "63"), Now)
        ' Slots hold the raw fixed-width text, with the leading zeros and the difference's leading
        ' 1 kept.
        Assert.Equal("03905", lPac(7))
        Assert.Equal("10125", lPac(8))
        ' eParF reads the second PAR slot, PARi, not PARe.
        Assert.Equal("1200", lPac.FieldVal(CirasTxPacket.EFields.eParF))
        Assert.Equal(63, lPac.StatusCode)
        Assert.Contains("Test in progress.", lPac.StatusString)
        ' A line shorter than the fixed layout must throw.
        Assert.ThrowsAny(Of Exception)(Function() New CirasTxPacket("M12345", Now))
    End Sub

    <Fact>
    Public Sub CommaLinesKeepTheirTokenSlots()
        Dim lC As New CirasTxPacket("C,2,1.01,1.02,0.99,1.00,1.0", Now)
        Assert.Equal(7, lC.FieldCount)
        Assert.Equal("2", lC(1))
        Dim lG As New CirasTxPacket("G,390.0,391.2,389.9,99.9,10.1,10.0", Now)
        Assert.Equal("391.2", lG(2))
        ' "B1" splits into slot 0 "B" and slot 1 "1", so six comma tokens give seven slots and the
        ' last value, 5, lands in slot 6.
        Dim lB As New CirasTxPacket("B1,3,20,200,1,5", Now)
        Assert.Equal(7, lB.FieldCount)
        Assert.Equal("1", lB(1))
        Assert.Equal("5", lB(6))
    End Sub

    <Fact>
    Public Sub FixedPositionLines()
        ' k lines split by position: the register "4F" is characters 3 and 4, and the hex data
        ' after the comma is slot 8.
        Dim lK As New CirasTxPacket("k134F02104,3F9D70A4", Now)
        Assert.Equal("4F", lK(3))
        Assert.Equal("3F9D70A4", lK(8))
        Dim lE As New CirasTxPacket("E  51", Now)
        Assert.Equal("51", lE.FieldVal(CirasTxPacket.EFields.eScanMode))
        Assert.Contains("Max C NOT found.", lE.StatusString)
        ' Y and Z values lose their leading zeros, so "00123" gives "123".
        Dim lY As New CirasTxPacket("Y 00123", Now)
        Dim lZ As New CirasTxPacket("Z 00045", Now)
        Assert.Equal("123", lY(1))
        Assert.Equal("45", lZ(1))
    End Sub

    <Fact>
    Public Sub BSubtypesFillTheirValues()
        Dim lB5 As New CirasTxPacketB5("B5,0,0,2000,75,25,5,350,12", Now)
        Assert.Equal(2000, lB5.HighC)
        Assert.Equal(12, lB5.CalH2O)
        ' The serial 42 comes back padded to four digits, and model code 31 maps to its name.
        Dim lB8 As New CirasTxPacketB8("B8,OK,0,1000,1.2,42,31,1", Now)
        Assert.Equal("0042", lB8.SN)
        Assert.Equal("CIRAS-3 DC", lB8.Model)
    End Sub

    <Fact>
    Public Sub J1LineCarriesTheCfmSettings()
        Assert.Equal("J1,15,9000,0.3,0,0,0,0" & vbCr, New CirasLcsSettings().BuildJ1Line())
    End Sub

End Class
