''' <summary>
''' Plain field holder; Version is read-only and always 1, while every other field stays publicly
''' writable.
''' </summary>
Public NotInheritable Class ParameterSet
  Public TagMatchValue As UInteger
  Public SonationID As UInteger
  Public ReadOnly Version As UInteger = 1  'A fixed value
  Public PullDate As String
  Public InnerDiam As UInteger
  Public OuterDiam As UInteger
  Public Length As UInteger
  Public BeadType As String
  Public BeadSize As UInteger
  Public OperatorID As String
  Public UserLbl As String
  Public UserID As UInteger
  Public Checksum As UInteger
  Public UseCount As UInteger
  Public UseMinutes As UInteger
  Public UseCycles As UInteger

  'The tag's 4-byte blocks: 0 TagMatchValue (the tag's identity), 1 SonationID, 2 Checksum,
  '3-4 PullDate, 5 InnerDiam, 6 OuterDiam, 7 Length, 8-9 BeadType, 10 BeadSize, 11-12 OperatorID,
  '13-16 UserLbl, 17 UserID, 18 UseCount, 19 UseMinutes, 20 UseCycles
  Private Const TagBlocks As Integer = 21

  Public Function Update(counter As TagCounter, ByRef text As String) As Boolean
    'Read the tag into the set; the set is kept as it was when a read fails
    Dim b() As Byte = counter.ReadBlocks(0, TagBlocks, text)
    If b Is Nothing Then Return False
    TagMatchValue = BitConverter.ToUInt32(b, 0)
    SonationID = BitConverter.ToUInt32(b, 4)
    Checksum = BitConverter.ToUInt32(b, 8)
    PullDate = GetString(b.Skip(12).Take(8).ToArray())
    InnerDiam = BitConverter.ToUInt32(b, 20)
    OuterDiam = BitConverter.ToUInt32(b, 24)
    Length = BitConverter.ToUInt32(b, 28)
    BeadType = GetString(b.Skip(32).Take(8).ToArray())
    BeadSize = BitConverter.ToUInt32(b, 40)
    OperatorID = GetString(b.Skip(44).Take(8).ToArray())
    UserLbl = GetString(b.Skip(52).Take(16).ToArray())
    UserID = BitConverter.ToUInt32(b, 68)
    UseCount = BitConverter.ToUInt32(b, 72)
    UseMinutes = BitConverter.ToUInt32(b, 76)
    UseCycles = BitConverter.ToUInt32(b, 80)
    Return True
  End Function

  Public Sub Update(other As ParameterSet)
    'Copy the other set
    TagMatchValue = other.TagMatchValue : SonationID = other.SonationID : Checksum = other.Checksum
    PullDate = other.PullDate : InnerDiam = other.InnerDiam : OuterDiam = other.OuterDiam : Length = other.Length
    BeadType = other.BeadType : BeadSize = other.BeadSize : OperatorID = other.OperatorID
    UserLbl = other.UserLbl : UserID = other.UserID
    UseCount = other.UseCount : UseMinutes = other.UseMinutes : UseCycles = other.UseCycles
  End Sub

  Public Sub Clear()
    'Clear the set
    Update(New ParameterSet With {.PullDate = String.Empty, .BeadType = String.Empty, .OperatorID = String.Empty, .UserLbl = String.Empty})
  End Sub

  Public Function ComputeMatchValue(counter As TagCounter, ByRef text As String) As UInteger
    'The identity of the tag in range; 0 when it cannot be read
    Dim b() As Byte = counter.ReadBlocks(0, 1, text)
    If b Is Nothing Then Return 0
    Return BitConverter.ToUInt32(b, 0)
  End Function

  Public Function WriteColumnData(counter As TagCounter, ByRef text As String) As Boolean
    'Write the column data, blocks 3 to 17
    Dim b(59) As Byte
    Put(b, 0, 2, PullDate) : Put(b, 2, InnerDiam) : Put(b, 3, OuterDiam) : Put(b, 4, Length)
    Put(b, 5, 2, BeadType) : Put(b, 7, BeadSize) : Put(b, 8, 2, OperatorID) : Put(b, 10, 4, UserLbl)
    Put(b, 14, UserID)
    Return counter.WriteBlocks(3, b, text)
  End Function

  Public Function WriteUseData(counter As TagCounter, ByRef text As String) As Boolean
    'Write the use data, blocks 18 to 20
    Dim b(11) As Byte
    Put(b, 0, UseCount) : Put(b, 1, UseMinutes) : Put(b, 2, UseCycles)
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
