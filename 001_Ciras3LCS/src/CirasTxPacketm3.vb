''' <summary>
''' Decodes an m3 line into six numeric values read from fields 2 to 7, after the base constructor
''' has taken the raw line and time. The values start at 0, and each property can be set afterwards,
''' so a caller may overwrite what was parsed.
''' </summary>
Public Class CirasTxPacketm3
    Inherits CirasTxPacket

    Private mFs As Double = 0
    Private mFmP As Double = 0
    Private mphiPSII As Double = 0
    Private mqP As Double = 0
    Private mqNP As Double = 0
    Private mNPQ As Double = 0

    Public Sub New(ByVal aString As String, ByVal aDT As DateTime)
        MyBase.New(aString, aDT)
        ' Fewer than 8 fields only logs an error and leaves every value at 0. A field Double.Parse
        ' can't read in the current culture throws out of the constructor, so no half-built packet
        ' is returned.
        If (Me.FieldCount >= 8) Then
            mFs = Double.Parse(Me(2))
            mFmP = Double.Parse(Me(3))
            mphiPSII = Double.Parse(Me(4))
            mqP = Double.Parse(Me(5))
            mqNP = Double.Parse(Me(6))
            mNPQ = Double.Parse(Me(7))
        Else
            LogFile.DebugLogWriteLine("too few fields for m3", Globals.ETrace.eShowErrors)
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

    Public Property FmP() As Double
        Get
            Return mFmP
        End Get
        Set(ByVal Value As Double)
            mFmP = Value
        End Set
    End Property

    Public Property phiPSII() As Double
        Get
            Return mphiPSII
        End Get
        Set(ByVal Value As Double)
            mphiPSII = Value
        End Set
    End Property

    Public Property qP() As Double
        Get
            Return mqP
        End Get
        Set(ByVal Value As Double)
            mqP = Value
        End Set
    End Property

    Public Property qNP() As Double
        Get
            Return mqNP
        End Get
        Set(ByVal Value As Double)
            mqNP = Value
        End Set
    End Property

    Public Property NPQ() As Double
        Get
            Return mNPQ
        End Get
        Set(ByVal Value As Double)
            mNPQ = Value
        End Set
    End Property

End Class
