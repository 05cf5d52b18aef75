' Stand-in for the Cypress bootloader host library (a Windows DLL): the callback types and CyBtldr_ProgramRk, written from FWUpgradeDlg's use of them.
Partial Public Module NativeAPI

    Public Delegate Function OpenConnection_UART() As Integer
    Public Delegate Function CloseConnection_UART() As Integer
    Public Delegate Function ReadData_UART(ByVal buffer As IntPtr, ByVal size As Integer) As Integer
    Public Delegate Function WriteData_UART(ByVal buffer As IntPtr, ByVal size As Integer) As Integer
    Public Delegate Sub CyBtldr_ProgressUpdate(ByVal arrayID As Byte, ByVal rowNum As UInt16)

    Public Class CyBtldr_CommunicationsData
        Public OpenConnection As OpenConnection_UART
        Public CloseConnection As CloseConnection_UART
        Public ReadData As ReadData_UART
        Public WriteData As WriteData_UART
        Public MaxTransferSize As Integer
    End Class

    Public Function CyBtldr_ProgramRk(ByVal aFile As String, ByVal aOpen As OpenConnection_UART, ByVal aClose As CloseConnection_UART, _
                                      ByVal aRead As ReadData_UART, ByVal aWrite As WriteData_UART, ByVal aProgress As CyBtldr_ProgressUpdate) As Integer
        Throw New NotImplementedException()
    End Function

End Module
