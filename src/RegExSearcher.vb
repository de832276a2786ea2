''' <summary>
''' Reports whether the text contains searchstring, ignoring case. The \B prefix makes it match only
''' where it does not begin a word, and searchstring is read as raw regex.
''' </summary>
Public Class RegExSearcher

    Function Find(ByVal stringtosearch As String, ByVal searchstring As String) As Boolean
        Dim pattern As String
        pattern = "\B" & searchstring
        Dim r As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex(pattern, System.Text.RegularExpressions.RegexOptions.IgnoreCase)

        If r.IsMatch(stringtosearch) Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
