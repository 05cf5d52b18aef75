''' <summary>
''' Turns a received B3 line into seven numeric values. The raw line and its time go to the base
''' constructor first, and then the field count is checked. Fields 2 to 8 are parsed into private
''' Doubles, and read-only properties return them unchanged, so the packet is fixed once built.
''' </summary>
Public Class CirasTxPacketB3
    Inherits CirasTxPacket

    Private mDeltaCool As Double
    Private mMaxCool As Double
    Private mMaxQ As Double
    Private mRadX As Double
    Private mFlowQ As Double
    Private mFlowX As Double
    Private mParX As Double

    Public Sub New(ByVal aString As String, ByVal aDT As DateTime)
        MyBase.New(aString, aDT)
        ' A short line only logs an error, and every value keeps the Double default of 0.
        ' Double.Parse follows the current culture and throws on non-numeric text, which ends
        ' construction with an exception.
        If (Me.FieldCount >= 8) Then
            mDeltaCool = Double.Parse(Me(2))
            mMaxCool = Double.Parse(Me(3))
            mMaxQ = Double.Parse(Me(4))
            mRadX = Double.Parse(Me(5))
            mFlowQ = Double.Parse(Me(6))
            mFlowX = Double.Parse(Me(7))
            mParX = Double.Parse(Me(8))
        Else
            LogFile.DebugLogWriteLine("Bad B3 line Rxed", Globals.ETrace.eShowErrors)
        End If
    End Sub   ' New


    Public ReadOnly Property DeltaCool() As Double
        Get
            Return mDeltaCool
        End Get
    End Property

    Public ReadOnly Property MaxCool() As Double
        Get
            Return mMaxCool
        End Get
    End Property

    Public ReadOnly Property MaxQ() As Double
        Get
            Return mMaxQ
        End Get
    End Property

    Public ReadOnly Property RadX() As Double
        Get
            Return mRadX
        End Get
    End Property


    Public ReadOnly Property FlowQ() As Double
        Get
            Return mFlowQ
        End Get
    End Property


    Public ReadOnly Property FlowX() As Double
        Get
            Return mFlowX
        End Get
    End Property

    Public ReadOnly Property ParX() As Double
        Get
            Return mParX
        End Get
    End Property

End Class
