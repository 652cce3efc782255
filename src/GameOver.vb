Namespace FlappyBird
Public Class GameOver
    ' Form1 shows this form once the bird reaches the floor; the round's score is final by then.
    Private Sub GameOver_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblScore.Text = "Score: " & GlobalVariables.score
    End Sub
End Class
End Namespace
