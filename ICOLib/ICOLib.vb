'The remote interface shared by the oven server (LanreTec) and its clients (COClient).
Namespace ICOLib

    ''' <summary>
    ''' Called by the server with each new data set.
    ''' </summary>
    Public Delegate Sub NewDataCallbackDel(ByVal Data As COData)

    ''' <summary>
    ''' The oven server as its clients see it through the remoting channel.
    ''' </summary>
    Public Interface ICOServer
        Event NewDataCallback As NewDataCallbackDel

        Function CheckCallback(ByVal callback As NewDataCallbackDel) As Boolean
        Sub SetOptionCode(ByVal opCode As String)
        Function CommConnect(ByVal initStr As String) As Boolean
        Sub CommDisconnect()
        Sub SetRegOn()
        Sub SetRegOff()
        Sub SetColData(ByVal entryNum As UInteger, ByVal colData As COColData)
        Sub SetUseData(ByVal entryNum As UInteger, ByVal useData As COUseData)
        Sub SetTCTiltPos(ByVal entryNum As UInteger, ByVal oldTilt As UInteger, ByVal newTilt As UInteger)
        Sub SetTCWorkPos(ByVal entryNum As UInteger, ByVal pos As UInteger)
        Sub SetTCSound(ByVal res As UInteger)

        ReadOnly Property Connected As Boolean
        Property LockUI As Boolean
        ReadOnly Property RegOnState As Boolean
        Property NormTemp As Double
        Property HighTemp As Double
        ReadOnly Property Data As COData
        Property UseCount As UInteger
        ReadOnly Property TCPosition As Char
        ReadOnly Property CommPortOven As String
        ReadOnly Property CommPortCol As String
    End Interface

    ''' <summary>
    ''' The client's end of a callback: the server can only call back into the client through an
    ''' object of the client, so the delegate handed to the server points at one of these, which
    ''' forwards each call to the client's own callback.
    ''' </summary>
    Public NotInheritable Class COEventProxy
        Inherits MarshalByRefObject

        Private ReadOnly _callback As NewDataCallbackDel
        Private ReadOnly _name As String

        Private Sub New(ByVal callback As NewDataCallbackDel, ByVal name As String)
            _callback = callback
            _name = name
        End Sub

        Public Shared Function Create(ByVal callback As NewDataCallbackDel, ByVal name As String) As NewDataCallbackDel
            Return AddressOf New COEventProxy(callback, name).Forward
        End Function

        Public Sub Forward(ByVal Data As COData)
            _callback(Data)
        End Sub

        Public Overrides Function ToString() As String
            Return _name
        End Function

        'The proxy lives as long as the client does.
        Public Overrides Function InitializeLifetimeService() As Object
            Return Nothing
        End Function
    End Class

    ''' <summary>
    ''' One data set of the oven, with the column in it.
    ''' </summary>
    <Serializable()>
    Public Class COData
        Public ID As Long
        Public TimeStamp As Date
        Public Valid As Boolean
        Public RegOn As Boolean
        Public Setpoint As Double
        Public Main As Double
        Public Voltage As Double
        Public Current As Double
        Public T1_Oven As Double
        Public T2_Heatsink As Double
        Public PID_P As Double
        Public PID_I As Double
        Public PID_D As Double
        Public ColUnique As UInteger
        Public ColSonationID As UInteger
        Public ColDataVersion As UInteger
        Public Col As COColData
        Public Use As COUseData

        Public Sub New(ByVal id As Long, ByVal timeStamp As Date, ByVal valid As Boolean, ByVal regOn As Boolean,
                       ByVal setpoint As Double, ByVal main As Double, ByVal voltage As Double, ByVal current As Double,
                       ByVal t1Oven As Double, ByVal t2Heatsink As Double, ByVal pidP As Double, ByVal pidI As Double, ByVal pidD As Double,
                       ByVal colUnique As UInteger, ByVal colSonationID As UInteger, ByVal colDataVersion As UInteger,
                       ByVal pullDate As String, ByVal innerDiam As UInteger, ByVal outerDiam As UInteger, ByVal length As UInteger,
                       ByVal beadType As String, ByVal beadSize As UInteger, ByVal operatorID As String, ByVal userLbl As String,
                       ByVal userID As UInteger, ByVal count As UInteger, ByVal minutes As UInteger, ByVal cycles As UInteger)
            Me.ID = id : Me.TimeStamp = timeStamp : Me.Valid = valid : Me.RegOn = regOn
            Me.Setpoint = setpoint : Me.Main = main : Me.Voltage = voltage : Me.Current = current
            Me.T1_Oven = t1Oven : Me.T2_Heatsink = t2Heatsink : PID_P = pidP : PID_I = pidI : PID_D = pidD
            Me.ColUnique = colUnique : Me.ColSonationID = colSonationID : Me.ColDataVersion = colDataVersion
            Col = New COColData With {.PullDate = pullDate, .InnerDiam = innerDiam, .OuterDiam = outerDiam, .Length = length,
                .BeadType = beadType, .BeadSize = beadSize, .OperatorID = operatorID, .UserLbl = userLbl, .UserID = userID}
            Use = New COUseData With {.Count = count, .Minutes = minutes, .Cycles = cycles}
        End Sub
    End Class

    ''' <summary>
    ''' The column data on the tag.
    ''' </summary>
    <Serializable()>
    Public Class COColData
        Public PullDate As String
        Public InnerDiam As UInteger
        Public OuterDiam As UInteger
        Public Length As UInteger
        Public BeadType As String
        Public BeadSize As UInteger
        Public OperatorID As String
        Public UserLbl As String
        Public UserID As UInteger
    End Class

    ''' <summary>
    ''' The column's use data on the tag.
    ''' </summary>
    <Serializable()>
    Public Class COUseData
        Public Count As UInteger
        Public Minutes As UInteger
        Public Cycles As UInteger
    End Class

End Namespace
