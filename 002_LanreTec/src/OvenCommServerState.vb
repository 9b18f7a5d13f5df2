''' <summary>
''' The server's state, its event types and the names LanreTec uses for them.
''' </summary>
Partial Friend NotInheritable Class OvenCommServer

    ''' <summary>
    ''' Log and command entries. AddRequest enqueues under _RequestLock, and the same pair is handed
    ''' out as ServerLogBuffer and ServerLogLock. Every reader or writer must hold that lock,
    ''' because PublishData's pool thread can enqueue at any time.
    ''' </summary>
    Private _Requests As Queue(Of Request)
    Private _RequestLock As Object
    ''' <summary>
    ''' Head of the multicast chain behind NewDataCallback. It is Nothing while no client is
    ''' subscribed, which both RaiseEvent and PublishData check before calling it.
    ''' </summary>
    Private _NewDataCallback As ICOLib.NewDataCallbackDel
    Private _Data As ICOLib.COData
    Private _OvenNormTemp As Double
    Private _OvenHighTemp As Double
    Private _LockUi As Boolean
    Private _Connected As Boolean
    Private _RegOnState As Boolean
    Private _LastColUnique As UInteger
    Private _TCPosition As Char
    Private _NumChanges As Integer
    Private _CommPortOven As String
    Private _CommPortCol As String
    Private _LowerTempLimit As Double
    Private _UpperTempLimit As Double

    ''' <summary>
    ''' One delegate type per server event. The Subscribe overloads below are told apart only by
    ''' these types, so a caller picks the event by the delegate it constructs, as the tests do with
    ''' New UseCountHandler(...).
    ''' </summary>
    Public Delegate Sub OptionCodeHandler(ByVal code As String)
    Public Delegate Sub ConnectHandler(ByVal port As String)
    Public Delegate Sub DisconnectHandler()
    Public Delegate Sub LockUiHandler()
    Public Delegate Sub RegOnHandler()
    Public Delegate Sub RegOffHandler()
    Public Delegate Sub TemperatureHandler(ByVal NormTemp As Double, ByVal HighTemp As Double)
    Public Delegate Sub ColDataHandler(ByVal Line As UInteger, ByVal colData As ICOLib.COColData)
    Public Delegate Sub UseDataHandler(ByVal Line As UInteger, ByVal useData As ICOLib.COUseData)
    Public Delegate Sub UseCountHandler(ByVal Line As UInteger, ByVal count As UInteger)
    Public Delegate Sub TcTiltPosHandler(ByVal tiltPosition As UInteger, ByVal tiltSpeed As UInteger, ByVal returnTime As UInteger)
    Public Delegate Sub TcWorkPosHandler(ByVal workPosition As UInteger, ByVal tiltSpeed As UInteger)
    Public Delegate Sub TcSoundHandler(ByVal sound As UInteger)

    Friend Sub Subscribe(ByVal handler As OptionCodeHandler)
        AddHandler OptionCodeSet, handler
    End Sub
    Friend Sub Subscribe(ByVal handler As ConnectHandler)
        AddHandler CommConnectRequested, handler
    End Sub
    Friend Sub Subscribe(ByVal handler As DisconnectHandler)
        AddHandler CommDisconnectRequested, handler
    End Sub
    Friend Sub Subscribe(ByVal handler As LockUiHandler)
        AddHandler LockUISet, handler
    End Sub
    Friend Sub Subscribe(ByVal handler As RegOnHandler)
        AddHandler RegOnSet, handler
    End Sub
    Friend Sub Subscribe(ByVal handler As RegOffHandler)
        AddHandler RegOffSet, handler
    End Sub
    Friend Sub Subscribe(ByVal handler As TemperatureHandler)
        AddHandler OvenSetTemps, handler
    End Sub
    Friend Sub Subscribe(ByVal handler As ColDataHandler)
        AddHandler ColDataSet, handler
    End Sub
    Friend Sub Subscribe(ByVal handler As UseDataHandler)
        AddHandler UseDataSet, handler
    End Sub
    Friend Sub Subscribe(ByVal handler As UseCountHandler)
        AddHandler SetUseCount, handler
    End Sub
    Friend Sub Subscribe(ByVal handler As TcTiltPosHandler)
        AddHandler TCTiltPosSet, handler
    End Sub
    Friend Sub Subscribe(ByVal handler As TcWorkPosHandler)
        AddHandler TCWorkPosSet, handler
    End Sub
    Friend Sub Subscribe(ByVal handler As TcSoundHandler)
        AddHandler TCSoundSet, handler
    End Sub

    'The clients' callbacks for new data
    Public Custom Event NewDataCallback As ICOLib.NewDataCallbackDel Implements ICOLib.ICOServer.NewDataCallback
        AddHandler(ByVal value As ICOLib.NewDataCallbackDel)
            ' Combine with a Nothing chain returns value itself. Adding the same delegate twice
            ' puts it in the list twice, and each copy is called.
            _NewDataCallback = CType([Delegate].Combine(_NewDataCallback, value), ICOLib.NewDataCallbackDel)
        End AddHandler
        RemoveHandler(ByVal value As ICOLib.NewDataCallbackDel)
            ' Remove takes out the last matching entry and yields Nothing once the chain is empty,
            ' which returns the event to its unsubscribed state.
            _NewDataCallback = CType([Delegate].Remove(_NewDataCallback, value), ICOLib.NewDataCallbackDel)
        End RemoveHandler
        RaiseEvent(ByVal Data As ICOLib.COData)
            ' Runs the chain on the raising thread in subscription order. An exception from one
            ' handler ends the call, so later handlers miss that data set, unlike in PublishData.
            If _NewDataCallback IsNot Nothing Then _NewDataCallback(Data)
        End RaiseEvent
    End Event

    ''' <summary>
    ''' Callable from any thread: the pool work item in PublishData reports failed callbacks through
    ''' here.
    ''' </summary>
    Friend Sub AddRequest(ByVal entry As Request)
        SyncLock _RequestLock
            _Requests.Enqueue(entry)
        End SyncLock
    End Sub

    Friend Sub PublishData()
        'Sent from a pool thread: a client's callback may wait for the client's window, which may
        'itself be waiting for this server and so for LanreTec's window.
        'Each client is called on its own, so one that is gone does not stop the others.
        Dim data As ICOLib.COData = _Data
        ' Delegates are immutable, so this captured chain and data stay fixed for this round, even
        ' if clients subscribe, unsubscribe or OvenData changes before the work item runs.
        Dim handlers As ICOLib.NewDataCallbackDel = _NewDataCallback
        ' With no subscriber, nothing is queued and no Fault can be logged.
        If handlers Is Nothing Then Exit Sub
        Threading.ThreadPool.QueueUserWorkItem(
            Sub()
                For Each handler As ICOLib.NewDataCallbackDel In handlers.GetInvocationList()
                    Try
                        handler(data)
                    Catch ex As Exception
                        ' A failing client becomes a Fault request carrying the exception's
                        ' message, for example a WebException with Connection refused for a client
                        ' that is gone. The loop then moves on to the next handler.
                        AddRequest(New Request(Request.CommandKind.Fault, ex.Message))
                    End Try
                Next
            End Sub)
    End Sub

    ''' <summary>
    ''' Returns the live queue itself, not a snapshot; enumerate it only while holding
    ''' ServerLogLock.
    ''' </summary>
    Friend ReadOnly Property ServerLogBuffer As Queue(Of Request)
        Get
            Return _Requests
        End Get
    End Property

    Friend ReadOnly Property ServerLogLock As Object
        Get
            Return _RequestLock
        End Get
    End Property

    Friend ReadOnly Property UiLocked As Boolean
        Get
            Return _LockUi
        End Get
    End Property

    Friend Property RegulatorOn As Boolean
        Get
            Return _RegOnState
        End Get
        Set(ByVal value As Boolean)
            _RegOnState = value
        End Set
    End Property

    Friend WriteOnly Property MonState As Boolean
        Set(ByVal value As Boolean)
            _Connected = value
        End Set
    End Property

    Friend WriteOnly Property OvenComPort As String
        Set(ByVal value As String)
            _CommPortOven = value
        End Set
    End Property

    Friend WriteOnly Property ColComPort As String
        Set(ByVal value As String)
            _CommPortCol = value
        End Set
    End Property

    ''' <summary>
    ''' PublishData copies this field when it is called, so set it before publishing.
    ''' </summary>
    Friend WriteOnly Property OvenData As ICOLib.COData
        Set(ByVal value As ICOLib.COData)
            _Data = value
        End Set
    End Property

    Friend WriteOnly Property TiltStatus As Char
        Set(ByVal value As Char)
            _TCPosition = value
        End Set
    End Property

    Friend ReadOnly Property NumChanges As Integer
        Get
            Return _NumChanges
        End Get
    End Property

    ''' <summary>
    ''' Stored without a range check; the window's Limits property reads this pair as Minimum and
    ''' Maximum.
    ''' </summary>
    Friend Property LEN As Double
        Get
            Return _LowerTempLimit
        End Get
        Set(ByVal value As Double)
            _LowerTempLimit = value
        End Set
    End Property

    Friend Property MaxLEN As Double
        Get
            Return _UpperTempLimit
        End Get
        Set(ByVal value As Double)
            _UpperTempLimit = value
        End Set
    End Property

End Class
