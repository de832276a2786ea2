' Shows the contents of Application.log from the startup folder in a rich text box when the form
' loads. One button copies the whole log to the clipboard, and the other closes the form.
Option Compare Text
Imports System.Windows.Forms

Partial Public Class frmLog
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            RichTextBox1.SelectAll()
            RichTextBox1.Copy()
            ' Clears the selection after copying so the text is not left highlighted.
            RichTextBox1.Select(0, 0)
            MsgBox("Log coppied. You can now paste (CTRL V) this into your email message.")
        Catch ex As System.Exception
            MsgBox("The log could not be copied: " & ex.Message)
        End Try
    End Sub

    Private Sub frmLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' If the log file is missing or cannot be read, the catch shows placeholder text
            ' instead.
            Dim io As New System.IO.StreamReader(System.Windows.Forms.Application.StartupPath & "\Application.log")
            Dim x As String = io.ReadToEnd
            io.Close()
            RichTextBox1.Text = x
        Catch ex As System.Exception
            RichTextBox1.Text = "(No Application Log Available)"
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
