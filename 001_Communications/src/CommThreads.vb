Imports System.Threading
Imports System.Text.Encoding
Imports System.Timers
Imports System.Windows.Forms
Imports Basler.Utilities

''' <summary>
'''   Controls the send and receive threads.
''' </summary>
''' <remarks></remarks>
Public Class CommThreads
    ''' <summary>
    ''' Default reply timeout, used whenever AddBytesToSend gets a negative readTimeOutMs.
    ''' </summary>
    Public Const DEFAULT_READ_TIMEOUT_MS As Integer = 5000
    ''' <summary>
    ''' StopThread waits this long on Join after Interrupt before it falls back to Abort.
    ''' </summary>
    Public Const DEFAULT_ABORT_TIMEOUT_MS As Integer = 2000
    Private Shared _stoppingThreadsSync As New Object
    ''' <summary>
    ''' Raised from the timer's Elapsed handler, so handlers run on a thread-pool thread, not
    ''' the UI thread.
    ''' </summary>
    Public Event TimeOutOccurred()

    ''' <summary>
    ''' Raised on the receiver thread. The next queued packet is not sent until every handler
    ''' returns.
    ''' </summary>
    Public Event OnDataIn(ByVal e As DataInEventArgs)

    Public Event RequestDisconnect()

    Public Event AddEventForTesting(ByVal message As String)

    Public Event AddExceptionEvent(ByVal ex As Exception, ByVal addStackTrace As Boolean)

    Private WithEvents _receiver As New Receiver
    Private _sender As New Sender

    Private _packetSenderThread As Thread
    Private _packetReceiverThread As Thread
    ''' <summary>
    ''' The Interval is only refreshed from _readTimeOutMs when the receiver raises
    ''' StartReadTimer.
    ''' </summary>
    Private WithEvents _readTimer As New Timers.Timer(DEFAULT_READ_TIMEOUT_MS)
    Private _readTimeOutMs As Integer = DEFAULT_READ_TIMEOUT_MS
    Private _abortTimeOutMs As Integer = DEFAULT_ABORT_TIMEOUT_MS


    '  Indicates that the receive buffer is empty and ready to receive data.
    Private _dataReceived As New AutoResetEvent(True)

    '  Indicates that the send buffer is empty and the send thread is ready to send more data.
    Private _readyToReceive As New AutoResetEvent(True)

    '  The send buffer where packets are held until the send thread picks them.
    Private _packetSendQueue As Queue = Queue.Synchronized(New Queue)

    '  Indicates the send and receive threads are shutting down.
    Private _stoppingThreads As Boolean = False

    '  Makes sure that the disconnect event only gets called once since two threads can call it.
    Private _receiverRequestingDisconnect As Boolean = False

    '  Stores the current state of the receive thread.
    Private _receiverIsDone As Boolean = True

    '  Stores whether or not the receive and send threads have been started or not.
    Private _threadsStarted As Boolean = False

    '  Receive buffer used by the receive thread.
    Private _rxBuffer As Byte()

    '  Amount of time in milliseconds to wait before attempting to read or write data to or from the COM port
    '  after having attempted a read or write previously.
    Private _readWaitTimeMs As Integer = 0

    Friend ReadOnly Property SendQueueCount() As Integer
        Get
            Return _packetSendQueue.Count
        End Get
    End Property

    ''' <summary>
    '''   Get or set the low-level idle timer to the specified value.
    ''' </summary>
    ''' <value>The time, in milliseconds, to set the timer to.</value>
    ''' <remarks>Used in BESTCollector to wait longer on communication under motor power conditions.</remarks>
    Friend Property LowLevelTimerInterval() As Integer
        Set(ByVal value As Integer)

            SetReadTimer(value)

        End Set
        Get
            ' After a set, this still returns the old interval until the receiver next raises
            ' StartReadTimer.
            Return CInt(_readTimer.Interval)
        End Get
    End Property

    ''' <summary>
    '''   Initializes the threads.
    ''' </summary>
    ''' <param name="port">The communications port to use. Must be an object that implements ICommunicationPort.</param>
    ''' <remarks></remarks>
    Friend Sub Initialize(ByVal port As ICommunicationPort)
        _threadsStarted = False

        _sender.Initialize(port)
        _receiver.Initialize(port)
    End Sub

    ''' <summary>
    '''   Adds bytes to the send queue to be sent by the send thread.
    ''' </summary>
    ''' <param name="buffer">The bytes to send.</param>
    ''' <remarks></remarks>
    Friend Sub AddBytesToSend(ByVal buffer() As Byte, Optional ByVal readWaitTimeMs As Integer = 0, Optional ByVal readTimeOutMs As Integer = -1)
        AsciiAddBytesToSend(buffer, readWaitTimeMs, readTimeOutMs)
    End Sub

    ''' <summary>
    '''   Resets the send and receive buffer semaphore and starts the send and receive threads.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub StartThreads()
        ' Clearing the queue and signalling _dataReceived first lets the new sender thread
        ' send its first packet without waiting for a reply.
        RequestAppLevelReset()
        AsciiStartThreads()
    End Sub

    ''' <summary>
    '''   Stops the send and receive threads.
    ''' </summary>
    ''' <returns>True always.</returns>
    ''' <remarks></remarks>
    Friend Function StopThreads() As Boolean
        StopThreads = AsciiStopThreads()
    End Function

    ''' <summary>
    '''   Resets the send and receive threads.
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub RequestAppLevelReset()
        ' Queued packets are dropped. A packet the sender has already dequeued still goes out.
        _packetSendQueue.Clear()

        '  Release the waiting threads so they will stop.
        _dataReceived.Set()
    End Sub

    ''' <summary>
    '''  Starts the Ascii send and receive threads.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AsciiStartThreads()
        _packetSenderThread = New Thread(AddressOf SenderTask)
        _packetSenderThread.Name = "PacketSenderThread"
        ' Localized resources looked up on these threads then use the selected language.
        _packetSenderThread.CurrentUICulture = SelectedLanguage.SelectedCulture
        ' Background threads do not keep the process alive if StopThreads is never called.
        _packetSenderThread.IsBackground = True

        _packetReceiverThread = New Thread(AddressOf ReceiverTask)
        _packetReceiverThread.Name = "PacketReceiverThread"
        _packetReceiverThread.CurrentUICulture = SelectedLanguage.SelectedCulture
        _packetReceiverThread.IsBackground = True

        _packetReceiverThread.Start()
        _packetSenderThread.Start()

        _threadsStarted = True
    End Sub

    ''' <summary>
    '''   Stops the Ascii send and receive threads.
    '''   This code is bulletproofed so the stop events still happen even if a thread is still active.
    ''' </summary>
    ''' <remarks></remarks>
    Private Function AsciiStopThreads() As Boolean

        Try

            ' Returns at once when the threads are not currently started.
            If Not _threadsStarted Then
                Return True
            End If
            _stoppingThreads = True

            '  Stop monitoring for a read timeout event.
            StopReadTimer()

            ' Stopping the sender first means no packet goes out after the receiver is
            ' stopped.
            StopThread(_packetSenderThread)

            If Not _receiverRequestingDisconnect Then
                StopThread(_packetReceiverThread)
                _packetReceiverThread = Nothing
            End If
            _packetSenderThread = Nothing
            _threadsStarted = False

        Catch ex As Exception
            RaiseEvent AddExceptionEvent(ex, True)
        End Try

        _stoppingThreads = False
        '  We must complete these functions in order for our function to work,
        '  and neither thread will stop if Do events is not allowed to run so
        '  shutting down the threads this way works better. If for whatever reason
        '  the thread does not want to terminate, the loop will hang the taskbar every
        '  _receiverTimeMs units of time so the app won't be completely hung. 
        '  Otherwise do events is free to process since the destruction of the class
        '  doesn't need to wait for that to complete.

        Try
            ' ReceiverTask sets _receiverIsDone in its Finally block, which also runs after
            ' Abort, so this loop ends once the receiver thread exits.
            Do Until _receiverIsDone Or _receiverRequestingDisconnect
                Application.DoEvents()
                Thread.Sleep(50)
            Loop
        Catch ex As Exception
            RaiseEvent AddExceptionEvent(ex, True)
        End Try
        Return True
    End Function

    ''' <summary>
    '''   Adds bytes to the send queue to be sent by the Ascii send thread.
    ''' </summary>
    ''' <param name="buffer">The bytes to send.</param>
    ''' <remarks></remarks>
    Private Sub AsciiAddBytesToSend(ByVal buffer() As Byte, Optional ByVal readWaitTimeMs As Integer = 0, Optional ByVal readTimeOutMs As Integer = -1)

        ' The wait time and timeout are held per instance, not per packet, so each call
        ' overwrites them for every packet still queued.
        _readWaitTimeMs = readWaitTimeMs
        ' Any negative value selects the default, not only -1.
        If readTimeOutMs > -1 Then
            SetReadTimer(readTimeOutMs)
        Else
            SetReadTimer(DEFAULT_READ_TIMEOUT_MS)
        End If
        ' The synchronized wrapper lets the caller's thread enqueue while the sender thread
        ' dequeues.
        _packetSendQueue.Enqueue(buffer)
    End Sub
    Private Sub _receiver_AddEventForTesting(ByVal message As String) Handles _receiver.AddEventForTesting
        RaiseEvent AddEventForTesting(message)
    End Sub
    Private Sub _receiver_AddExceptionEvent(ByVal ex As Exception, ByVal addStackTrace As Boolean) Handles _receiver.AddExceptionEvent
        RaiseEvent AddExceptionEvent(ex, addStackTrace)
    End Sub

    ''' <summary>
    ''' Event handlers run on the thread that raises BeginRead, so the sleep delays that read by
    ''' _readWaitTimeMs. A value of zero or below means no delay.
    ''' </summary>
    Private Sub _receiver_BeginRead() Handles _receiver.BeginRead
        If _readWaitTimeMs > 0 Then
            Thread.Sleep(_readWaitTimeMs)
        End If
    End Sub

    ''' <summary>
    '''   Starts a timer to watch for a read timeout event from the receive thread on Ascii ports.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AsciiStartReadTimer() Handles _receiver.StartReadTimer
        ' The timeout from the last AddBytesToSend or LowLevelTimerInterval call takes effect
        ' here, not when it was set.
        _readTimer.Interval = _readTimeOutMs
        _readTimer.Start()
    End Sub

    ''' <summary>
    '''  Attempts to stop the given thread nice style then calls abort if that doesn't work.
    ''' </summary>
    ''' <param name="theThread">The thread to stop.</param>
    ''' <returns>True if the given thread was never started, False otherwise.</returns>
    ''' <remarks></remarks>
    Private Function StopThread(ByVal theThread As Thread) As Boolean
        ' Interrupt wakes a thread blocked in WaitOne or Sleep with
        ' ThreadInterruptedException, which both tasks catch and then exit. A thread busy
        ' elsewhere only gets it when it next blocks, so Join may time out and Abort follows.
        ' theThread must not be Nothing.
        StopThread = False
        '  We must make sure the thread is running, otherwise calling Interrupt will result in an exception.
        If (theThread.ThreadState And ThreadState.Unstarted) <> ThreadState.Unstarted Then
            'Stop the thread nicely.
            theThread.Interrupt()
            '  A delay of a least 5 seconds is worst case time for the receive thread which could be hung for at least 5 seconds.
            If Not theThread.Join(_abortTimeOutMs) Then
                '  Thread didn't stop nice style so we blow our top and abort it.
                theThread.Abort()
            End If
        Else
            StopThread = True
        End If
        RaiseEvent AddEventForTesting($"{theThread.Name} is stopped or Abort called.")
    End Function

    ''' <summary>
    '''   Runs continuously waiting for serial data to arrive and handles when it does.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ReceiverTask()
        ' Set on the new thread itself, so AsciiStopThreads treats the receiver as running
        ' only once it has actually started.
        _receiverIsDone = False
        _receiverRequestingDisconnect = False

        Try
            ' The loop has no exit condition, and only an exception ends it. The 50 ms wait
            ' keeps it polling. When ReceiveData returns False, _dataReceived stays unset, so
            ' the sender stays blocked until RequestAppLevelReset sets it.
            Do
                '  Wait until we are told to start receiving again.
                '  But yet we need to be killed.
                If _readyToReceive.WaitOne(50, True) Then
                    '  We are leaving the critical section so lets do the work of checking if 
                    '  everything is well since we seem to be being told to go ahead and receive.

                    '  Receive data from the port we are interested in.
                    If Not _receiver.ReceiveData(_rxBuffer) Then
                        Continue Do
                    End If
                    HandleData(_rxBuffer)

                    ' The next send stays held until this point, after the OnDataIn handlers
                    ' have returned.
                    _dataReceived.Set()
                End If
            Loop
            RaiseEvent AddEventForTesting($"{_packetReceiverThread.Name} is done.")
        Catch ex As ThreadAbortException
            'Let the thread die.
        Catch ex As ThreadInterruptedException
        Catch ex As Exception
            ' The receiver thread ends after reporting, and the Finally block then marks it
            ' done. Nothing restarts it.
            RaiseEvent AddExceptionEvent(ex, True)
        Finally
            _receiverIsDone = True
        End Try
    End Sub

    ''' <summary>
    '''   Runs continuously waiting to send data and sends it.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SenderTask()
        Try
            ' The queue count is checked before WaitOne so the auto-reset _dataReceived signal
            ' is not used up while nothing is queued. Each packet needs one completed receive,
            ' or a reset, before the next one goes out.
            Do
                '  If there is data to send, then send it if the receive thread is ready to receive.
                If _packetSendQueue.Count > 0 AndAlso _dataReceived.WaitOne(50, True) Then

                    '  Get the data to send.
                    Dim txBuffer As Byte() = Nothing
                    Dim dequeued As Boolean = False
                    SyncLock _packetSendQueue.SyncRoot
                        If _packetSendQueue.Count > 0 Then
                            txBuffer = _packetSendQueue.Dequeue
                            dequeued = True
                        End If
                    End SyncLock
                    If Not dequeued Then
                        '  The queue was cleared meanwhile, so give back the send signal.
                        _dataReceived.Set()
                        Continue Do
                    End If
                    _sender.SendPacket(txBuffer)

                    '  Let the receive thread know to go on and receive now that we 
                    '  have sent the data.
                    _readyToReceive.Set()

                Else
                    Thread.Sleep(50)
                End If

            Loop

            RaiseEvent AddEventForTesting($"{_packetSenderThread.Name} is done.")
        Catch ex As ThreadAbortException
            'Let the thread die. Don't log the exception because it could be the function we wrote to kill it off the hard way.

        Catch ex As ThreadInterruptedException
            'Don't log the exception.
        Catch ex As Exception
            ' The sender thread ends after reporting, and nothing restarts it.
            RaiseEvent AddExceptionEvent(ex, True)
        End Try

    End Sub

    ''' <summary>
    '''   Handle any data received from a port.
    ''' </summary>
    ''' <param name="data">The data to handle.</param>
    ''' <remarks>Sends the data received to the calling application via an event.</remarks>
    Private Sub HandleData(ByVal data As Byte())
        Dim theData As New DataInEventArgs
        With theData
            .TimeReceived = Now
            ' The array is stored by reference, not copied.
            .DataReceived = data
            ' ASCII decoding turns each byte above 127 into "?". A Nothing buffer throws here
            ' and ends the receiver thread.
            .AsciiDataReceived = ASCII.GetString(data)
            ' The ID only has meaning for DataOnly TCP ports, so -1 marks data without one.
            .ConnectionID = -1
        End With
        RaiseEvent OnDataIn(theData)
    End Sub

    Private Sub StopReadTimer() Handles _receiver.StopReadTimer
        _readTimer.Enabled = False
    End Sub

    Private Sub SetReadTimer(ByVal readTimeOutMs As Integer)
        _readTimeOutMs = readTimeOutMs
    End Sub

    ''' <summary>
    ''' Stopping the timer first makes the timeout fire once per StartReadTimer.
    ''' </summary>
    Private Sub _readTimer_Elapsed(ByVal sender As Object, ByVal e As ElapsedEventArgs) Handles _readTimer.Elapsed
        '  Stop the timer so that we won't get called again.
        StopReadTimer()
        RaiseEvent TimeOutOccurred()
    End Sub

End Class
