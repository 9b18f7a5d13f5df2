''' <summary>
''' The one running LanreTec window, under the names its other forms use for it.
''' </summary>
Friend NotInheritable Class ApplicationHost

    Private Shared ReadOnly _host As New ApplicationHost()

    Friend Shared Function GetCurrent() As ApplicationHost
        Return _host
    End Function

    Friend Shared Function Instance() As ApplicationHost
        Return _host
    End Function

    Friend Shared Function GetInstance() As ApplicationHost
        Return _host
    End Function

    Private Shared Function Window() As LanreTec
        Return Application.OpenForms.OfType(Of LanreTec)().First()
    End Function

    'The graph's view: History, ExpertMode, ActValue
    Friend Function GetState() As LanreTec
        Return Window()
    End Function

    'The parameter editor's view: GetMonitor, Log, CommandQueue, ResetPending, ClearPending
    Friend Function GetController() As LanreTec
        Return Window()
    End Function

    'The tag editor's view: PendingData, DataChanged, SyncPending
    Friend Function Controller() As TagEditorController
        Return New TagEditorController(Window())
    End Function

    Friend NotInheritable Class Controllers
        'The options dialog's view: TestOptionString, PCTestOptions, Expert, Limits
        Friend Shared ReadOnly Property theController As LanreTec
            Get
                Return Window()
            End Get
        End Property
    End Class

End Class

''' <summary>
''' The tag editor's view of the window.
''' </summary>
Friend NotInheritable Class TagEditorController
    Private ReadOnly _window As LanreTec

    Friend Sub New(ByVal window As LanreTec)
        _window = window
    End Sub

    Friend ReadOnly Property PendingData As ParameterSet
        Get
            Return _window.PendingData
        End Get
    End Property

    Friend Property DataChanged As Boolean
        Get
            Return _window.DataChanged
        End Get
        Set(ByVal value As Boolean)
            _window.DataChanged = value
        End Set
    End Property

    Friend Property SyncPending As Boolean
        Get
            Return _window.SyncPending
        End Get
        Set(ByVal value As Boolean)
            _window.SyncPending = value
        End Set
    End Property
End Class

''' <summary>
''' The names the graph, the parameter editor and the options dialog read from the window.
''' </summary>
Partial Public Class LanreTec

    Friend ReadOnly Property History As Queue(Of ICOLib.COData)
        Get
            Return DataQueue
        End Get
    End Property

    Friend ReadOnly Property ExpertMode As Boolean
        Get
            Return ExtendedMode
        End Get
    End Property

    Friend ReadOnly Property ActValue As ICOLib.COData
        Get
            Return DataQueue.LastOrDefault()
        End Get
    End Property

    Friend Function GetMonitor() As Timer
        Return PollTimer
    End Function

    Friend WriteOnly Property TestOptionString As String
        Set(ByVal value As String)
            ApplyOptionCode(value)
        End Set
    End Property

    Friend ReadOnly Property PCTestOptions As Boolean
        Get
            Return ModeActive
        End Get
    End Property

    Friend ReadOnly Property Expert As Boolean
        Get
            Return ExtendedMode
        End Get
    End Property

    Friend ReadOnly Property Limits As TempLimits
        Get
            Return New TempLimits With {.Minimum = serverint0.LEN, .Maximum = serverint0.MaxLEN}
        End Get
    End Property

    Friend Structure TempLimits
        Friend Minimum As Double
        Friend Maximum As Double
    End Structure

End Class
