''' <summary>
''' Enters the variables (varia) and their triangular sets (conjt) of the system; Tipo is 0 for
''' an input and 1 for an output.
''' </summary>
Public Class Variables

    Private Sub GuardarVariable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarVariable.Click
        varia(Tipo.SelectedIndex + 1, Val(Numero.Text), NombreVariable.Text, Val(Linf.Text), Val(Lsup.Text), Val(Paso.Text), Val(Nconj.Text))
    End Sub

    Private Sub GuardarConjunto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarConjunto.Click
        conjt(Tipo.SelectedIndex, Val(Numero.Text), Val(NumeroConjunto.Text), NombreConjunto.Text, Val(TextA.Text), Val(TextB.Text), Val(TextC.Text))
    End Sub

    ''' <summary>
    ''' Lists the sets of the input numbered in Numero and of output 1; slot 0 is empty.
    ''' </summary>
    Private Sub Ver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ver.Click
        Dim cent() As String
        Dim csal() As String
        ListaEntrada.Items.Clear()
        ListaSalida.Items.Clear()
        Try
            view_conjuntos(Val(Numero.Text), cent, csal)
        Catch ex As Exception
            MsgBox("No existen variables y/o conjuntos configurados")
            Exit Sub
        End Try
        For i As Integer = 1 To cent.Length - 1
            ListaEntrada.Items.Add(cent(i))
        Next
        For i As Integer = 1 To csal.Length - 1
            ListaSalida.Items.Add(csal(i))
        Next
    End Sub

    Private Sub Listo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Listo.Click
        Me.Close()
    End Sub

End Class
