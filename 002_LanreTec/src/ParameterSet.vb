''' <summary>
''' Plain field holder; Version is read-only and always 1, while every other field stays publicly
''' writable.
''' </summary>
Public NotInheritable Class ParameterSet
  Public TagMatchValue As UInteger
  Public ReadCount As UInteger
  Public ReadOnly Version As UInteger = 1  'A fixed value
  Public Label As String
  Public Offset As UInteger
  Public Length As UInteger
  Public Flags As UInteger
  Public Comment As String
  Public Checksum As UInteger
  Public Unit As String
  Public Description As String
  Public MinValue As UInteger
  Public MaxValue As UInteger
  Public DefaultValue As UInteger
  Public [Step] As UInteger
  Public Precision As UInteger
End Class
