''' <summary>
''' Holds no state, and its public constructor does nothing.
''' </summary>
Public NotInheritable Class Startup

  Public Sub New()
  End Sub

End Class
