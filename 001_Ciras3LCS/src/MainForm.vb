Public Class MainForm

    Public Sub QueXmitCmd(ByVal aCmd As String)
    End Sub

    Public Sub QueStatus(ByVal aMsg As String, ByVal aLevel As Integer)
    End Sub

    Public Sub SendStartCal(ByVal aCO2 As Double, ByVal aH2O As Double)
    End Sub

    Public Sub SendZeroCmd()
    End Sub

    Public Sub SendDiffBalCmd()
    End Sub

    Public Sub ResetGraphsX()
    End Sub

End Class
