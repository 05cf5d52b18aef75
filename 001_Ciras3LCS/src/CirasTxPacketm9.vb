''' <summary>
''' Decodes an m9 line into six writable numeric values from fields 2 to 7. It uses the same
''' positions as m3 and m5, except that field 3 lands in FmPApp. Values start at 0, and a line with
''' fewer than 8 fields only writes an error to the debug log and leaves them there.
''' </summary>
Public Class CirasTxPacketm9
    Inherits CirasTxPacket

    Private mFs As Double = 0
    Private mFmPApp As Double = 0
    Private mphiPSII As Double = 0
    Private mqP As Double = 0
    Private mqNP As Double = 0
    Private mNPQ As Double = 0

    Public Sub New(ByVal aString As String, ByVal aDT As DateTime)
        MyBase.New(aString, aDT)
        ' Each Double.Parse uses the current culture and throws on text it can't read, so one bad
        ' field aborts construction rather than leaving that value at 0.
        If (Me.FieldCount >= 8) Then
            mFs = Double.Parse(Me(2))
            mFmPApp = Double.Parse(Me(3))
            mphiPSII = Double.Parse(Me(4))
            mqP = Double.Parse(Me(5))
            mqNP = Double.Parse(Me(6))
            mNPQ = Double.Parse(Me(7))
        Else
            LogFile.DebugLogWriteLine("too few fields for m5", Globals.ETrace.eShowErrors)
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

    Public Property FmPApp() As Double
        Get
            Return mFmPApp
        End Get
        Set(ByVal Value As Double)
            mFmPApp = Value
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
