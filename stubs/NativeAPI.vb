' Stand-in for the Windows CE and Cypress bootloader DLL functions that the program calls through NativeAPI (no such DLLs here).
Imports System.IO

Partial Public Module NativeAPI

    Public Sub MessageBeep(ByVal aType As Integer)
        Console.Beep()
    End Sub

    ' Free and total bytes of the drive that holds aPath (the program's own drive when aPath is Nothing); 0 when the folder is missing.
    Public Function GetDiskFreeSpaceEx(ByVal aPath As String, ByRef aFreeToCaller As Long, ByRef aTotal As Long, ByRef aTotalFree As Long) As Integer
        Dim lDir As String = If(aPath, AppDomain.CurrentDomain.BaseDirectory).Replace("\", "/")
        If Not Directory.Exists(lDir) Then Return 0
        Dim lDrive As New DriveInfo(Path.GetFullPath(lDir))
        aFreeToCaller = lDrive.AvailableFreeSpace
        aTotal = lDrive.TotalSize
        aTotalFree = lDrive.TotalFreeSpace
        Return 1
    End Function

    Public Sub BKL_SetBrightness(ByVal aPercent As Integer)
        Throw New NotSupportedException("No backlight on this hardware.")
    End Sub

End Module
