' A custom-painted, double-buffered control that keeps a growing array of CanvasPage objects and
' paints one of them. The Set…Quality presets fill four rendering fields. Paint copies those
' fields onto the Graphics, clears the surface to white, and hands drawing to the page at
' PageIndex. PauseDrawing blocks both adding pages and painting.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Public Class GDCanvas

#Region " Public Variables "
    ''' <summary>
    ''' These four fields keep their enum defaults until a preset runs. Paint applies them on every
    ''' repaint.
    ''' </summary>
    Public CmpQuality As CompositingQuality
    Public IntrpMode As InterpolationMode
    Public SmthMode As SmoothingMode
    Public TxtRndrHnt As TextRenderingHint

    ''' <summary>
    ''' Stays Nothing until the first AddPage, and Paint tests for that to skip page drawing. Each
    ''' later call grows the array by one.
    ''' </summary>
    Public cPage() As CanvasPage
    ''' <summary>
    ''' A value of -1 means there are no pages yet. AddPage leaves it on the newest page, so after
    ''' three calls it is 2.
    ''' </summary>
    Public PageIndex As Integer = -1
    Public Zoom As Single

    Public OffsetX, OffsetY As Integer
    Public SelectedObject As String
    Public PauseDrawing As Boolean
#End Region

    Sub New()
        InitializeComponent()
        ' DoubleBuffer together with AllPaintingInWmPaint draws off-screen with no separate
        ' background erase, which avoids flicker. UserPaint hands all drawing to the Paint
        ' handler.
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
    End Sub

    Public Sub AddPage(ByVal _Title As String, ByVal frames As Integer)
        ' While paused, the request is dropped without notice.
        If PauseDrawing = True Then Exit Sub
        If cPage Is Nothing Then
            PageIndex = 0
            ReDim cPage(PageIndex)
            cPage(PageIndex) = New CanvasPage(_Title, frames)
        Else
            PageIndex += 1
            ' ReDim Preserve copies the existing pages into a new array that is one element
            ' longer.
            ReDim Preserve cPage(PageIndex)
            cPage(PageIndex) = New CanvasPage(_Title, frames)
        End If
    End Sub

    ''' <summary>
    ''' The presets only store enum values. They take effect at the next Paint.
    ''' </summary>
    Public Sub SetHighestQuality()
        CmpQuality = CompositingQuality.HighQuality
        IntrpMode = InterpolationMode.HighQualityBicubic
        SmthMode = SmoothingMode.HighQuality
        TxtRndrHnt = TextRenderingHint.ClearTypeGridFit
    End Sub

    Public Sub SetHighQuality()
        CmpQuality = CompositingQuality.Default
        IntrpMode = InterpolationMode.Bicubic
        SmthMode = SmoothingMode.AntiAlias
        TxtRndrHnt = TextRenderingHint.ClearTypeGridFit
    End Sub

    Public Sub SetMediumQuality()
        CmpQuality = CompositingQuality.HighSpeed
        IntrpMode = InterpolationMode.Default
        SmthMode = Drawing2D.SmoothingMode.Default
        TxtRndrHnt = TextRenderingHint.SystemDefault
    End Sub

    Public Sub SetLowQuality()
        CmpQuality = CompositingQuality.HighSpeed
        IntrpMode = InterpolationMode.Low
        SmthMode = Drawing2D.SmoothingMode.HighSpeed
        TxtRndrHnt = TextRenderingHint.SingleBitPerPixel
    End Sub

    Private Sub GDCanvas_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Try
            ' Leaving early means the control is not even cleared on this pass.
            If PauseDrawing = True Then Exit Sub
            Dim wid As Integer = Me.Width
            Dim hei As Integer = Me.Height

            With e.Graphics
                .CompositingQuality = CmpQuality
                .InterpolationMode = IntrpMode
                .SmoothingMode = SmthMode
                .TextRenderingHint = TxtRndrHnt

                ' Clearing on every paint gives each page a blank surface. With no pages the
                ' control stays white.
                .Clear(System.Drawing.Color.White)
                If cPage Is Nothing Then
                Else
                    ' Only the page at PageIndex is shown. The other pages are kept but not drawn.
                    cPage(PageIndex).DrawPage(e.Graphics)
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub
End Class
