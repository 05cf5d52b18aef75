' Stand-in for the Cypress bootloader host library (a Windows DLL): the callback types and CyBtldr_ProgramRk, written from FWUpgradeDlg's use of them.
Imports System.Linq
Imports System.Runtime.InteropServices

Partial Public Module NativeAPI

    Public Delegate Function OpenConnection_UART() As Integer
    Public Delegate Function CloseConnection_UART() As Integer
    Public Delegate Function ReadData_UART(ByVal buffer As IntPtr, ByVal size As Integer) As Integer
    Public Delegate Function WriteData_UART(ByVal buffer As IntPtr, ByVal size As Integer) As Integer
    Public Delegate Sub CyBtldr_ProgressUpdate(ByVal arrayID As Byte, ByVal rowNum As UInt16)

    Public Class CyBtldr_CommunicationsData
        Public OpenConnection As OpenConnection_UART
        Public CloseConnection As CloseConnection_UART
        Public ReadData As ReadData_UART
        Public WriteData As WriteData_UART
        Public MaxTransferSize As Integer
    End Class

    Private Const kBtldrChunk As Integer = 54   ' row data per packet, so that no packet exceeds 64 bytes (FWUpgradeDlg's MaxTransferSize)

    ''' <summary>
    ''' Programs aFile, a .cyacd: a header line, then one ":" line per row in hex: array id, row number (2 bytes), data length
    ''' (2 bytes), data, checksum (the two's complement of the sum of the other bytes). Each row goes through aWrite in packets
    ''' 01 cmd lenLo lenHi data ckLo ckHi 17 (ck = 16-bit sum of cmd to data): cmd 37 carries row data, 39 the row's last data
    ''' behind its array id and row number (low byte first), and 3B ends the session. aRead takes each answer,
    ''' 01 status 00 00 ckLo ckHi 17. Returns 0, or FWUpgradeDlg.ReturnCodes: 1 unreadable or malformed file, 2 no rows,
    ''' 3 no answer, 4 a bad or failing answer, the open or close callback's own code, or &amp;H2000 Or a write callback's code.
    ''' </summary>
    Public Function CyBtldr_ProgramRk(ByVal aFile As String, ByVal aOpen As OpenConnection_UART, ByVal aClose As CloseConnection_UART, _
                                      ByVal aRead As ReadData_UART, ByVal aWrite As WriteData_UART, ByVal aProgress As CyBtldr_ProgressUpdate) As Integer
        Dim lRows As New List(Of Byte())
        Try
            For Each lLine As String In IO.File.ReadAllLines(aFile).Skip(1).Select(Function(l) l.Trim()).Where(Function(l) l <> "")
                Dim lHex As String = lLine.Substring(1)
                Dim lRow() As Byte = Enumerable.Range(0, lHex.Length \ 2).Select(Function(i) Convert.ToByte(lHex.Substring(2 * i, 2), 16)).ToArray()
                If lLine(0) <> ":"c OrElse lHex.Length Mod 2 <> 0 OrElse lRow.Length < 6 OrElse lRow.Length <> 6 + lRow(3) * 256 + lRow(4) _
                   OrElse (lRow.Sum(Function(b) CInt(b)) And &HFF) <> 0 Then Return 1
                lRows.Add(lRow)
            Next
        Catch ex As Exception
            Return 1
        End Try
        If lRows.Count = 0 Then Return 2

        Dim lRet As Integer = aOpen()
        If lRet <> 0 Then Return lRet
        For Each lRow As Byte() In lRows
            Dim lData() As Byte = lRow.Skip(5).Take(lRow.Length - 6).ToArray()
            Dim lOff As Integer = 0
            Do While lRet = 0 AndAlso lData.Length - lOff > kBtldrChunk
                lRet = BtldrPacket(&H37, lData.Skip(lOff).Take(kBtldrChunk), aRead, aWrite)
                lOff += kBtldrChunk
            Loop
            If lRet = 0 Then lRet = BtldrPacket(&H39, New Byte() {lRow(0), lRow(2), lRow(1)}.Concat(lData.Skip(lOff)), aRead, aWrite)
            If lRet <> 0 Then Exit For
            aProgress(lRow(0), CUShort(lRow(1) * 256 + lRow(2)))
        Next
        If lRet = 0 Then lRet = BtldrPacket(&H3B, New Byte() {}, aRead, aWrite)
        Dim lClose As Integer = aClose()
        Return If(lRet <> 0, lRet, lClose)
    End Function

    ' Sends one packet through aWrite (pinned for the IntPtr) and checks the answer that aRead gives.
    Private Function BtldrPacket(ByVal aCmd As Byte, ByVal aData As IEnumerable(Of Byte), ByVal aRead As ReadData_UART, ByVal aWrite As WriteData_UART) As Integer
        Dim lBody As New List(Of Byte) From {aCmd, CByte(aData.Count() And &HFF), CByte(aData.Count() >> 8)}
        lBody.AddRange(aData)
        Dim lSum As Integer = lBody.Sum(Function(b) CInt(b)) And &HFFFF
        Dim lPkt() As Byte = New Byte() {1}.Concat(lBody).Concat(New Byte() {CByte(lSum And &HFF), CByte(lSum >> 8), &H17}).ToArray()
        Dim lAns(63) As Byte
        Dim lPktPin As GCHandle = GCHandle.Alloc(lPkt, GCHandleType.Pinned)
        Dim lAnsPin As GCHandle = GCHandle.Alloc(lAns, GCHandleType.Pinned)
        Try
            Dim lRet As Integer = aWrite(lPktPin.AddrOfPinnedObject(), lPkt.Length)
            If lRet <> 0 Then Return &H2000 Or lRet
            If aRead(lAnsPin.AddrOfPinnedObject(), lAns.Length) <> 0 Then Return 3
        Finally
            lPktPin.Free()
            lAnsPin.Free()
        End Try
        If lAns(0) <> 1 OrElse lAns(1) <> 0 OrElse lAns(6) <> &H17 OrElse CInt(lAns(4)) + 256 * lAns(5) <> CInt(lAns(1)) + lAns(2) + lAns(3) Then Return 4
        Return 0
    End Function

End Module
