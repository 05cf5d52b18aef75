''' <summary>
''' Turns a received B4 line into eight numeric values. Once the base constructor has the raw line
''' and time, fields 2 to 9 are parsed in order into private Doubles. Each is returned unchanged by
''' a read-only property, so nothing changes after construction.
''' </summary>
Public Class CirasTxPacketB4
    Inherits CirasTxPacket

    Private mLAR As Double
    Private mFlow As Double
    Private mControlC As Double
    Private mControlH As Double
    Private mControlTp As Double
    Private mControlP As Double
    Private mCType As Double
    Private mHType As Double

    Public Sub New(ByVal aString As String, ByVal aDT As DateTime)
        MyBase.New(aString, aDT)
        ' A line with fewer than 9 fields is logged as bad and left unparsed, so every property
        ' returns 0. A field that Double.Parse can't read in the current culture throws instead.
        If (Me.FieldCount >= 9) Then
            mLAR = Double.Parse(Me(2))
            mFlow = Double.Parse(Me(3))
            mControlC = Double.Parse(Me(4))
            mControlH = Double.Parse(Me(5))
            mControlTp = Double.Parse(Me(6))
            mControlP = Double.Parse(Me(7))
            mCType = Double.Parse(Me(8))
            mHType = Double.Parse(Me(9))
        Else
            LogFile.DebugLogWriteLine("Bad B4 line Rxed", Globals.ETrace.eShowErrors)
        End If
    End Sub

    Public ReadOnly Property LAR() As Double
        Get
            Return mLAR
        End Get
    End Property

    Public ReadOnly Property Flow() As Double
        Get
            Return mFlow
        End Get
    End Property

    Public ReadOnly Property ControlC() As Double
        Get
            Return mControlC
        End Get
    End Property

    Public ReadOnly Property ControlH() As Double
        Get
            Return mControlH
        End Get
    End Property

    Public ReadOnly Property ControlTp() As Double
        Get
            Return mControlTp
        End Get
    End Property

    Public ReadOnly Property ControlP() As Double
        Get
            Return mControlP
        End Get
    End Property


    ''' <summary>
    ''' The two type codes from fields 8 and 9 are kept as Doubles, exactly as parsed, not as whole
    ''' numbers.
    ''' </summary>
    Public ReadOnly Property CO2Type() As Double
        Get
            Return mCType
        End Get
    End Property

    Public ReadOnly Property H2OType() As Double
        Get
            Return mHType
        End Get
    End Property


End Class
