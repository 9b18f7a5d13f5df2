''' <summary>
''' A four-byte scratch array that TagCounter fills or sends, one tag block per call.
''' </summary>
Public NotInheritable Class ByteBuffer

  Public Bytes(3) As Byte

End Class
