' Stand-in for the program's hidden string table. The real strings are not in the source:
' GetString(N) answers N itself, written as decimal text. Nothing is decoded or guessed here.
Friend NotInheritable Class StringResources

    Private Sub New()
    End Sub

    Friend Shared Function GetString(ByVal id As Integer) As String
        Return id.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
