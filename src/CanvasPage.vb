''' <summary>
''' One page of a GDCanvas: a title and a fixed number of frames.
''' </summary>
Public Class CanvasPage
    Public Title As String
    Public Frames() As CanvasFrame

    Public Sub New(ByVal _Title As String, ByVal frames As Integer)
        Title = _Title
        ReDim Me.Frames(frames - 1)
        Dim i As Integer
        For i = 0 To frames - 1
            Me.Frames(i) = New CanvasFrame
        Next i
    End Sub

    ''' <summary>
    ''' Draws every object of every frame, the frame as its owner.
    ''' </summary>
    Public Sub DrawPage(ByVal g As Graphics)
        For Each frame As CanvasFrame In Frames
            Dim frameRect As New Rectangle(frame.X, frame.Y, frame.Width, frame.Height)
            For Each obj As CanvasObject In frame.Objects
                obj.DrawObject(g, frameRect, frame)
            Next
        Next
    End Sub
End Class
