Option Compare Text

''' <summary>
''' The main window: searches the index files for a word, lists the references by book, and draws
''' the picked reference on the canvas.
''' </summary>
Partial Public Class frmWordSeeker
    Inherits System.Windows.Forms.Form

    Public Enum SearchStates
        WordSearch
    End Enum

    Public Keyword As String
    Public SearchState As SearchStates

    Private HeaderFont As New Font("Tahoma", 14, FontStyle.Bold)
    Private ParagraphFont As New Font("Tahoma", 10)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' CanvasObject measures its text with TempGraphics, so it is set before any is made.
        TempGraphics = Me.CreateGraphics
        GdCanvas1.SetHighQuality()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        treeviewResults.Nodes.Clear()
        SearchState = SearchStates.WordSearch
        Dim search As New WordSearch
        If search.StartSearch(txtWord.Text, Me) Then
            lblTime.Text = "Time: " & search.TimeTook
        Else
            lblTime.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' A reference, not a book, adds a page: a Header frame with the book's name above a
    ''' Paragraph frame with the reference.
    ''' </summary>
    Private Sub treeviewResults_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treeviewResults.AfterSelect
        If e.Node.Parent Is Nothing Then Exit Sub
        GdCanvas1.AddPage(e.Node.Text, 2)
        Dim page As CanvasPage = GdCanvas1.cPage(GdCanvas1.PageIndex)
        AddLabel(page.Frames(0), CanvasFrame.FrameType.Header, 0, 40, HeaderFont, e.Node.Parent.Text)
        AddLabel(page.Frames(1), CanvasFrame.FrameType.Paragraph, 50, 30, ParagraphFont, e.Node.Text)
        GdCanvas1.Invalidate()
    End Sub

    Private Sub AddLabel(ByVal frame As CanvasFrame, ByVal type As CanvasFrame.FrameType, ByVal y As Integer, ByVal height As Integer, ByVal font As Font, ByVal text As String)
        frame.Type = type
        frame.Y = y
        frame.Width = GdCanvas1.Width
        frame.Height = height
        Dim label As New CanvasObject(CanvasObject.CanvasObjectType.LabelText, font, text, frame.Width)
        label.X = 25
        label.Y = 8
        frame.Objects.Add(label)
    End Sub

    Private Sub btnLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLog.Click
        Dim log As New frmLog
        log.Show()
    End Sub
End Class
