Friend NotInheritable Class Request

  ''' <summary>
  ''' Values follow declaration order from STATUS = 0, so reordering changes them.
  ''' </summary>
  Enum CommandKind
    'Command protocol handlers.
    STATUS
    CRITICAL_ERROR
    DATA_AVAILABLE
    DATA_DONE
    'Server log entries, from the least to the most important.
    Query
    Command
    Log
    Fault
  End Enum

  Friend Kind As CommandKind
  Friend Payload As String

  Public Sub New(requestKind As CommandKind, requestPayload As String)
    Kind = requestKind
    Payload = requestPayload
  End Sub
End Class
