''' <summary>
''' Decodes an m6 line carrying one number in field 2. The settable value starts at 0 and stays 0,
''' with an error logged, when the line has fewer than 3 fields.
''' </summary>
Public Class CirasTxPacketm6
    Inherits CirasTxPacket

    Private mFoP As Double = 0

    Public Sub New(ByVal aString As String, ByVal aDT As DateTime)
        MyBase.New(aString, aDT)
        If (Me.FieldCount >= 3) Then
            mFoP = Double.Parse(Me(2))
        Else
            LogFile.DebugLogWriteLine("too few fields for m6", Globals.ETrace.eShowErrors)
        End If
    End Sub   ' New

    Public Property FoP() As Double
        Get
            Return mFoP
        End Get
        Set(ByVal Value As Double)
            mFoP = Value
        End Set
    End Property
End Class
