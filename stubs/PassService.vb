' Stand-in for the members' passphrase service, which cannot be reached from here: it always refuses.
Public Module PassService

    Public Function Check_PassPhrase(ByVal strProductID1 As String, ByVal strProductID2 As String, ByVal intPassHoushiki As Integer, ByVal strPassPhrase As String) As Boolean
        Return False
    End Function

End Module
