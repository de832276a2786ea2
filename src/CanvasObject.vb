' Holds one drawable canvas item (its text, fonts, position, size and display flags) and paints it
' onto a Graphics surface. The constructor measures the text with the shared TempGraphics to set
' Width and Height. DrawObject then draws the item relative to the frame passed in, styling it by
' that frame's type. Only LabelText items are filled in by the constructor and painted by
' DrawObject. Drawing errors go to the application log, and constructor errors are swallowed.
Option Compare Text
Option Explicit On 

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Web.HttpUtility
Public Class CanvasObject

    Enum CanvasObjectType
        LabelText
        ParagraphText
        FootnoteText
        Picture
        LinkText
        TextMarker
        Word
    End Enum
    Enum CanvasObjectState
        Normal
        MouseDown
        MouseOver
        MouseUp
    End Enum
    Enum HeadingType
        Heading1
        Heading2
        Heading3
        Heading4
    End Enum

    Public Text As String
    Public ImageIndex As Integer
    Public EnableClick As Boolean
    Public Target As String
    ''' <summary>
    ''' X and Y are offsets inside the owning frame; DrawObject adds the frame's own X and Y to
    ''' them.
    ''' </summary>
    Public X As Integer
    Public Y As Integer
    Public Width As Integer
    Public Height As Integer
    Public Heading As HeadingType
    Public Selected As Boolean = False
    Public TextFont As Font
    ''' <summary>
    ''' Underlined copy of TextFont; its Height sets the drawn row height even when the plain font
    ''' is used.
    ''' </summary>
    Public HTextFont As Font
    Public ReturnValue As String
    Public HoverAction As String
    Public TextFormat As StringFormat
    Public Owner As CanvasFrame
    Public Last As CanvasObject
    Public Name As String
    Public Type As CanvasObjectType
    Public State As CanvasObjectState
    Public frame As CanvasFrame
    Public Highlighted As Boolean
    Public ActAsNode As Boolean
    Public Expanded As Boolean
    Public Contracted As Boolean
    Public Hover As Boolean
    Public subitems() As CanvasObject

    ''' <summary>
    ''' Other object types fall through the Select and draw nothing. Positions come from the owner
    ''' argument, not the Owner field.
    ''' </summary>
    Public Sub DrawObject(ByVal g As Graphics, ByVal FrameRect As System.Drawing.Rectangle, ByVal owner As CanvasFrame)
        Try
            Select Case Me.Type
                Case CanvasObjectType.LabelText
                    Dim TextColor As System.Drawing.Color
                    Dim drawFont As Font
                    TextColor = Color.Black
                    drawFont = Me.TextFont
                    Dim Sizer As RectangleF
                    ' Highlighted items use the measured width as is. Others are widened by half
                    ' the font size using integer division: size 12 adds 6, and size 9.75 rounds
                    ' to 10 and adds 5.
                    If Me.Highlighted = True Then
                        Sizer = New RectangleF(owner.X + Me.X, owner.Y + Me.Y, Me.Width, Me.HTextFont.Height)
                    Else
                        Sizer = New RectangleF(owner.X + Me.X, owner.Y + Me.Y, Me.Width + CLng(Me.TextFont.Size) \ 2, Me.HTextFont.Height)
                    End If
                    ' Items lying wholly above the visible area are skipped. Items below it are
                    ' still drawn.
                    If Sizer.Bottom <= g.VisibleClipBounds.Top Then Exit Sub
                    ' Both gradient ends are black, so this paints solid black.
                    Dim lgbt As New LinearGradientBrush(Sizer, TextColor, TextColor, LinearGradientMode.Horizontal)
                    If owner.Type = CanvasFrame.FrameType.Header Then
                        g.DrawString(Me.Text, drawFont, lgbt, Sizer, Me.TextFormat)
                        ' Header frames also get a rule along the frame's bottom edge, inset 25
                        ' pixels from each side.
                        g.DrawLine(Pens.Black, owner.X + 25, owner.Y + owner.Height, owner.X + owner.Width - 25, owner.Y + owner.Height)
                    ElseIf owner.Type = CanvasFrame.FrameType.OutlineBody Then
                        g.DrawString(Me.Text, drawFont, lgbt, Sizer, Me.TextFormat)
                    ElseIf owner.Type = CanvasFrame.FrameType.Paragraph Then
                        If Me.Selected = True Then
                            ' Selection rebuilds the rectangle widened by the full font size, so
                            ' any later highlight fill uses this wider area too.
                            Sizer = New RectangleF(owner.X + Me.X, owner.Y + Me.Y, Me.Width + Me.TextFont.Size, Me.HTextFont.Height)
                            Dim fillbrush As New LinearGradientBrush(Sizer, Color.LightGray, Color.LightGray, LinearGradientMode.Horizontal)
                            g.FillRectangle(fillbrush, Sizer)
                            fillbrush.Dispose()
                        End If
                        If Me.Highlighted = True Then
                            Dim fillbrush As New LinearGradientBrush(Sizer, Color.Yellow, Color.Yellow, LinearGradientMode.Horizontal)
                            g.FillRectangle(fillbrush, Sizer)
                            fillbrush.Dispose()
                            ' Paragraph text is drawn at a point, so TextFormat and the
                            ' rectangle's width give no wrapping or clipping.
                            g.DrawString(Me.Text, drawFont, lgbt, Sizer.X, Sizer.Y)
                        Else
                            g.DrawString(Me.Text, drawFont, Brushes.Black, Sizer.X, Sizer.Y)
                        End If
                    End If
                    lgbt.Dispose()
            End Select
        Catch ex As System.Exception
            ' Exceptions are logged rather than raised, so a failed draw leaves the rest of the
            ' paint running.
            WriteLog(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    Public Sub New(ByVal _Type As CanvasObjectType, ByVal _Font As Font, ByVal _Text As String, ByVal TextWrapWidth As Integer)
        Try
            ' With no TempGraphics or no text, the constructor leaves every field at its default,
            ' including Type.
            If IsNothing(TempGraphics) = True Then Exit Sub
            If IsNothing(_Text) = True Then Exit Sub
            Me.Type = _Type
            Select Case _Type
                Case CanvasObjectType.LabelText
                    Me.Text = _Text
                    Me.TextFont = _Font
                    ' The underlined font keeps the same family and size, so only the style
                    ' differs.
                    Me.HTextFont = New System.Drawing.Font(Me.TextFont.Name, Me.TextFont.Size, System.Drawing.FontStyle.Underline)
                    Dim ss As SizeF = TempGraphics.MeasureString(_Text, _Font)
                    Me.Height = _Font.Height
                    ' CInt rounds the measured width to the nearest pixel, so 80.6 becomes 81.
                    Me.Width = CInt(ss.Width)
            End Select
        Catch ex As System.Exception
        End Try
    End Sub

End Class
