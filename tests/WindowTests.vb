Imports System.IO

''' <summary>
''' Builds the windows and checks what they show: the splash background, the page drawn for a picked
''' reference, and the log viewer. The canvas test renders the control to a bitmap and counts dark
''' pixels where the header, its rule and the reference land.
''' </summary>
Public Class WindowTests

    <Fact>
    Public Sub SplashResourcesGiveItsBackgroundImage()
        Dim splash As New frmSplash
        Assert.NotNull(splash.Panel1.BackgroundImage)
        splash.Dispose()
    End Sub

    <Fact>
    Public Sub PickingAReferenceDrawsItsPageOnTheCanvas()
        File.WriteAllText(Path.Combine(Application.StartupPath, "LOVE.txt"), "John 3:16")
        Dim form As New frmWordSeeker
        form.Show()
        form.txtWord.Text = "love"
        form.btnSearch.PerformClick()
        ' Setting SelectedNode raises AfterSelect, which adds a page with its Header frame at y 0
        ' and its Paragraph frame at y 50, each label placed 25 right and 8 down, so the reference
        ' text starts at y 58.
        form.treeviewResults.SelectedNode = form.treeviewResults.Nodes(0).Nodes(0)
        Dim canvas As GDCanvas = form.GdCanvas1
        Dim shot As New Bitmap(canvas.Width, canvas.Height)
        canvas.DrawToBitmap(shot, New Rectangle(0, 0, canvas.Width, canvas.Height))
        form.Close()
        File.Delete(Path.Combine(Application.StartupPath, "LOVE.txt"))
        Assert.True(DarkPixels(shot, New Rectangle(25, 8, 60, 20)) > 20, "no book name")
        Assert.True(DarkPixels(shot, New Rectangle(25, 40, 100, 1)) > 90, "no header rule")
        Assert.True(DarkPixels(shot, New Rectangle(25, 58, 80, 14)) > 20, "no reference")
        ' Nothing is drawn well below and to the right of the labels.
        Assert.Equal(0, DarkPixels(shot, New Rectangle(150, 100, 100, 100)))
    End Sub

    Private Function DarkPixels(ByVal shot As Bitmap, ByVal area As Rectangle) As Integer
        Dim x, y, count As Integer
        For x = area.Left To area.Right - 1
            For y = area.Top To area.Bottom - 1
                ' Right and Bottom are exclusive, so a 100 by 1 area tests exactly 100 pixels.
                If shot.GetPixel(x, y).GetBrightness() < 0.5 Then count += 1
            Next y
        Next x
        Return count
    End Function

    <Fact>
    Public Sub LogWindowShowsWhatWriteLogWroteOrAPlaceholder()
        Dim logPath As String = Path.Combine(Application.StartupPath, "Application.log")
        ' Deleting the log first makes the placeholder appear.
        File.Delete(logPath)
        Dim log As New frmLog
        log.Show()
        Assert.Equal("(No Application Log Available)", log.RichTextBox1.Text)
        log.Close()

        WriteLog("search failed: test marker")
        log = New frmLog
        log.Show()
        Assert.Contains("search failed: test marker", log.RichTextBox1.Text)
        Assert.Contains(Now.ToShortDateString(), log.RichTextBox1.Text)
        log.Close()
        File.Delete(logPath)
    End Sub

End Class
