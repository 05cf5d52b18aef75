''' <summary>
''' Turns a received B5 line into eight numeric values, parsed after the base constructor has taken
''' the raw line and time. Fields 2 to 9 map in order onto private Doubles, and each has a read-only
''' property of matching name, so the object is fixed once built.
''' </summary>
Public Class CirasTxPacketB5
    Inherits CirasTxPacket

    Private mLowC As Double
    Private mLowH As Double
    Private mHighC As Double
    Private mHighH As Double
    Private mCDif As Double
    Private mHDif As Double
    Private mCalCO2 As Double
    Private mCalH2O As Double


    Public Sub New(ByVal aString As String, ByVal aDT As DateTime)
        MyBase.New(aString, aDT)
        ' Below 9 fields the line is logged as bad and all values stay 0. A field Double.Parse
        ' can't read in the current culture throws, so construction fails rather than returning a
        ' partly filled packet.
        If (Me.FieldCount >= 9) Then
            mLowC = Double.Parse(Me(2))
            mLowH = Double.Parse(Me(3))
            mHighC = Double.Parse(Me(4))
            mHighH = Double.Parse(Me(5))
            mCDif = Double.Parse(Me(6))
            mHDif = Double.Parse(Me(7))
            mCalCO2 = Double.Parse(Me(8))
            mCalH2O = Double.Parse(Me(9))
        Else
            LogFile.DebugLogWriteLine("Bad B5 line Rxed", Globals.ETrace.eShowErrors)
        End If
    End Sub


    Public ReadOnly Property LowC() As Double
        Get
            Return mLowC
        End Get
    End Property

    Public ReadOnly Property LowH() As Double
        Get
            Return mLowH
        End Get
    End Property

    Public ReadOnly Property HighC() As Double
        Get
            Return mHighC
        End Get
    End Property

    Public ReadOnly Property HighH() As Double
        Get
            Return mHighH
        End Get
    End Property

    Public ReadOnly Property CDif() As Double
        Get
            Return mCDif
        End Get
    End Property

    Public ReadOnly Property HDif() As Double
        Get
            Return mHDif
        End Get
    End Property

    Public ReadOnly Property CalCO2() As Double
        Get
            Return mCalCO2
        End Get
    End Property

    Public ReadOnly Property CalH2O() As Double
        Get
            Return mCalH2O
        End Get
    End Property
End Class
