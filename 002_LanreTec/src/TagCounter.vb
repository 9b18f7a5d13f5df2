''' <summary>
''' Passed to TagMonitor, which polls it for tags; _readerIndex starts at zero.
''' </summary>
Public NotInheritable Class TagCounter
  Dim _readerIndex As Integer = 0

  Public Function GetComPorts() As String()
    'Device names of the readers on COM ports
    Dim names(255) As Byte
    If TSLF_GetCOMDeviceNames(names(0), names.Length) < 0 Then Return New String() {}
    Return ParseStringList(names)
  End Function

  Public Function ConnectComPort(port As String, ByRef text As String) As Boolean
    'Open the reader; _readerIndex holds its index while it is open
    Dim name() As Byte = GetBytes(port & Chr(0))
    Dim result As Integer = TSLF_Open(name(0), 9600, 0, 1000)
    If result <= 0 Then
      text &= "Column port error " & CStr(result) & Environment.NewLine
      Return False
    End If
    _readerIndex = result
    Return True
  End Function

  Public Sub DisconnectComPort(ByRef text As String)
    If Not Failed(TSLF_Close(_readerIndex), text) Then text &= "Disconnected from column port" & Environment.NewLine
    _readerIndex = 0
  End Sub

  Public Function IsOpen() As Boolean
    Return _readerIndex > 0
  End Function

  Public Sub SetDataAvailable(available As Boolean)
    'The reader's output tells that tag data is available
    TSLF_SetIO(_readerIndex, 0, CInt(IIf(available, 1, 0)))
  End Sub

  Public Function TryGetTag(ByRef text As String) As Boolean
    'Is a tag in range of the reader?
    Dim uid As New ByteBuffer
    Return Not Failed(TSLF_UID_Request(_readerIndex, 0, uid.Bytes(0), uid.Bytes.Length), text)
  End Function

  Friend Function ReadBlocks(first As Integer, count As Integer, ByRef text As String) As Byte()
    'Read count blocks from the tag, one at a time; Nothing when a read fails
    Dim data(count * 4 - 1) As Byte
    Dim block As New ByteBuffer
    For i As Integer = 0 To count - 1
      If Failed(TSLF_Read(_readerIndex, first + i, 0, block.Bytes(0), block.Bytes.Length), text) Then Return Nothing
      block.Bytes.CopyTo(data, i * 4)
    Next
    Return data
  End Function

  Friend Function WriteBlocks(first As Integer, data() As Byte, ByRef text As String) As Boolean
    'Write data to the tag from block first on, one block at a time
    Dim block As New ByteBuffer
    For i As Integer = 0 To data.Length \ 4 - 1
      Array.Copy(data, i * 4, block.Bytes, 0, 4)
      If Failed(TSLF_Write(_readerIndex, first + i, 0, block.Bytes(0), block.Bytes.Length, 0), text) Then Return False
    Next
    Return True
  End Function

  Private Shared Function Failed(result As Integer, ByRef text As String) As Boolean
    If result < 0 Then text &= "Column tag error " & CStr(result) & Environment.NewLine
    Return result < 0
  End Function

End Class
