' Stand-in for the label printer's control library (the printer device can't be had):
' labels are appended to printer-spool.txt in the application folder by a worker thread.
Imports System.IO
Imports System.Threading
Imports RenleTro.Zebra

Namespace RenleTro.DorreLio.Core

    Public Class PrinterControl
        Public Enum CtrlState
            Initializing
            Idle
            PrintingLabel
            Faulted
            Stopped
        End Enum

        Public Delegate Sub ConnectionStatusChangedDelegate(printerCtrl As PrinterControl, connected As Boolean)
        Public Delegate Sub LabelPrintedDelegate(printer As PrinterControl, fromRfid As Boolean, fromErt As String)
        Public Delegate Sub PrintQueueEmptyDelegate(printerCtrl As PrinterControl)
        Public Delegate Sub StateChangeDelegate(printerCtrl As PrinterControl, state As CtrlState)

        Public Event ConnectionStatusChanged As ConnectionStatusChangedDelegate
        Public Event LabelPrinted As LabelPrintedDelegate
        Public Event PrintQueueEmpty As PrintQueueEmptyDelegate
        Public Event StateChange As StateChangeDelegate

        Private ReadOnly _queue As New Queue(Of String)
        Private ReadOnly _stopped As New ManualResetEvent(True)
        Private _worker As Thread
        Private _stopRequested As Boolean

        Public ReadOnly Property IsConnected As Boolean
        Public ReadOnly Property PrinterSerialNbr As String = ""

        Public ReadOnly Property IsRunning As Boolean
            Get
                Return Not _stopped.WaitOne(0)
            End Get
        End Property

        Public Sub New(config As ZebraConfig)
        End Sub

        Public Sub Start()
            _stopRequested = False
            _stopped.Reset()
            _worker = New Thread(AddressOf Run) With {.IsBackground = True, .Name = "PrinterControl"}
            _worker.Start()
        End Sub

        Public Sub SendLabelFormat(label As String)
            SyncLock _queue
                _queue.Enqueue(label)
                Monitor.PulseAll(_queue)
            End SyncLock
        End Sub

        Public Sub Shutdown()
            SyncLock _queue
                _stopRequested = True
                Monitor.PulseAll(_queue)
            End SyncLock
        End Sub

        Public Sub ShutdownWithWait(ms As Integer)
            Shutdown()
            WaitForShutdown(ms)
        End Sub

        Public Function WaitForShutdown(ms As Integer) As Boolean
            Return _stopped.WaitOne(ms)
        End Function

        Private Sub Run()
            RaiseEvent StateChange(Me, CtrlState.Initializing)
            _PrinterSerialNbr = "STANDIN-0001"
            _IsConnected = True
            RaiseEvent ConnectionStatusChanged(Me, True)
            RaiseEvent StateChange(Me, CtrlState.Idle)
            Do
                Dim label As String
                SyncLock _queue
                    While _queue.Count = 0 AndAlso Not _stopRequested
                        Monitor.Wait(_queue)
                    End While
                    If _stopRequested Then Exit Do
                    label = _queue.Dequeue()
                End SyncLock
                RaiseEvent StateChange(Me, CtrlState.PrintingLabel)
                Try
                    File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "printer-spool.txt"), label & Environment.NewLine)
                Catch ex As IOException
                    RaiseEvent StateChange(Me, CtrlState.Faulted)   ' the label is not printed
                    Continue Do
                End Try
                RaiseEvent LabelPrinted(Me, True, "")
                RaiseEvent StateChange(Me, CtrlState.Idle)
                Dim empty As Boolean
                SyncLock _queue
                    empty = _queue.Count = 0
                End SyncLock
                If empty Then RaiseEvent PrintQueueEmpty(Me)
            Loop
            _IsConnected = False
            RaiseEvent StateChange(Me, CtrlState.Stopped)
            RaiseEvent ConnectionStatusChanged(Me, False)
            _stopped.Set()
        End Sub
    End Class

End Namespace
