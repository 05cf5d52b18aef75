''' <summary>
''' Decodes an m4 line into three numeric values from fields 2 to 4. They start at 0, stay 0 when
''' the line is short, and can be reassigned through the properties.
''' </summary>
Public Class CirasTxPacketm4
    Inherits CirasTxPacket

    Private mFoP As Double = 0
    Private mFvP As Double = 0
    Private mFvPFmP As Double = 0

    Public Sub New(ByVal aString As String, ByVal aDT As DateTime)
        MyBase.New(aString, aDT)
        ' Double.Parse follows the current culture and throws on a non-numeric field, which ends
        ' construction.
        If (Me.FieldCount >= 5) Then
            mFoP = Double.Parse(Me(2))
            mFvP = Double.Parse(Me(3))
            mFvPFmP = Double.Parse(Me(4))
        Else
            LogFile.DebugLogWriteLine("too few fields for m4", Globals.ETrace.eShowErrors)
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

    Public Property FvP() As Double
        Get
            Return mFvP
        End Get
        Set(ByVal Value As Double)
            mFvP = Value
        End Set
    End Property

    Public Property FvPFmP() As Double
        Get
            Return mFvPFmP
        End Get
        Set(ByVal Value As Double)
            mFvPFmP = Value
        End Set
    End Property
End Class
