' Looks up a query in index files beside the executable and shows the references they hold as a
' book-then-reference tree on frmWordSeeker. StartSearch checks the query and stores it.
' SearchLibrary reads the file named after the query and then files named after its shorter
' prefixes. AddVersesToResult splits each file on '|', and AddToResults places each reference
' under its book node without duplicates. Option Compare Text makes the string = and <>
' comparisons and InStr here case-insensitive.
Option Compare Text

Imports System.IO

Public Class WordSearch
    Public SearchQuery As String
    ''' <summary>
    ''' Written as hours:minutes:seconds with no zero padding, for example 0:0:2. Fractions of a
    ''' second are dropped.
    ''' </summary>
    Public TimeTook As String

    ''' <summary>
    ''' After trimming, a query under three characters returns False before the form is touched.
    ''' Otherwise the trimmed text becomes both the form's Keyword and SearchQuery, which
    ''' SearchLibrary reads.
    ''' </summary>
    Public Function StartSearch(ByVal query As String, ByVal dataform As frmWordSeeker) As Boolean
        Try
            query = query.Trim
            If query Is Nothing Then Return False
            If query.Length < 3 Then Return False
            dataform.Keyword = query
            SearchQuery = query
            Return SearchLibrary(dataform)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True and sets TimeTook once all files are read, or when SearchQuery is blank and
    ''' nothing is read. Returns False if the form's SearchState is no longer WordSearch at the end,
    ''' or on any logged error.
    ''' </summary>
    Public Function SearchLibrary(ByVal dataform As frmWordSeeker) As Boolean
        Dim verses As Integer = 0
        Try
            Dim KeyLength As Integer
            Dim tStart As New DateTime
            Dim ChapterRegister As Boolean
            Dim BookRegister As Boolean
            Dim OnOrBeforeClause As Boolean
            Dim CrParas As Integer
            Dim CrLines As Integer

            ChapterRegister = False
            CrParas = 1
            KeyLength = 1
            CrLines = 1
            tStart = Now
            OnOrBeforeClause = False
            BookRegister = False

            Dim i As Integer
            If Not SearchQuery.Trim = "" Then
                ' The exact-query file is read first, so its references enter the tree before
                ' those from prefix files. A repeat from a later file is skipped by AddToResults.
                If System.IO.File.Exists(Application.StartupPath & "\" & SearchQuery.ToUpper & ".txt") Then
                    Dim SR As System.IO.StreamReader = New System.IO.StreamReader(Application.StartupPath & "\" & SearchQuery.ToUpper & ".txt")
                    AddVersesToResult(SR.ReadToEnd, dataform)
                    SR.Close()
                End If
                ' Substring(0, i) steps through prefixes from one character shorter than the query
                ' down to length zero. For "love" it next tries LOV.txt, LO.txt and L.txt.
                For i = SearchQuery.Length - 1 To 0 Step -1
                    Dim FilePath As String = Application.StartupPath & "\" & SearchQuery.ToUpper.Substring(0, i) & ".txt"
                    If System.IO.File.Exists(FilePath) Then
                        Dim SR As System.IO.StreamReader = New System.IO.StreamReader(FilePath)
                        AddVersesToResult(SR.ReadToEnd(), dataform)
                        SR.Close()
                    End If
                Next i
                ' This is checked only after every file is loaded, so the nodes already added stay
                ' in the tree even when False is returned.
                If dataform.SearchState <> frmWordSeeker.SearchStates.WordSearch Then Return False
            End If

            Dim Elapsed As TimeSpan = Now.Subtract(tStart)
            TimeTook = Elapsed.Hours & ":" & Elapsed.Minutes & ":" & Elapsed.Seconds
            Return True
        Catch ex As Exception
            WriteLog(ex.Message & vbCrLf & ex.StackTrace)
            Return False
        Finally
            verses = 0
        End Try
    End Function

    ''' <summary>
    ''' Each non-empty '|'-separated entry is treated as one reference. Layout and redraw are
    ''' suspended for the whole batch so all the nodes appear in a single repaint.
    ''' </summary>
    Public Sub AddVersesToResult(ByVal data As String, ByVal dataform As frmWordSeeker)
        Dim SeparatingChars() As Char = {CChar("|")}
        Dim Words() As String = data.Split(SeparatingChars)
        Dim i As Integer
        dataform.treeviewResults.SuspendLayout()
        dataform.treeviewResults.BeginUpdate()
        For i = 0 To Words.Length - 1
            If Words(i) <> "" Then
                AddToResults(Words(i), dataform, BooksOfBible(GetBookFromRef(Words(i), 1)), Words(i))
            End If
        Next i
        dataform.treeviewResults.ResumeLayout()
        dataform.treeviewResults.EndUpdate()
    End Sub

    ''' <summary>
    ''' Lowercases the reference, turns ':' into a space and drops '.'. It then takes the first word
    ''' as the book name, or the first two words when the reference starts with a digit, so "1 John
    ''' 2:3" gives "1 john". Returns the first BooksOfBible index from 1 upward whose lowercased
    ''' name starts with that text, so an abbreviation picks the earliest book with that prefix.
    ''' Returns cbook when nothing matches or parsing fails, as with an empty reference.
    ''' </summary>
    Function GetBookFromRef(ByVal ref As String, ByVal cbook As Integer) As Integer
        Try
            ref = ref.ToLower.Replace(":", " ").Replace(".", String.Empty)
            Dim SeperateChar() As Char = {CChar(" ")}
            Dim ParsedRef() As String = ref.Split(SeperateChar)
            Dim BookName As String

            If Char.IsNumber(ref.Chars(0)) Then
                BookName = ParsedRef(0) & " " & ParsedRef(1)
            Else
                BookName = ParsedRef(0)
            End If

            Dim i As Integer
            For i = 1 To BooksOfBible.Length - 1
                If BooksOfBible(i).ToLower.StartsWith(BookName) Then
                    Return i
                End If
            Next i
            Return cbook
        Catch ex As Exception
            Return cbook
        End Try
    End Function

    ''' <summary>
    ''' Keeps a two-level tree: book nodes use image 0 and reference children use image 1. If no top
    ''' node's text equals the book name, a new book node with this reference is appended. Otherwise
    ''' the reference is added under each matching book node that lacks it.
    ''' </summary>
    Public Sub AddToResults(ByVal restext As String, ByVal dataform As frmWordSeeker, ByVal bookname As String, ByVal ref As String)
        Try
            Dim bibleData As Bible = New Bible(String.Empty)
            Dim specifiedbook As Integer = GetBookFromRef(ref, 1)
            Dim specifiedchapter As Integer = bibleData.GetChapterFromRef(ref)
            Dim specifiedVerse As Integer = bibleData.GetVerseFromRef(ref)
            bibleData = Nothing

            Dim vToInclude As Boolean = True
            Dim bName As String = BooksOfBible(GetBookFromRef(ref, 1))
            Dim rtext As String = ref
            vToInclude = True
            Dim NewBookNode, NewChapterNode As Windows.Forms.TreeNode
            ' GetNodeCount(True) includes child nodes, so zero means the tree is fully empty.
            If dataform.treeviewResults.GetNodeCount(True) = 0 Then
                NewBookNode = New Windows.Forms.TreeNode(bName, 0, 0)
                NewBookNode.Tag = bName
                NewChapterNode = New Windows.Forms.TreeNode(rtext, 1, 1)
                NewChapterNode.Tag = rtext
                NewBookNode.Nodes.Add(NewChapterNode)
                If vToInclude = True Then dataform.treeviewResults.Nodes.Add(NewBookNode)
            Else
                Dim FoundBook As Boolean = True
                Dim Taking As Boolean
                Dim ii, i As Integer
                For i = 0 To dataform.treeviewResults.GetNodeCount(False) - 1
                    If dataform.treeviewResults.Nodes(i).Text = bName Then
                        ' Setting this to False records that this book already has a node, which
                        ' stops a second one being created below.
                        FoundBook = False
                        Taking = True
                        For ii = 0 To dataform.treeviewResults.Nodes(i).GetNodeCount(False) - 1
                            ' Under Option Compare Text, references that differ only in case count
                            ' as duplicates.
                            If dataform.treeviewResults.Nodes(i).Nodes(ii).Text = rtext Then Taking = False
                        Next ii
                        If Taking = True Then
                            NewChapterNode = New Windows.Forms.TreeNode(rtext, 1, 1)
                            NewChapterNode.Tag = rtext
                            If vToInclude = True Then dataform.treeviewResults.Nodes(i).Nodes.Add(NewChapterNode)
                        End If
                    End If
                Next i
                If FoundBook = True Then
                    NewBookNode = New Windows.Forms.TreeNode(bName, 0, 0)
                    NewBookNode.Tag = bName
                    NewChapterNode = New Windows.Forms.TreeNode(rtext, 1, 1)
                    NewChapterNode.Tag = rtext
                    If vToInclude = True Then NewBookNode.Nodes.Add(NewChapterNode)
                    dataform.treeviewResults.Nodes.Add(NewBookNode)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first index from 0 whose name contains BookName, ignoring case. It also returns
    ''' 0 when no name matches.
    ''' </summary>
    Private Function FindBookIndex(ByVal BookName As String) As Integer
        Dim i As Integer
        For i = 0 To BooksOfBible.Length - 1
            If InStr(BooksOfBible(i), BookName) Then
                Return i
            End If
        Next i
        Return 0
    End Function

End Class
