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

    Private Sub ThreadProc()

    End Sub

End Class
