''' <summary>
''' Turns a received B8 line into mixed text and numeric values read from fields 2 to 8, once the
''' base constructor has the raw line and time. Three fields stay as text and the rest become
''' Doubles. SN and Model work out their results on each read instead of just returning a field.
''' </summary>
Public Class CirasTxPacketB8
    Inherits CirasTxPacket

    Private mCheckString As String
    Private mRecPtr As Double
    Private mFreeRecords As Double
    Private mPROMVer As String
    Private mSN As String
    Private mModelCode As Double
    Private mRecFreq As Double

    Public Sub New(ByVal aString As String, ByVal aDT As DateTime)
        MyBase.New(aString, aDT)
        ' Under 8 fields the error is logged, the text values stay Nothing and the numbers stay 0.
        If (Me.FieldCount >= 8) Then
            mCheckString = Me(2)
            mRecPtr = Double.Parse(Me(3))
            mFreeRecords = Double.Parse(Me(4))
            mPROMVer = Me(5)
            mSN = Me(6)
            mModelCode = Double.Parse(Me(7))
            mRecFreq = Double.Parse(Me(8))
        Else
            LogFile.DebugLogWriteLine("Bad B8 line Rxed", Globals.ETrace.eShowErrors)
        End If
    End Sub


    Public ReadOnly Property CheckString() As String
        Get
            Return mCheckString
        End Get
    End Property

    Public ReadOnly Property RecPtr() As Double
        Get
            Return mRecPtr
        End Get
    End Property

    Public ReadOnly Property FreeRecords() As Double
        Get
            Return mFreeRecords
        End Get
    End Property

    Public ReadOnly Property PROMVer() As String
        Get
            Return mPROMVer
        End Get
    End Property

    ''' <summary>
    ''' Parses the stored text, rounds it with Convert.ToInt32 (half to even) and zero-pads it to at
    ''' least four digits, storing the result back: "42" gives "0042" and "7.5" gives "0008". Text
    ''' that can't be parsed, including Nothing from a short packet, becomes "9999", which is also
    ''' stored.
    ''' </summary>
    Public ReadOnly Property SN() As String
        Get
            Try
                Dim lSN As Double = Double.Parse(mSN)
                Dim iSN As Integer = Convert.ToInt32(lSN)
                mSN = iSN.ToString("d4")
            Catch ex As Exception
                mSN = "9999"
            End Try
            Return mSN
        End Get
    End Property

    Public ReadOnly Property ModelCode() As Double
        Get
            Return mModelCode
        End Get
    End Property

    Public ReadOnly Property Model() As String
        Get
            Dim tmpModel As String = "unknown"
            ' The Double code is compared with whole numbers: 10 to 12, 20 to 22 and 30 to 32 give
            ' names. Anything else, such as 0 from a short packet or 20.5, stays "unknown".
            Select Case mModelCode
                Case 10
                    tmpModel = "CIRAS-1"
                Case 11
                    tmpModel = "CIRAS-1 DC"
                Case 12
                    tmpModel = "CIRAS-1 SC"
                Case 20
                    tmpModel = "CIRAS-2"
                Case 21
                    tmpModel = "CIRAS-2 DC"
                Case 22
                    tmpModel = "CIRAS-2 SC"
                Case 30
                    tmpModel = "CIRAS-3"
                Case 31
                    tmpModel = "CIRAS-3 DC"
                Case 32
                    tmpModel = "CIRAS-3 SC"
            End Select
            Return tmpModel
        End Get
    End Property

    Public ReadOnly Property RecFreq() As Double
        Get
            Return mRecFreq
        End Get
    End Property

End Class
