''' <summary>
''' Reads the chapter and verse of a reference such as "1 John 4:8". The book is read by
''' WordSearch.GetBookFromRef.
''' </summary>
Public Class Bible

    Public Sub New(ByVal source As String)
    End Sub

    ''' <summary>
    ''' The number before ':' in the last word: 4 for "1 John 4:8"; 0 when there is none.
    ''' </summary>
    Public Function GetChapterFromRef(ByVal ref As String) As Integer
        Return CInt(Val(ref.Substring(ref.LastIndexOf(" ") + 1)))
    End Function

    ''' <summary>
    ''' The number after the last ':': 8 for "1 John 4:8"; 0 when there is none.
    ''' </summary>
    Public Function GetVerseFromRef(ByVal ref As String) As Integer
        Dim colon As Integer = InStrRev(ref, ":")
        If colon = 0 Then Return 0
        Return CInt(Val(Mid(ref, colon + 1)))
    End Function

End Class
