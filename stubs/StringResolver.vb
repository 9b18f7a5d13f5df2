'Stand-in for the program's string resolver, which hides the program's own strings behind ids.
'It decodes nothing: each id gives back a text made from the id alone, so a name set and looked
'up with the same id still meet.
Friend Module StringResolver
    Friend Function ResolveString(ByVal id As Integer) As String
        Return "#" & CStr(id)
    End Function
End Module
