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
  ' Register lines taken since the last Header line; -1 when no set is open or a line was broken.
  Private _received As Integer

  ''' <summary>
  ''' Kinds of COM log lines, least to most important; COMLogLevel is the least kind shown.
  ''' </summary>
  Enum LogKind
    Detail = 0
    Info = 1
    Warning = 2
    Failure = 3
  End Enum

  ''' <summary>
  ''' The constructor only creates an empty register table; the port, file and writer are left unset
  ''' here.
  ''' </summary>
  Public Sub New()
    Table = New RegisterMap()
  End Sub

  Friend Sub Attach(ByVal port As SerialPort, ByVal list As System.Windows.Forms.ListBox)
    _port = port
    LogList = list
    Initialize()
  End Sub

  ''' <summary>
  ''' Sets the frame the oven speaks, one line each, ended by the port's NewLine:
  ''' request "CO?" (Name Suffix); answer "BEGIN" (Header), "R0=30" ... "R154=0" (Prefix, number,
  ''' Separator, value, invariant), then "END=155" (Footer, Separator, count), kept as Terminator.
  ''' Format is that of a COM log line (time, text).
  ''' </summary>
  Friend Sub Initialize()
    Name = "CO"
    Suffix = "?"
    Header = "BEGIN"
    Prefix = "R"
    Separator = "="
    Footer = "END"
    Format = "{0:HH:mm:ss} {1}"
    _pendingText = ""
    _received = -1
  End Sub

  ''' <summary>
  ''' Adds a line to the COM log list when its kind reaches COMLogLevel, and to the log file while
  ''' logging runs.
  ''' </summary>
  Friend Sub Append(ByVal kind As LogKind, ByVal text As String)
    If kind < My.Settings.COMLogLevel Then Return
    Dim line As String = String.Format(Format, Now, text)
    LogList.Items.Add(line)
    LogList.TopIndex = LogList.Items.Count - 1
    If _writer IsNot Nothing Then
      _writer.WriteLine(line)
    End If
  End Sub

  Friend Sub ResumeLogging()
    If _writer Is Nothing Then
      _file = New IO.FileStream(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Name & ".log"), IO.FileMode.Append, IO.FileAccess.Write, IO.FileShare.Read)
      _writer = New IO.StreamWriter(_file)
      _writer.AutoFlush = True
    End If
  End Sub

  Friend Sub PauseLogging()
    If _writer IsNot Nothing Then
      _writer.Close()
      _writer = Nothing
      _file = Nothing
    End If
  End Sub

  ''' <summary>
  ''' Sends one command line; the line end the caller may have put on is replaced by the port's.
  ''' </summary>
  Friend Sub Send(ByVal text As String)
    _port.WriteLine(text.TrimEnd(ControlChars.Cr, ControlChars.Lf))
  End Sub

  ''' <summary>
  ''' Takes what came in since the last poll and asks for the next set; True when a whole set came in.
  ''' (Mono's ReadExisting waits out ReadTimeout and throws when nothing came in.)
  ''' </summary>
  Friend Function Poll() As Boolean
    Poll = _port.BytesToRead > 0 AndAlso Parse(_port.ReadExisting())
    _port.WriteLine(Name & Suffix)
  End Function

  ''' <summary>
  ''' Asks for the registers and waits, line by line, until a whole set came in (a TimeoutException
  ''' after the port's ReadTimeout if the oven stays silent).
  ''' </summary>
  Friend Sub ReadAll()
    _port.WriteLine(Name & Suffix)
    Do
    Loop Until Parse(_port.ReadLine() & ControlChars.Lf)
  End Sub

  ''' <summary>
  ''' Takes the whole lines of the pending text into Table and keeps a partial last line; True when
  ''' a Footer line closed a set that held every register and no broken line.
  ''' </summary>
  Friend Function Parse(ByVal text As String) As Boolean
    Dim whole As Boolean = False
    _pendingText &= text
    Dim lineEnd As Integer = _pendingText.IndexOf(ControlChars.Lf)
    Do While lineEnd >= 0
      Dim line As String = _pendingText.Substring(0, lineEnd).TrimEnd(ControlChars.Cr)
      _pendingText = _pendingText.Substring(lineEnd + 1)
      Dim parts() As String = line.Split(Separator)
      Dim number As Integer
      Dim value As Double
      If line = Header Then
        _received = 0
      ElseIf parts(0) = Footer Then
        Terminator = line
        whole = whole Or _received = Table.GetLastIndex() + 1
        _received = -1
      ElseIf parts.Length = 2 AndAlso parts(0).StartsWith(Prefix) AndAlso Integer.TryParse(parts(0).Substring(Prefix.Length), number) _
          AndAlso number >= 0 AndAlso number <= Table.GetLastIndex() _
          AndAlso Double.TryParse(parts(1), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, value) Then
        Table.SetValue(number, value)
        If _received >= 0 Then _received += 1
      Else
        _received = -1
        Append(LogKind.Failure, "Broken line: " & line)
      End If
      lineEnd = _pendingText.IndexOf(ControlChars.Lf)
    Loop
    Return whole
  End Function

End Class
