Namespace My
    Partial Friend Class MyApplication
        Public Sub New()
            ' Form1 closes once it has shown GameOver; the program goes on until GameOver closes.
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.FlappyBird.Form1
        End Sub
    End Class
End Namespace
