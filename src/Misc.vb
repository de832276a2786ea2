Option Compare Text
Option Explicit On 

Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic.Compatibility.VB6
Module Misc
    ''' <summary>
    ''' CanvasObject measures text with this; while it is Nothing, new objects stay empty.
    ''' </summary>
    Public TempGraphics As Graphics

    ''' <summary>
    ''' Entry 0 is unused; entries 1 to 66 are the books from Genesis to Revelation, read from the
    ''' embedded Books.txt.
    ''' </summary>
    Public BooksOfBible() As String = (vbLf & New ResourceReader().LoadTxt("Books.txt").Trim).Split(CChar(vbLf))

    ''' <summary>
    ''' Appends the message, with its date and time, to Application.log beside the executable,
    ''' the file that frmLog shows.
    ''' </summary>
    Public Sub WriteLog(ByVal message As String)
        Dim sw As New System.IO.StreamWriter(Application.StartupPath & "\Application.log", True)
        sw.WriteLine(Now & "  " & message)
        sw.Close()
    End Sub
End Module
