' Stand-in for the maker's registration password check, which can't be had here.
' It always refuses: no password registers the program.

Public Module basKaniPassCheck
    Public Function Check_KaniPass(strProductID1 As String, strProductID2 As String, intPassHoushiki As Integer, strPassword As String) As Boolean
        Return False
    End Function
End Module
