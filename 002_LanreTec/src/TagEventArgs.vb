''' <summary>
''' Carries one monitor pass's success flag and resulting tag state to TagChanged handlers. Only the
''' constructor sets them, and two getters read them back.
''' </summary>
Public NotInheritable Class TagEventArgs
  Inherits System.EventArgs
  Private _success As Boolean
  Private _readerState As TagMonitor.TagState

  Public Sub New(success As Boolean, rs As TagMonitor.TagState)
    MyBase.New()

    _success = success
    _readerState = rs

  End Sub

  ''' <summary>
  ''' Returns the success value passed to the constructor.
  ''' </summary>
  Public Function Succeeded() As Boolean
    Return _success
  End Function

  Public Function GetState() As TagMonitor.TagState
    Return _readerState
  End Function

End Class
