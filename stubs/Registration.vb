' Stand-in for the vendor's registration check. Its key scheme is not part of this code and no
' key is made for it: every machine answers not registered, so the trial stays in force.
Module Registration

    Public Function check_registered(ByVal seek As String) As Boolean
        Return False
    End Function

End Module
