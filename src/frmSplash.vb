''' <summary>
''' Splash form; its constructor builds only the designer-defined controls.
''' </summary>
Public Class frmSplash

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

End Class
