''' <summary>
''' Decodes an m2 line into four numeric values from fields 2 to 5, and uses field 6 as an error
''' flag on the inherited status text. The properties are writable, so callers can replace values
''' after parsing. All values start at 0, which is what a short packet leaves.
''' </summary>
Public Class CirasTxPacketm2
    Inherits CirasTxPacket

    Private mFo As Double = 0
    Private mFm As Double = 0
    Private mFv As Double = 0
    Private mFvFm As Double = 0

    Public Sub New(ByVal aString As String, ByVal aDT As DateTime)
        MyBase.New(aString, aDT)
        If (Me.FieldCount >= 7) Then
            mFo = Double.Parse(Me(2))
            mFm = Double.Parse(Me(3))
            mFv = Double.Parse(Me(4))
            mFvFm = Double.Parse(Me(5))
            Dim errCode As Double = Double.Parse(Me(6))
            ' A Double tested as a Boolean is true for any nonzero value: 0 leaves StatusString
            ' alone, while 1 or 2.5 appends " with error".
            If errCode Then
                Me.StatusString = Me.StatusString + " with error"
            End If
        Else
            LogFile.DebugLogWriteLine("too few fields for m2", Globals.ETrace.eShowErrors)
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
    Public Property Fm() As Double
        Get
            Return mFm
        End Get
        Set(ByVal Value As Double)
            mFm = Value
        End Set
    End Property
    Public Property Fv() As Double
        Get
            Return mFv
        End Get
        Set(ByVal Value As Double)
            mFv = Value
        End Set
    End Property
    Public Property FvFm() As Double
        Get
            Return mFvFm
        End Get
        Set(ByVal Value As Double)
            mFvFm = Value
        End Set
    End Property
End Class
