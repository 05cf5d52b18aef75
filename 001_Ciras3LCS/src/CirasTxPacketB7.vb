''' <summary>
''' Turns a received B7 line into eight numeric values. After the base constructor has the raw line
''' and time, fields 2 to 9 are parsed in order into private Doubles. Read-only properties return
''' them unchanged, so the values are fixed once built.
''' </summary>
Public Class CirasTxPacketB7
    Inherits CirasTxPacket

    Private mRsFacC As Double
    Private mRsFacH As Double
    Private mAsFacC As Double
    Private mAsFacH As Double
    Private mRCDefault As Double
    Private mRHDefault As Double
    Private mACDefault As Double
    Private mAHDefault As Double

    Public Sub New(ByVal aString As String, ByVal aDT As DateTime)
        MyBase.New(aString, aDT)
        ' A line under 9 fields is logged and every value stays 0. A non-numeric field makes
        ' Double.Parse throw, which ends construction.
        If (Me.FieldCount >= 9) Then
            mRsFacC = Double.Parse(Me(2))
            mRsFacH = Double.Parse(Me(3))
            mAsFacC = Double.Parse(Me(4))
            mAsFacH = Double.Parse(Me(5))
            ' Fields 6 to 9 fill the Default values with C and H alternating, the same order
            ' fields 2 to 5 use for the Fac values.
            mRCDefault = Double.Parse(Me(6))
            mRHDefault = Double.Parse(Me(7))
            mACDefault = Double.Parse(Me(8))
            mAHDefault = Double.Parse(Me(9))
        Else
            LogFile.DebugLogWriteLine("Bad B7 line Rxed", Globals.ETrace.eShowErrors)
        End If
    End Sub

    Public ReadOnly Property RsFacC() As Double
        Get
            Return mRsFacC
        End Get
    End Property
    Public ReadOnly Property RsFacH() As Double
        Get
            Return mRsFacH
        End Get
    End Property
    Public ReadOnly Property AsFacC() As Double
        Get
            Return mAsFacC
        End Get
    End Property
    Public ReadOnly Property AsFacH() As Double
        Get
            Return mAsFacH
        End Get
    End Property
    Public ReadOnly Property RCDefault() As Double
        Get
            Return mRCDefault
        End Get
    End Property
    Public ReadOnly Property RHDefault() As Double
        Get
            Return mRHDefault
        End Get
    End Property
    Public ReadOnly Property ACDefault() As Double
        Get
            Return mACDefault
        End Get
    End Property
    Public ReadOnly Property AHDefault() As Double
        Get
            Return mAHDefault
        End Get
    End Property
End Class
