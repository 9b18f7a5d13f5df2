''' <summary>
''' Passed to TagMonitor, which polls it for tags; _maxIndex starts at zero.
''' </summary>
Public NotInheritable Class TagCounter
  Dim _maxIndex As Integer = 0

End Class
