''' <summary>
''' Decodes an m1 line whose field 2 says how many integer values follow from field 3 on. The count
''' is checked against the fields present before the array is resized and filled. Every value then
''' goes to the debug log, and the default indexer reads or replaces values by position.
''' </summary>
Public Class CirasTxPacketm1
    Inherits CirasTxPacket

    Private mDataCount As Double = 0
    Private mDataField() As Integer = New Integer(CInt(mDataCount)) {}

    Public Sub New(ByVal aString As String, ByVal aDT As DateTime)
        MyBase.New(aString, aDT)
        If (Me.FieldCount >= 13) Then
            mDataCount = CDbl(MyBase.Fields(2))
            ' The count must fit the fields after position 2. With 13 fields, up to 10 values
            ' (fields 3 to 12) pass; 11 or a negative count is logged, reset to 0, and
            ' construction stops with the one-slot array.
            If Not (mDataCount >= 0 AndAlso mDataCount <= Me.FieldCount - 3) Then
                LogFile.DebugLogWriteLine("Bad m1 line Rxed", Globals.ETrace.eShowErrors)
                mDataCount = 0
                Return
            End If
            ' ReDim takes an upper bound, so 3 values give 4 slots and the last one stays 0.
            ReDim mDataField(CInt(mDataCount))
            Dim i As Integer
            For i = 0 To CInt(mDataCount - 1)
                mDataField(i) = CInt(MyBase.Fields(3 + i))

            Next   ' for i
            ' For three values the log reads like "Rxed m1: fields=3 ,12 ,5 ,7".
            Dim sLog As String = String.Format("Rxed m1: fields={0}", mDataCount)
            For i = 0 To CInt(mDataCount - 1)
                sLog = sLog & " ," & CStr(mDataField(i))
            Next   ' for i
            LogFile.DebugLogWriteLine(sLog, Globals.ETrace.eShowAll)
        Else
            LogFile.DebugLogWriteLine("Bad m1 line Rxed", Globals.ETrace.eShowErrors)
        End If
    End Sub   ' New


    Public ReadOnly Property DataCount() As Double
        Get
            Return mDataCount
        End Get
    End Property
    Public Default Property DataField(ByVal index As Double) As Integer
        Get
            ' CInt rounds half to even, so an index of 1.5 or 2.5 both reach slot 2.
            Return mDataField(CInt(index))
        End Get
        Set(ByVal Value As Integer)
            mDataField(CInt(index)) = Value
        End Set
    End Property

End Class
