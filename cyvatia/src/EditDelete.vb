''' <summary>
''' A small choice dialog: each button stores "Edit", "Delete" or "Cancel" and hides the form, and
''' the caller then reads the choice through Result.
''' </summary>
Public Class EditDelete
    ''' <summary>
    ''' Remains "" if the form is dismissed without pressing a button.
    ''' </summary>
    Dim strFormResult As String = ""

    Public Function Result() As String
        Return strFormResult
    End Function
    Private Sub EditDelete_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = ColorTranslator.FromOle(&HF8E4D8)

    End Sub

    Private Sub gbtEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtEdit.Click
        strFormResult = "Edit"
        ' Hide rather than Close keeps the instance alive so the caller can still read Result.
        Me.Hide()
    End Sub

    Private Sub gbtDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtDelete.Click
        strFormResult = "Delete"
        Me.Hide()
    End Sub

    Private Sub gbtCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbtCancel.Click
        strFormResult = "Cancel"
        Me.Hide()
    End Sub
End Class
