''' <summary>
''' The one running LanreTec window, under the names its other forms use for it.
''' </summary>
Friend NotInheritable Class ApplicationHost

    Private Shared ReadOnly _host As New ApplicationHost()

    Friend Shared Function GetCurrent() As ApplicationHost
        Return _host
    End Function

    Private Shared Function Window() As LanreTec
        Return Application.OpenForms.OfType(Of LanreTec)().First()
    End Function

    'What the graph (History, ExpertMode, ActValue), the parameter editor (GetMonitor, Log,
    'CommandQueue, ResetPending, ClearPending) and the tag editor (PendingData, DataChanged,
    'SyncPending) read and set
    Friend Function GetState() As LanreTec
        Return Window()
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
