Module LogFile

    ' *******************************************************************************
    ' Simple log file for debugging.
    ' *******************************************************************************
    Public Sub DebugLogWriteLine(ByVal aMsg As String, Optional ByVal aLevel As ETrace = ETrace.eShowErrors)
        ' Static keeps this flag for the life of the process, so after one failed write this
        ' routine stays silent; the time-stamped variant keeps its own flag.
        Static sDisabled As Boolean = False
        Dim ex As Exception

        ' ------- Exit if error trace disabled. -------------------------------------------
        If sDisabled Then Exit Sub

        Try
            ' ------- Does the open file exist, and is the message written at the correct level ? -------
            If (Not IsNothing(gswDebugLog)) AndAlso (aLevel <= gDebugLogLevel) Then
                gswDebugLog.WriteLine(aMsg)
                ' Flushing each line keeps the file complete if the program ends abruptly.
                gswDebugLog.Flush()
            End If
        Catch ex
            sDisabled = True
        End Try

    End Sub

    Public Sub DebugLogWriteLineTS(ByVal aMsg As String, Optional ByVal aLevel As ETrace = ETrace.eShowErrors)
        Dim ex As Exception
        Dim ic As Integer
        Dim s As String
        Dim t As String

        ' ------- Get time stamp. ---------------------------------------------------------
        ic = Environment.TickCount - gStartTickCount

        Static sDisabled As Boolean = False

        ' ------- Exit if error trace disabled. -------------------------------------------
        If sDisabled Then Exit Sub

        Try
            ' ------- Does the open file exist, and is the message written at the correct level ? -------
            If (Not IsNothing(gswDebugLog)) AndAlso (aLevel <= gDebugLogLevel) Then
                t = Format(Now, "yyyy/MM/dd HH:mm:ss")
                ' Gives stamp, elapsed milliseconds in parentheses, two spaces, message; 1500 ms
                ' since start-up yields "(1500)  " before the text.
                s = String.Format("{0}({1})  {2}", t, ic, aMsg)
                gswDebugLog.WriteLine(s)
                gswDebugLog.Flush()
            End If
        Catch ex
            sDisabled = True
        End Try

    End Sub

End Module
