Imports System.IO.Ports

''' <summary>
''' The program's main window, started as the program starts it (the splash screen is closed as soon
''' as it waits for a key) with the shipped .config (its port the tests' cable) and no settings file
''' yet, and a pseudo-terminal pair standing for the cable: SerialPort1 opens one end and the tests
''' read and write the other.
''' </summary>
Friend Module Program

    Private mInstrument As SerialPort
    Private mCable As Process
    Private ReadOnly mEnd As String = "/tmp/ttyTest" & Process.GetCurrentProcess().Id

    Friend Function Started() As MainForm
        If gMainForm Is Nothing Then
            File.WriteAllText(New Uri(GetType(MainForm).Assembly.CodeBase).LocalPath & ".config",
                              File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "src", "App.config")).Replace("/tmp/ttyInstrument", mEnd & "A"))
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
            File.Delete(mEnd & "A")
            File.Delete(mEnd & "B")
            mCable = Process.Start("socat", "pty,raw,echo=0,link=" & mEnd & "A pty,raw,echo=0,link=" & mEnd & "B")
            While Not (File.Exists(mEnd & "A") AndAlso File.Exists(mEnd & "B"))
                Threading.Thread.Sleep(50)
            End While
            mInstrument = New SerialPort(mEnd & "B", 57600) With {.ReadTimeout = 3000, .NewLine = vbCr}
            mInstrument.Open()
        End If
        If Started().SerialPort1.PortName <> mEnd & "A" Then
            gMainForm.SerialPort1.Close()
            gMainForm.SerialPort1.PortName = mEnd & "A"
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
