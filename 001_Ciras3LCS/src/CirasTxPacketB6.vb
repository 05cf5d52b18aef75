''' <summary>
''' Packet B6 exposes one DateTime, HwDT, and no other values.
''' </summary>
Public Class CirasTxPacketB6
    Inherits CirasTxPacket

    Private mHwDT As DateTime


    Public ReadOnly Property HwDT() As DateTime
        Get
            Return mHwDT
        End Get
    End Property

End Class
