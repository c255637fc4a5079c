' Stand-in for the outside GradedButton control library, which is not to be had here.
' The program uses GradedButton.GradedButton only through the members of a Button, so it is one.
Namespace Global.GradedButton
    Public Class GradedButton
        Inherits System.Windows.Forms.Button
    End Class
End Namespace
