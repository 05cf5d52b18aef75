' Mirrors the Win32 MEMORYSTATUS record for GlobalMemoryStatus interop. Sequential layout keeps
' the fields in native order.
Imports System.Runtime.InteropServices

' Used for GlobalMemoryStatus
<StructLayout(LayoutKind.Sequential)> _
Public Structure MEMORYSTATUS
    Public dwLength As Integer
    Public dwMemoryLoad As Integer
    Public dwTotalPhys As Integer
    Public dwAvailPhys As Integer
    Public dwTotalPageFile As Integer
    Public dwAvailPageFile As Integer
    Public dwTotalVirt As Integer
    Public dwAvailVirt As Integer
End Structure
