''' <summary>
''' Decodes an m7 line whose field 2 is parsed as a Double into a settable value. Below 3 fields it
''' logs an error and the value remains 0.
''' </summary>
Public Class CirasTxPacketm7
    Inherits CirasTxPacket

    Private mFo As Double = 0

    Public Sub New(ByVal aString As String, ByVal aDT As DateTime)
        MyBase.New(aString, aDT)
        If (Me.FieldCount >= 3) Then
            mFo = Double.Parse(Me(2))
        Else
            LogFile.DebugLogWriteLine("too few fields for m7", Globals.ETrace.eShowErrors)
        End If
    End Sub   ' New

    Public Property Fo() As Double
        Get
            Return mFo
        End Get
        Set(ByVal Value As Double)
            mFo = Value
        End Set
    End Property
End Class
