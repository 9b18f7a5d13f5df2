' Stands in for the column oven's regulator on its serial port (LanreTec's PortSession talks to it).
' It holds registers 0 to 154 and reads command lines from the pty named by its argument:
'   "CO?"                         answers BEGIN, R0=<value> ... R154=<value>, END=155 (CR LF ends)
'                                 and, while bit 128 of register 13 is set, first moves register
'                                 100 (oven temperature) a step toward register 0 (setpoint)
'   "g64" / "g2"                  sets / clears bit 128 of register 13 (regulator on / off)
'   "Sending temperature t"       register 0 = t
'   "Set CO temp to t"            register 6 = t
'   "received n bytes from CO v"  register n = v
'   "Cant Cool status changed"    every register back to its starting value
' Every other line is taken and kept (and printed, as each command is).
Module OvenStub

  Private Const LastRegister As Integer = 154
  Private Const TempStep As Double = 0.5
  Private _registers(LastRegister) As Double
  Private _kept As New List(Of String)

  Sub Main(ByVal args() As String)
    Reset()
    Dim input As New IO.StreamReader(New IO.FileStream(args(0), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite))
    Dim output As New IO.StreamWriter(New IO.FileStream(args(0), IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite))
    output.NewLine = vbCrLf
    output.AutoFlush = True
    Console.WriteLine("Oven stand-in on " & args(0))
    Dim line As String = input.ReadLine()
    Do While line IsNot Nothing
      Take(line, output)
      line = input.ReadLine()
    Loop
  End Sub

  ' Starting values: setpoint 30, CO temp 70, oven at room temperature 22, the rest 0.
  Private Sub Reset()
    Array.Clear(_registers, 0, _registers.Length)
    _registers(0) = 30
    _registers(6) = 70
    _registers(100) = 22
  End Sub

  Private Sub Take(ByVal line As String, ByVal output As IO.TextWriter)
    Dim words() As String = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
    Dim register As Integer
    If line = "CO?" Then
      If (CInt(_registers(13)) And 128) <> 0 Then
        Dim gap As Double = _registers(0) - _registers(100)
        _registers(100) += Math.Sign(gap) * Math.Min(Math.Abs(gap), TempStep)
      End If
      Dim frame As New Text.StringBuilder("BEGIN" & vbCrLf)
      For i As Integer = 0 To LastRegister
        frame.Append("R" & CStr(i) & "=" & _registers(i).ToString(Globalization.CultureInfo.InvariantCulture) & vbCrLf)
      Next
      output.Write(frame.Append("END=" & CStr(LastRegister + 1) & vbCrLf).ToString())
      Return
    End If
    Console.WriteLine("< " & line)
    If line = "g64" Then
      _registers(13) = CInt(_registers(13)) Or 128
    ElseIf line = "g2" Then
      _registers(13) = CInt(_registers(13)) And Not 128
    ElseIf line.StartsWith("Sending temperature ") Then
      _registers(0) = Val(line.Substring(20))
    ElseIf line.StartsWith("Set CO temp to ") Then
      _registers(6) = Val(line.Substring(15))
    ElseIf words.Length = 6 AndAlso line.StartsWith("received ") AndAlso words(2) = "bytes" _
        AndAlso Integer.TryParse(words(1), register) AndAlso register >= 0 AndAlso register <= LastRegister Then
      _registers(register) = Val(words(5))
    ElseIf line = "Cant Cool status changed" Then
      Reset()
    Else
      _kept.Add(line)
      Console.WriteLine("  kept (" & CStr(_kept.Count) & " lines)")
    End If
  End Sub

End Module
