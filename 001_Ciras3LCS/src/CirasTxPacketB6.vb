''' <summary>
''' Packet B6 exposes one DateTime, HwDT, and no other values.
''' </summary>
Public Class CirasTxPacketB6
    Inherits CirasTxPacket

    Private mHwDT As DateTime

    Public Sub New(ByVal aString As String, ByVal aDT As DateTime)
        MyBase.New(aString, aDT)
        ' Fields 2 to 7 are year, month, day, hour, minute and second, e.g. "B6,2024,05,01,13,45,00". A short
        ' packet leaves HwDT at DateTime.MinValue and logs an error line.
        If (Me.FieldCount >= 8) Then
            mHwDT = New DateTime(Integer.Parse(Me(2)), Integer.Parse(Me(3)), Integer.Parse(Me(4)), Integer.Parse(Me(5)), Integer.Parse(Me(6)), Integer.Parse(Me(7)))
        Else
            LogFile.DebugLogWriteLine("Bad B6 line Rxed", Globals.ETrace.eShowErrors)
        End If
    End Sub

    Public ReadOnly Property HwDT() As DateTime
        Get
            Return mHwDT
        End Get
    End Property

End Class
