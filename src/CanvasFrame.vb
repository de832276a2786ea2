''' <summary>
''' A rectangle of a CanvasPage; the CanvasObjects that it holds are placed relative to its X and Y.
''' </summary>
Public Class CanvasFrame

    Enum FrameType
        Header
        OutlineBody
        Paragraph
    End Enum

    Public X As Integer
    Public Y As Integer
    Public Width As Integer
    Public Height As Integer
    Public Type As FrameType
    Public Objects As New List(Of CanvasObject)

End Class
