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

  'The tag's 4-byte blocks: 0 TagMatchValue (the tag's identity), 1 ReadCount, 2 MaxValue,
  '3-4 Label, 5 Offset, 6 Length, 7 Flags, 8-9 Comment, 10 Checksum, 11-12 Unit,
  '13-16 Description, 17 MinValue, 18 DefaultValue, 19 Step, 20 Precision
  Private Const TagBlocks As Integer = 21

  Public Function Update(counter As TagCounter, ByRef text As String) As Boolean
    'Read the tag into the set; the set is kept as it was when a read fails
    Dim b() As Byte = counter.ReadBlocks(0, TagBlocks, text)
    If b Is Nothing Then Return False
    TagMatchValue = BitConverter.ToUInt32(b, 0)
    ReadCount = BitConverter.ToUInt32(b, 4)
    MaxValue = BitConverter.ToUInt32(b, 8)
    Label = GetString(b.Skip(12).Take(8).ToArray())
    Offset = BitConverter.ToUInt32(b, 20)
    Length = BitConverter.ToUInt32(b, 24)
    Flags = BitConverter.ToUInt32(b, 28)
    Comment = GetString(b.Skip(32).Take(8).ToArray())
    Checksum = BitConverter.ToUInt32(b, 40)
    Unit = GetString(b.Skip(44).Take(8).ToArray())
    Description = GetString(b.Skip(52).Take(16).ToArray())
    MinValue = BitConverter.ToUInt32(b, 68)
    DefaultValue = BitConverter.ToUInt32(b, 72)
    [Step] = BitConverter.ToUInt32(b, 76)
    Precision = BitConverter.ToUInt32(b, 80)
    Return True
  End Function

  Public Sub Update(other As ParameterSet)
    'Copy the other set
    TagMatchValue = other.TagMatchValue : ReadCount = other.ReadCount : MaxValue = other.MaxValue
    Label = other.Label : Offset = other.Offset : Length = other.Length : Flags = other.Flags
    Comment = other.Comment : Checksum = other.Checksum : Unit = other.Unit
    Description = other.Description : MinValue = other.MinValue
    DefaultValue = other.DefaultValue : [Step] = other.Step : Precision = other.Precision
  End Sub

  Public Sub Update()
    'Clear the set
    Update(New ParameterSet With {.Label = String.Empty, .Comment = String.Empty, .Unit = String.Empty, .Description = String.Empty})
  End Sub

  Public Function ComputeMatchValue(counter As TagCounter, ByRef text As String) As UInteger
    'The identity of the tag in range; 0 when it cannot be read
    Dim b() As Byte = counter.ReadBlocks(0, 1, text)
    If b Is Nothing Then Return 0
    Return BitConverter.ToUInt32(b, 0)
  End Function

  Public Function ProcessPrimary(counter As TagCounter, ByRef text As String) As Boolean
    'Write the column data, blocks 3 to 17
    Dim b(59) As Byte
    Put(b, 0, 2, Label) : Put(b, 2, Offset) : Put(b, 3, Length) : Put(b, 4, Flags)
    Put(b, 5, 2, Comment) : Put(b, 7, Checksum) : Put(b, 8, 2, Unit) : Put(b, 10, 4, Description)
    Put(b, 14, MinValue)
    Return counter.WriteBlocks(3, b, text)
  End Function

  Public Function ProcessSecondary(counter As TagCounter, ByRef text As String) As Boolean
    'Write the use data, blocks 18 to 20
    Dim b(11) As Byte
    Put(b, 0, DefaultValue) : Put(b, 1, [Step]) : Put(b, 2, Precision)
    Return counter.WriteBlocks(18, b, text)
  End Function

  Private Shared Sub Put(b() As Byte, block As Integer, value As UInteger)
    BitConverter.GetBytes(value).CopyTo(b, block * 4)
  End Sub

  Private Shared Sub Put(b() As Byte, block As Integer, blocks As Integer, value As String)
    'A string fills its blocks, cut to fit, zero-padded
    Dim s() As Byte = GetBytes(If(value, String.Empty))
    Array.Copy(s, 0, b, block * 4, Math.Min(s.Length, blocks * 4))
  End Sub
End Class
