Namespace FlappyBird
Public Module GlobalVariables
    Public score As Integer
    ' The countdown in Form1 runs only while this is True.
    Public active As Boolean = True
End Module
End Namespace
