Option Strict On
Option Explicit On 

Imports System
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.IO.Ports


'This class starts an independent thread when it is created.

''' <summary>
''' Creating an instance starts a thread at once.
''' </summary>
Public Class SerialDataRx

    Dim mFormCaller As Control
    Dim mCallback As EventHandler
    Dim mData As String                         'Will be used to hold the rx data sent back from thread
    Dim mThreadStop As Boolean                    'Set to STOP the thread in this class
    Public Property ThreadStop() As Boolean
        Get
            Return mThreadStop
        End Get
        Set(ByVal Value As Boolean)
            mThreadStop = Value
        End Set
    End Property

    Public Sub New(ByVal aCaller As Control, ByVal aCallback As EventHandler, ByVal aData As String)
        mFormCaller = aCaller
        mCallback = aCallback
        mData = aData
        ' Not marked IsBackground, so this is a foreground thread. While it runs it keeps the
        ' process alive after the calling form closes.
        Dim lThread As New Thread(AddressOf ThreadProc)
        lThread.Start()
    End Sub

    ''' <summary>
    ''' Polls the port (DataReceived never fires under Mono) and leaves it alone while the bootloader
    ''' has it (gCypressActive).
    ''' </summary>
    Private Sub ThreadProc()
        Do Until mThreadStop OrElse gAppExitting
            Try
                If Not gCypressActive AndAlso gMainForm.SerialPort1.IsOpen AndAlso gMainForm.SerialPort1.BytesToRead > 0 Then
                    AddText(gMainForm.SerialPort1.ReadExisting())
                End If
            Catch ex As Exception
                LogFile.DebugLogWriteLine("SerialDataRx: " & ex.Message, ETrace.eShowErrors)
            End Try
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Joins the text to what is kept in gSerialDataRxString, queues each whole line (ended by CR,
    ''' or LF) in gRxQ and hands over to the form.
    ''' </summary>
    Public Sub AddText(ByVal aText As String)
        Dim lLines As Integer = 0
        gSerialDataRxString &= aText
        Dim lEnd As Integer = gSerialDataRxString.IndexOfAny(New Char() {ControlChars.Cr, ControlChars.Lf})
        While lEnd >= 0
            Dim lLine As String = gSerialDataRxString.Substring(0, lEnd)
            gSerialDataRxString = gSerialDataRxString.Substring(lEnd + 1)
            If lLine.Trim().Length > 0 Then
                SyncLock gRxQ
                    gRxQ.Enqueue(New TaggedString(lLine))
                End SyncLock
                lLines += 1
            End If
            lEnd = gSerialDataRxString.IndexOfAny(New Char() {ControlChars.Cr, ControlChars.Lf})
        End While
        If lLines > 0 Then mFormCaller.BeginInvoke(mCallback, New Object() {Me, EventArgs.Empty})
    End Sub

End Class
