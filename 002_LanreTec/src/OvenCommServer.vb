' Serves as the remotely reachable endpoint (a MarshalByRefObject implementing ICOLib.ICOServer)
' through which a controller drives the oven and column data. Each command member raises a
' matching event so local handlers can act on it, and queues a Request describing the call through
' AddRequest. Property getters mostly queue a Query-kind Request as well, so reads are recorded
' too. The private fields hold the state that getters report and setters change. UseCount relies
' on call order: its getter remembers the current column identity, and its setter is accepted only
' while that identity is unchanged.
Partial Friend NotInheritable Class OvenCommServer
    Inherits System.MarshalByRefObject
    Implements ICOLib.ICOServer

    ''' <summary>
    ''' Starting state: normal temperature 30.0 and high temperature 50.0, not connected, regulation
    ''' off, tilt position 'T' and no ports. _LastColUnique starts at 0, so a UseCount set made
    ''' before any get is accepted only when the current ColUnique is also 0.
    ''' </summary>
    Public Sub New()
        _Requests = New Queue(Of Request)()
        _RequestLock = New Object()
        _OvenNormTemp = 30.0
        _OvenHighTemp = 50.0
        _LockUi = False
        _Connected = False
        _RegOnState = False
        _LastColUnique = 0UI
        _TCPosition = "T"c
        _NumChanges = 0
        _CommPortOven = String.Empty
        _CommPortCol = String.Empty
    End Sub

    ''' <summary>
    ''' Returning Nothing gives the remoting object no lease, so it does not expire while the host
    ''' keeps running.
    ''' </summary>
    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

#Region "Events used by ICOServer"

    'Events allowing the Client to interact with the Server
    Public Event OptionCodeSet As OptionCodeHandler
    Public Event CommConnectRequested As ConnectHandler
    Public Event CommDisconnectRequested As DisconnectHandler
    Public Event LockUISet As LockUiHandler
    Public Event RegOnSet As RegOnHandler
    Public Event RegOffSet As RegOffHandler
    Public Event OvenSetTemps As TemperatureHandler
    Public Event ColDataSet As ColDataHandler
    Public Event UseDataSet As UseDataHandler
    Public Event SetUseCount As UseCountHandler
    Public Event TCTiltPosSet As TcTiltPosHandler
    Public Event TCWorkPosSet As TcWorkPosHandler
    Public Event TCSoundSet As TcSoundHandler

#End Region

#Region "Interface ICOServer - Implemented High-level Commands from Controller"

    Friend Function CheckCallback(ByVal callback As ICOLib.NewDataCallbackDel) As Boolean Implements ICOLib.ICOServer.CheckCallback
        Try
            ' GetInvocationList throws NullReferenceException when no callback has been attached,
            ' and the Catch turns that into False. Contains matches by delegate equality, meaning
            ' the same target and method.
            Return _NewDataCallback.GetInvocationList().Contains(callback)
        Catch ex As NullReferenceException
            Return False
        Finally
            ' Because this sits in the Finally block, the request is queued on every path,
            ' including after the caught exception.
            AddRequest(New Request(Request.CommandKind.Command, StringResolver.ResolveString(1738894497)))
        End Try
    End Function

    Friend Sub SetOptionCode(ByVal opCode As String) Implements ICOLib.ICOServer.SetOptionCode
        ' Handlers run synchronously before the request is queued, so anything they queue comes
        ' ahead of this entry.
        RaiseEvent OptionCodeSet(opCode)
        AddRequest(New Request(Request.CommandKind.Command, StringResolver.ResolveString(1738894538) & opCode & StringResolver.ResolveString(1738894559)))
    End Sub

    Friend Function CommConnect(ByVal initStr As String) As Boolean Implements ICOLib.ICOServer.CommConnect
        RaiseEvent CommConnectRequested(initStr)
        AddRequest(New Request(Request.CommandKind.Command, StringResolver.ResolveString(1738894548) & initStr))
        ' RaiseEvent has already run every handler, so this returns _Connected as it stands after
        ' those handlers finish.
        Return _Connected
    End Function

    Friend Sub CommDisconnect() Implements ICOLib.ICOServer.CommDisconnect
        RaiseEvent CommDisconnectRequested()
        AddRequest(New Request(Request.CommandKind.Command, StringResolver.ResolveString(1738894586)))
    End Sub

    Friend Sub SetRegOn() Implements ICOLib.ICOServer.SetRegOn
        RaiseEvent RegOnSet()
        AddRequest(New Request(Request.CommandKind.Command, StringResolver.ResolveString(1738894116)))
    End Sub

    Friend Sub SetRegOff() Implements ICOLib.ICOServer.SetRegOff
        RaiseEvent RegOffSet()
        AddRequest(New Request(Request.CommandKind.Command, StringResolver.ResolveString(1738894133)))
    End Sub

    Friend Sub SetColData(ByVal entryNum As UInteger, ByVal colData As ICOLib.COColData) Implements ICOLib.ICOServer.SetColData
        ' Builds a single record: the entry number formatted with a resolved format string, then
        ' the column fields joined by one repeated resolved separator. Each numeric field is
        ' converted with CStr.
        AddRequest(New Request(Request.CommandKind.Command, StringResolver.ResolveString(1738894285) & Format(entryNum, StringResolver.ResolveString(1738898533)) & StringResolver.ResolveString(1738894302) & colData.PullDate & StringResolver.ResolveString(1738894293) & CStr(colData.InnerDiam) & StringResolver.ResolveString(1738894293) & CStr(colData.OuterDiam) & StringResolver.ResolveString(1738894293) & CStr(colData.Length) & StringResolver.ResolveString(1738894293) & colData.BeadType & StringResolver.ResolveString(1738894293) & CStr(colData.BeadSize) & StringResolver.ResolveString(1738894293) & colData.OperatorID & StringResolver.ResolveString(1738894293) & colData.UserLbl & StringResolver.ResolveString(1738894293) & CStr(colData.UserID)))
        ' A second, fixed request always follows the record, so the two stay next to each other in
        ' the queue.
        AddRequest(New Request(Request.CommandKind.Command, StringResolver.ResolveString(1738894316)))
        ' Unlike SetOptionCode, the event fires only after both requests are queued. SetUseData
        ' and the TC setters follow this same order.
        RaiseEvent ColDataSet(entryNum, colData)
    End Sub

    Friend Sub SetUseData(ByVal entryNum As UInteger, ByVal useData As ICOLib.COUseData) Implements ICOLib.ICOServer.SetUseData
        AddRequest(New Request(Request.CommandKind.Command, StringResolver.ResolveString(1738894325) & Format(entryNum, StringResolver.ResolveString(1738898533)) & StringResolver.ResolveString(1738894302) & CStr(useData.Count) & StringResolver.ResolveString(1738894293) & CStr(useData.Minutes) & StringResolver.ResolveString(1738894293) & CStr(useData.Cycles)))
        AddRequest(New Request(Request.CommandKind.Command, StringResolver.ResolveString(1738893830)))
        RaiseEvent UseDataSet(entryNum, useData)
    End Sub

    Friend Sub SetTCTiltPos(ByVal entryNum As UInteger, ByVal oldTilt As UInteger, ByVal newTilt As UInteger) Implements ICOLib.ICOServer.SetTCTiltPos
        ' The numbers here go through CStr without padding, unlike the formatted entry number in
        ' SetColData.
        AddRequest(New Request(Request.CommandKind.Command, StringResolver.ResolveString(1738893961) & CStr(entryNum) & StringResolver.ResolveString(1738898491) & CStr(oldTilt) & StringResolver.ResolveString(1738898491) & CStr(newTilt)))
        RaiseEvent TCTiltPosSet(entryNum, oldTilt, newTilt)
    End Sub

    Friend Sub SetTCWorkPos(ByVal entryNum As UInteger, ByVal pos As UInteger) Implements ICOLib.ICOServer.SetTCWorkPos
        AddRequest(New Request(Request.CommandKind.Command, StringResolver.ResolveString(1738893971) & CStr(entryNum) & StringResolver.ResolveString(1738898491) & CStr(pos)))
        RaiseEvent TCWorkPosSet(entryNum, pos)
    End Sub

    Friend Sub SetTCSound(ByVal res As UInteger) Implements ICOLib.ICOServer.SetTCSound
        AddRequest(New Request(Request.CommandKind.Command, StringResolver.ResolveString(1738893989) & CStr(res)))
        RaiseEvent TCSoundSet(res)
    End Sub

#End Region

#Region "ICOServer - Implemented: State Information for Controller"

    Friend ReadOnly Property Connected As Boolean Implements ICOLib.ICOServer.Connected
        Get
            ' Every read of Connected queues a Query entry, so repeated polling adds one request
            ' per read.
            AddRequest(New Request(Request.CommandKind.Query, StringResolver.ResolveString(1738894080) & CStr(_Connected)))
            Return _Connected
        End Get
    End Property

    Friend Property LockUI As Boolean Implements ICOLib.ICOServer.LockUI
        Get
            Return _LockUi
        End Get
        Set(ByVal value As Boolean)
            ' The field is stored before the event fires, so LockUISet handlers already see the
            ' new value.
            _LockUi = value
            RaiseEvent LockUISet()
            AddRequest(New Request(Request.CommandKind.Command, StringResolver.ResolveString(1738894123) & CStr(_LockUi)))
        End Set
    End Property

    Friend ReadOnly Property RegOnState As Boolean Implements ICOLib.ICOServer.RegOnState
        Get
            AddRequest(New Request(Request.CommandKind.Query, StringResolver.ResolveString(1738894149) & CStr(_RegOnState)))
            Return _RegOnState
        End Get
    End Property

    Friend Property NormTemp As Double Implements ICOLib.ICOServer.NormTemp
        Get
            Return _OvenNormTemp
        End Get
        Set(ByVal value As Double)
            ' Values equal to a limit pass. Or evaluates both comparisons here, which has no side
            ' effects.
            If value < _LowerTempLimit Or value > _UpperTempLimit Then
                ' On rejection the message is built from the current, unchanged temperatures, and
                ' no event is raised.
                AddRequest(New Request(Request.CommandKind.Command, String.Format(StringResolver.ResolveString(1738894191), NormTemp, HighTemp)))
                Return
            End If
            _OvenNormTemp = value
            ' For example, an accepted value of 45 with HighTemp at 50 formats the message with 45
            ' and 50 and raises OvenSetTemps(45, 50).
            AddRequest(New Request(Request.CommandKind.Command, String.Format(StringResolver.ResolveString(1738894233), NormTemp, HighTemp)))
            RaiseEvent OvenSetTemps(_OvenNormTemp, _OvenHighTemp)
        End Set
    End Property

    Friend Property HighTemp As Double Implements ICOLib.ICOServer.HighTemp
        Get
            Return _OvenHighTemp
        End Get
        Set(ByVal value As Double)
            ' Each temperature is checked only against the shared limits, not against the other
            ' temperature.
            If value < _LowerTempLimit Or value > _UpperTempLimit Then
                AddRequest(New Request(Request.CommandKind.Command, String.Format(StringResolver.ResolveString(1738894191), NormTemp, HighTemp)))
                Return
            End If
            _OvenHighTemp = value
            AddRequest(New Request(Request.CommandKind.Command, String.Format(StringResolver.ResolveString(1738894233), NormTemp, HighTemp)))
            RaiseEvent OvenSetTemps(_OvenNormTemp, _OvenHighTemp)
        End Set
    End Property

    Friend ReadOnly Property Data As ICOLib.COData Implements ICOLib.ICOServer.Data
        Get
            AddRequest(New Request(Request.CommandKind.Query, StringResolver.ResolveString(1738894271)))
            Return _Data
        End Get
    End Property

    Friend Property UseCount As UInteger Implements ICOLib.ICOServer.UseCount
        Get
            ' Remembering the column identity here is what later allows a UseCount set to be
            ' accepted.
            _LastColUnique = _Data.ColUnique
            AddRequest(New Request(Request.CommandKind.Query, StringResolver.ResolveString(1738893871) & CStr(_Data.Use.Count)))
            Return _Data.Use.Count
        End Get
        Set(ByVal value As UInteger)
            ' For example, a get made while ColUnique is 7 stores 7. If ColUnique is still 7 at
            ' set time, the new count is queued and raised against column 7. If it has become 8,
            ' only a Fault request is queued.
            If _LastColUnique = _Data.ColUnique Then
                AddRequest(New Request(Request.CommandKind.Command, StringResolver.ResolveString(1738893874) & CStr(value)))
                RaiseEvent SetUseCount(_Data.ColUnique, value)
            Else
                ' A rejected set raises no event, and _LastColUnique stays as it was until the
                ' next get.
                AddRequest(New Request(Request.CommandKind.Fault, StringResolver.ResolveString(1738893890)))
            End If
        End Set
    End Property

    Friend ReadOnly Property TCPosition As Char Implements ICOLib.ICOServer.TCPosition
        Get
            AddRequest(New Request(Request.CommandKind.Query, StringResolver.ResolveString(1738894025) & CStr(_TCPosition)))
            Return _TCPosition
        End Get
    End Property

    Friend ReadOnly Property CommPortOven As String Implements ICOLib.ICOServer.CommPortOven
        Get
            ' Reading either port name queues a Command-kind request, not a Query, with the port
            ' name appended.
            AddRequest(New Request(Request.CommandKind.Command, StringResolver.ResolveString(1738894034) & _CommPortOven))
            Return _CommPortOven
        End Get
    End Property

    Friend ReadOnly Property CommPortCol As String Implements ICOLib.ICOServer.CommPortCol
        Get
            AddRequest(New Request(Request.CommandKind.Command, StringResolver.ResolveString(1738894073) & _CommPortCol))
            Return _CommPortCol
        End Get
    End Property

#End Region

End Class
