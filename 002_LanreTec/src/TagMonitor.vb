''' <summary>
''' Two-state machine advanced one step per DoWork call: no_tag goes to tag_in_range when a tag is
''' found, and back when it is lost or its match value changes.
''' </summary>
Public NotInheritable Class TagMonitor
  Inherits WorkerBase

  Private _state As TagState
  Private _counter As TagCounter
  Private _source As ParameterSet
  Private _target As ParameterSet
  Private _writeColumnData As Boolean
  Private _writeUseData As Boolean
  Private _tagText As String
  Private _success As Boolean

  Public Event TagChanged As TagChangedHandler

  Public Sub AddTagChanged(handler As TagChangedHandler)
    AddHandler TagChanged, handler
  End Sub

  ''' <summary>
  ''' ByRef only lets the constructor reassign the caller's variables; the objects are shared with
  ''' the caller either way.
  ''' </summary>
  Public Sub New(ByRef counter As TagCounter, ByRef source As ParameterSet, ByRef target As ParameterSet, state As TagState, writeColumnData As Boolean, writeUseData As Boolean)
    'Constructor
    _counter = counter
    _source = source
    _target = target
    _state = state
    ' state of the FSM
    _writeColumnData = writeColumnData
    _writeUseData = writeUseData
  End Sub

  Protected Overrides Sub DoWork()
    'State machine for checking the tag status
    Try
      ' Cleared each pass so TryGetTag fills it fresh and error text from an earlier pass does not
      ' carry over.
      _tagText = Nothing
      Select Case _state
        Case TagState.no_tag
          'Look for a tag
          If _counter.TryGetTag(_tagText) Then
            'We have a tag--now verify that it is still in range
            _state = TagState.tag_in_range

            _success = _source.Update(_counter, _tagText)
            ' Runs after _source.Update so _target gets the updated source.
            _target.Update(_source)
          End If
        Case TagState.tag_in_range
          If _counter.TryGetTag(_tagText) Then
            'We have a tag--is it in range?
            If _source.ComputeMatchValue(_counter, _tagText) <> _source.TagMatchValue Then
              'No
              _state = TagState.no_tag
            Else
              If _writeColumnData Then _success = _target.WriteColumnData(_counter, _tagText)
              ' With both set, _success keeps only the use data's result.
              If _writeUseData Then _success = _target.WriteUseData(_counter, _tagText)
              If _writeColumnData Or _writeUseData Then
                _source.Update(_counter, _tagText)
                _target.Update(_source)
              End If
            End If
          Else
            'Lost the tag
            _state = TagState.no_tag
            _source.Clear()
            _target.Clear()
          End If
      End Select
    Catch ex As Exception
      ' Exceptions end the step here as a failed one; the message is appended to _tagText and the
      ' event below still fires.
      _success = False
      _tagText += ex.Message & Environment.NewLine
    End Try
    ' Raised on every pass, even after an exception; _success is not reset between passes that
    ' neither read nor write.
    RaiseEvent TagChanged(Me, New TagEventArgs(_success, _state))
  End Sub

  Public Enum TagState
    no_tag = 0
    tag_in_range = 1
  End Enum

  Public Delegate Sub TagChangedHandler(sender As Object, e As TagEventArgs)

End Class
