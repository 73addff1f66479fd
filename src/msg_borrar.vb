''' <summary>
''' Confirms deleting a label from the rule grid: Sí sets resp to 1, No leaves it as it is.
''' </summary>
Public Class msg_borrar

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        resp = 1
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
