Imports System.IO.Ports

''' <summary>
''' The program's main window, started as the program starts it (the splash screen is closed as soon
''' as it waits for a key) with no settings file yet, and a pseudo-terminal pair standing for the cable: SerialPort1 opens one
''' end and the tests read and write the other.
''' </summary>
Friend Module Program

    Private mInstrument As SerialPort
    Private mCable As Process

    Friend Function Started() As MainForm
        If gMainForm Is Nothing Then
            File.Delete("\Flash Disk\Ciras3\Settings\Analyzer Only.xml")
            Dim lForm As New MainForm
            AddHandler Application.Idle, AddressOf CloseSplash
            lForm.Show()
        End If
        Return gMainForm
    End Function

    Friend SplashShown As Boolean

    Private Sub CloseSplash(ByVal sender As Object, ByVal e As EventArgs)
        For Each lSplash As SplashDlg In Application.OpenForms.OfType(Of SplashDlg)().ToList()
            RemoveHandler Application.Idle, AddressOf CloseSplash
            SplashShown = True
            lSplash.DialogResult = DialogResult.OK
        Next
    End Sub

    Friend Function Instrument() As SerialPort
        If mInstrument Is Nothing Then
            File.Delete("/tmp/ttyTestA")
            File.Delete("/tmp/ttyTestB")
            mCable = Process.Start("socat", "pty,raw,echo=0,link=/tmp/ttyTestA pty,raw,echo=0,link=/tmp/ttyTestB")
            While Not (File.Exists("/tmp/ttyTestA") AndAlso File.Exists("/tmp/ttyTestB"))
                Threading.Thread.Sleep(50)
            End While
            mInstrument = New SerialPort("/tmp/ttyTestB", 57600) With {.ReadTimeout = 3000, .NewLine = vbCr}
            mInstrument.Open()
        End If
        If Started().SerialPort1.PortName <> "/tmp/ttyTestA" Then
            gMainForm.SerialPort1.Close()
            gMainForm.SerialPort1.PortName = "/tmp/ttyTestA"
            gMainForm.SerialPort1.Open()
        End If
        mInstrument.DiscardInBuffer()
        Return mInstrument
    End Function

    ''' <summary>
    ''' Closes the window as the user does (its closing steps run) and cuts the cable.
    ''' </summary>
    Friend Sub Finish()
        If gMainForm IsNot Nothing Then gMainForm.Close()
        If mInstrument IsNot Nothing Then mInstrument.Close()
        If mCable IsNot Nothing Then mCable.Kill()
    End Sub

End Module

Public Class ProgramFixture
    Implements IDisposable
    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Finish()
    End Sub
End Class

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class
