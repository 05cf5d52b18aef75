''' <summary>
''' Reads one Double from field 2 of an m8 line into a writable value. The value keeps its starting
''' 0, and an error is logged, if the line has under 3 fields.
''' </summary>
Public Class CirasTxPacketm8
    Inherits CirasTxPacket

    Private mFs As Double = 0

    Public Sub New(ByVal aString As String, ByVal aDT As DateTime)
        MyBase.New(aString, aDT)
        If (Me.FieldCount >= 3) Then
            mFs = Double.Parse(Me(2))
        Else
            LogFile.DebugLogWriteLine("too few fields for m8", Globals.ETrace.eShowErrors)
        End If
    End Sub   ' New

    Public Property Fs() As Double
        Get
            Return mFs
        End Get
        Set(ByVal Value As Double)
            mFs = Value
        End Set
    End Property
End Class
