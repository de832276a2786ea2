Namespace My
    ''' <summary>
    ''' The start: frmSplash shows until the main window frmWordSeeker is up.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateSplashScreen()
            Me.SplashScreen = New frmSplash
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = New frmWordSeeker
        End Sub
    End Class
End Namespace
