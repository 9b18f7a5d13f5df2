Imports System.IO.Ports

Friend NotInheritable Class PortSession
  Private _port As SerialPort
  Private _file As IO.FileStream
  Private _writer As IO.StreamWriter

  Friend Table As RegisterMap
  Friend LogList As System.Windows.Forms.ListBox
  Friend Name As String
  Friend Prefix As String
  Friend Suffix As String
  Friend Header As String
  Friend Footer As String
  Friend Format As String
  Friend Separator As String
  Friend Terminator As String
  Private _pendingText As String

  ''' <summary>
  ''' The constructor only creates an empty register table; the port, file and writer are left unset
  ''' here.
  ''' </summary>
  Public Sub New()
    Table = New RegisterMap()
  End Sub

End Class
