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
End Module
