Imports System.IO

' The tests share the program's folder, where the index files and Application.log lie.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the word search through the main window's button and result tree, then checks the helpers
''' beneath it: reading book, chapter and verse from a reference, loading the embedded book list,
''' and matching inside a word. Index files are written into the program's folder before the search
''' and deleted after it.
''' </summary>
Public Class SearchTests

    <Fact>
    Public Sub SearchListsTheReferencesOfTheWordAndItsPrefixesByBook()
        File.WriteAllText(Path.Combine(Application.StartupPath, "LOVE.txt"), "John 3:16|1 John 4:8|John 3:16")
        File.WriteAllText(Path.Combine(Application.StartupPath, "LO.txt"), "Genesis 22:1")
        Dim form As New frmWordSeeker
        form.Show()
        form.txtWord.Text = "love"
        form.btnSearch.PerformClick()
        Dim tree As TreeView = form.treeviewResults
        ' LOVE.txt holds John 3:16 twice, yet John gets a single child below, and Genesis comes
        ' from LO.txt because "lo" is a prefix of the word.
        Assert.Equal(3, tree.Nodes.Count)
        Assert.Equal("John", tree.Nodes(0).Text)
        Assert.Equal(New String() {"John 3:16"}, tree.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
        Assert.Equal("1 John 4:8", tree.Nodes(1).Nodes(0).Text)
        Assert.Equal("Genesis 22:1", tree.Nodes(2).Nodes(0).Text)
        ' Any text in the time label shows the search ran; the label is cleared when a search is
        ' refused.
        Assert.NotEqual("", form.lblTime.Text)

        ' Fewer than three letters search nothing and show no time.
        form.txtWord.Text = "lo"
        form.btnSearch.PerformClick()
        Assert.Equal(0, tree.Nodes.Count)
        Assert.Equal("", form.lblTime.Text)
        form.Close()
        File.Delete(Path.Combine(Application.StartupPath, "LOVE.txt"))
        File.Delete(Path.Combine(Application.StartupPath, "LO.txt"))
    End Sub

    <Fact>
    Public Sub ReferencesGiveBookChapterAndVerse()
        Dim search As New WordSearch
        ' The Hezekiah case expects the second argument back for a name that is no book.
        Assert.Equal(62, search.GetBookFromRef("1 John 4:8", 1))
        Assert.Equal(43, search.GetBookFromRef("John 3:16", 1))
        Assert.Equal("Song of Solomon", BooksOfBible(search.GetBookFromRef("Song of Solomon 2:1", 1)))
        Assert.Equal(7, search.GetBookFromRef("Hezekiah 1:1", 7))
        Dim bible As New Bible(String.Empty)
        ' Val reads the last word "4:8" only up to the colon, giving 4.
        Assert.Equal(4, bible.GetChapterFromRef("1 John 4:8"))
        Assert.Equal(8, bible.GetVerseFromRef("1 John 4:8"))
        Assert.Equal(2, bible.GetChapterFromRef("Song of Solomon 2:1"))
        Assert.Equal(1, bible.GetVerseFromRef("Song of Solomon 2:1"))
    End Sub

    <Fact>
    Public Sub EmbeddedBookNamesAreReadAndAMissingResourceGivesEmpty()
        Dim reader As New ResourceReader
        Assert.StartsWith("Genesis", reader.LoadTxt("Books.txt"))
        Assert.Equal("", reader.LoadTxt("Missing.txt"))
        Assert.Equal(67, BooksOfBible.Length)
        Assert.Equal("Revelation", BooksOfBible(66))
    End Sub

    <Fact>
    Public Sub FindMatchesOnlyInsideAWord()
        Dim searcher As New RegExSearcher
        ' The letters inside "hearing" are found; the same letters opening "earth" are not.
        Assert.True(searcher.Find("hearing", "ear"))
        Assert.False(searcher.Find("earth", "ear"))
    End Sub

End Class
