''' <summary>
''' Describes 155 registers, indexed 0 to 154, in four parallel arrays: name, last value, type code
''' and access. The constructor sets type codes and access from index ranges and names from the
''' index, then replaces some names with resolved strings. Values stay Nothing until SetValue stores
''' one. GetLastIndex gives the top index that callers loop up to.
''' </summary>
Friend NotInheritable Class RegisterMap
  ''' <summary>
  ''' All four arrays must keep the same bound, since callers index every array with GetLastIndex,
  ''' which reads only values.
  ''' </summary>
  Friend Names(154) As String
  Private values(154) As Object
  Friend TypeCodes(154) As Integer
  Friend Accesses(154) As RegisterAccess

  Enum RegisterAccess As Byte
    [ReadOnly] = 0
    ReadWrite = 2
  End Enum

  Friend Sub New()
    For i As Integer = 0 To 154
      Select Case i
        ' Ranges are inclusive, so 55 To 58 covers four registers. 27 registers get type code 0
        ' (eight single ones plus 131 To 149), and those get no grid row.
        Case 13, 16, 23, 43, 44, 55 To 58, 122, 125, 128
          TypeCodes(i) = 7
        Case 91, 92, 94, 95, 96, 99
          TypeCodes(i) = 8
        Case 97, 98, 109, 115, 116, 119, 120, 121, 131 To 149
          TypeCodes(i) = 0
        Case Else
          TypeCodes(i) = 14
      End Select
      ' The default name is the index itself. For example, register 33 keeps "33" because the
      ' overrides below skip 33 to 44.
      Names(i) = CStr(i)
      Select Case i
        ' Register 9 and registers 99 to 154 are read-only, which is 57 registers and leaves 98
        ' read-write.
        Case 9, 99 To 154
          Accesses(i) = RegisterAccess.ReadOnly
        Case Else
          Accesses(i) = RegisterAccess.ReadWrite
      End Select
    Next i

    ' These must come after the loop, which would otherwise overwrite them with the index text.
    Names(0) = StringResolver.ResolveString(1738893569)
    Names(1) = StringResolver.ResolveString(1738893588)
    Names(2) = StringResolver.ResolveString(1738893600)
    Names(3) = StringResolver.ResolveString(1738893628)
    Names(4) = StringResolver.ResolveString(1738893640)
    Names(5) = StringResolver.ResolveString(1738893651)
    Names(6) = StringResolver.ResolveString(1738893670)
    Names(7) = StringResolver.ResolveString(1738893723)
    Names(8) = StringResolver.ResolveString(1738893756)
    Names(9) = StringResolver.ResolveString(1738893764)
    Names(10) = StringResolver.ResolveString(1738893805)
    Names(11) = StringResolver.ResolveString(1738893821)
    Names(12) = StringResolver.ResolveString(1738893325)
    Names(13) = StringResolver.ResolveString(1738893341)
    Names(14) = StringResolver.ResolveString(1738893344)
    Names(15) = StringResolver.ResolveString(1738893385)
    Names(16) = StringResolver.ResolveString(1738893393)
    Names(17) = StringResolver.ResolveString(1738893408)
    Names(18) = StringResolver.ResolveString(1738893451)
    Names(19) = StringResolver.ResolveString(1738893469)
    Names(20) = StringResolver.ResolveString(1738893500)
    Names(21) = StringResolver.ResolveString(1738893522)
    Names(22) = StringResolver.ResolveString(1738893564)
    Names(23) = StringResolver.ResolveString(1738888989)
    Names(24) = StringResolver.ResolveString(1738889004)
    Names(25) = StringResolver.ResolveString(1738889015)
    Names(26) = StringResolver.ResolveString(1738889049)
    Names(27) = StringResolver.ResolveString(1738889080)
    Names(28) = StringResolver.ResolveString(1738889118)
    Names(29) = StringResolver.ResolveString(1738889144)
    Names(30) = StringResolver.ResolveString(1738889177)
    Names(31) = StringResolver.ResolveString(1738889191)
    Names(32) = StringResolver.ResolveString(1738888712)
    Names(45) = StringResolver.ResolveString(1738888723)
    Names(46) = StringResolver.ResolveString(1738888764)
    Names(47) = StringResolver.ResolveString(1738888798)
    Names(48) = StringResolver.ResolveString(1738888818)
    Names(49) = StringResolver.ResolveString(1738888855)
    Names(50) = StringResolver.ResolveString(1738888906)
    Names(51) = StringResolver.ResolveString(1738888942)
    Names(52) = StringResolver.ResolveString(1738888449)
    Names(53) = StringResolver.ResolveString(1738888485)
    Names(54) = StringResolver.ResolveString(1738888537)
    Names(71) = StringResolver.ResolveString(1738888574)
    Names(72) = StringResolver.ResolveString(1738888583)
    Names(91) = StringResolver.ResolveString(1738888617)
    Names(92) = StringResolver.ResolveString(1738888629)
    Names(96) = StringResolver.ResolveString(1738888656)
  End Sub

  ''' <summary>
  ''' The value last read from register i; Nothing (0 to CDbl) until a value came in.
  ''' </summary>
  Friend Function GetValue(ByVal i As Integer) As Object
    ' An index outside 0 to 154 throws IndexOutOfRangeException here and in SetValue.
    Return values(i)
  End Function

  Friend Sub SetValue(ByVal i As Integer, ByVal value As Object)
    values(i) = value
  End Sub

  Friend Function GetLastIndex() As Integer
    ' Returns 154, the upper bound of values, so loops must run up to it inclusively.
    Return values.GetUpperBound(0)
  End Function

End Class
