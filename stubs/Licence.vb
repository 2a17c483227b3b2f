' Stand-in for the vendor's licence check, which is not part of this program's code.
' It refuses every key: no key registers the program.
Public Class Licence
    Public Shared Function Check(ByVal key As String) As Boolean
        Return False
    End Function
End Class
