Friend Module StringConverter
  Public Function GetBytes(ByRef s As String) As Byte()
    Return Text.Encoding.Default.GetBytes(s)
  End Function

  Public Function GetString(b() As Byte) As String
    'Convert a byte array to a string, stopping at first null
    Dim result As Text.Encoding = Text.Encoding.Default

    Dim i As Integer
    For i = b.GetLowerBound(0) To b.GetUpperBound(0)
      If b(i) = 0 Then Exit For
    Next
    ' i is the first zero's index, or one past the end if there is none; bytes before it are kept.
    ' For example, {65,66,0,67} keeps two bytes, and a leading zero leaves an empty array.
    ReDim Preserve b(i - 1)

    Return result.GetString(b)

  End Function

  Public Function ParseStringList(b() As Byte) As String()
    'Convert a byte array representing a list of NULL-terminated strings to a string array
    Dim r() As String = {}
    Dim i, j As Integer : j = 0 : i = 0
    ' Stops at an empty entry (two zeros in a row); the input must end that way or indexing runs
    ' past the end.
    Do While b(j) <> 0
      ReDim Preserve r(i) : Do While b(j) <> 0 : r(i) &= Chr(b(j)) : j += 1 : Loop : j += 1
      i += 1
    Loop
    Return r

  End Function
End Module
