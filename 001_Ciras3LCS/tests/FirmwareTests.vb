''' <summary>
''' Firmware upgrade: CyBtldr_ProgramRk driven through FWUpgradeDlg's own serial callbacks, as UpgradeFw calls it,
''' with the test playing the module's bootloader on the other end of the cable.
''' </summary>
<Collection("Program")>
Public Class FirmwareTests

    Private ReadOnly mSample As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "data", "sample.cyacd")

    ' Programs aFile as UpgradeFw does (receive thread held off by gCypressActive) and gives the return code.
    Private Function Upgrade(ByVal aDlg As FWUpgradeDlg, ByVal aFile As String) As Integer
        gCypressActive = True
        Try
            Return NativeAPI.CyBtldr_ProgramRk(aFile, New NativeAPI.OpenConnection_UART(AddressOf aDlg.OpenConnection),
                                               New NativeAPI.CloseConnection_UART(AddressOf aDlg.CloseConnection),
                                               New NativeAPI.ReadData_UART(AddressOf aDlg.ReadData),
                                               New NativeAPI.WriteData_UART(AddressOf aDlg.WriteData),
                                               New NativeAPI.CyBtldr_ProgressUpdate(AddressOf aDlg.ProgressUpdate))
        Finally
            gCypressActive = False
            If Not gMainForm.SerialPort1.IsOpen Then gMainForm.SerialPort1.Open()
        End Try
    End Function

    ' The bootloader: answers each packet 01 00 00 00 00 00 17 and keeps each programmed row (row number, data) until exit (3B).
    Private Shared Function Bootloader(ByVal aPort As IO.Ports.SerialPort) As List(Of KeyValuePair(Of Integer, Byte()))
        Dim lRows As New List(Of KeyValuePair(Of Integer, Byte()))
        Dim lRow As New List(Of Byte)
        Do
            Do Until aPort.ReadByte() = 1
            Loop
            Dim lCmd As Integer = aPort.ReadByte()
            Dim lLen As Integer = aPort.ReadByte() + 256 * aPort.ReadByte()
            Dim lData(lLen + 2) As Byte                  ' data, checksum (2), end byte
            For i As Integer = 0 To lData.Length - 1
                lData(i) = CByte(aPort.ReadByte())
            Next
            If lCmd = &H37 Then lRow.AddRange(lData.Take(lLen))
            If lCmd = &H39 Then
                lRow.AddRange(lData.Skip(3).Take(lLen - 3))
                lRows.Add(New KeyValuePair(Of Integer, Byte())(lData(1) + 256 * lData(2), lRow.ToArray()))
                lRow.Clear()
            End If
            aPort.Write(New Byte() {1, 0, 0, 0, 0, 0, &H17}, 0, 7)
            If lCmd = &H3B Then Return lRows
        Loop
    End Function

    <Fact>
    Public Sub EveryRowOfTheFileReachesTheBootloader()
        Dim lPort As IO.Ports.SerialPort = Program.Instrument()
        Dim lGot As List(Of KeyValuePair(Of Integer, Byte())) = Nothing
        Dim lDevice As New Threading.Thread(Sub()
                                                Try
                                                    lGot = Bootloader(lPort)
                                                Catch ex As TimeoutException      ' no more packets: lGot stays Nothing
                                                End Try
                                            End Sub)
        lDevice.Start()
        Dim lDlg As New FWUpgradeDlg
        lDlg.Show()
        Try
            Assert.Equal(FWUpgradeDlg.ReturnCodes.eCYRET_SUCCESS, CType(Upgrade(lDlg, mSample), FWUpgradeDlg.ReturnCodes))
            Assert.True(lDevice.Join(5000))
            Assert.Equal(255, lDlg.pbUpgrade.Value)
        Finally
            lDlg.Close()
        End Try

        ' The file's rows: array id, row number (high first), length (high first), data, checksum.
        Dim lWant = File.ReadAllLines(mSample).Skip(1).Select(Function(l) Enumerable.Range(0, (l.Length - 1) \ 2).Select(Function(i) Convert.ToByte(l.Substring(1 + 2 * i, 2), 16)).ToArray()).ToList()
        Assert.Equal(lWant.Select(Function(r) r(1) * 256 + r(2)), lGot.Select(Function(r) r.Key))
        Assert.Equal(lWant.Select(Function(r) r.Skip(5).Take(r.Length - 6).ToArray()), lGot.Select(Function(r) r.Value))
    End Sub

End Class
