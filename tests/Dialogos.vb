Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's module state is shared, so the tests run one at a time on a display (Xvfb).
''' Responder runs an action while a short WinForms Timer answers each modal dialog it opens: an
''' InputBox gets the next answer, then the dialog's accept button is pressed (or it is closed).
''' It returns the texts the dialogs showed.
''' </summary>
Module Dialogos

    Function Responder(ByVal accion As Action, ByVal ParamArray respuestas() As String) As List(Of String)
        Dim vistos As New List(Of String)
        Dim cola As New Queue(Of String)(respuestas)
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler reloj.Tick,
            Sub()
                Dim dialogo As Form = Nothing
                For Each forma As Form In Application.OpenForms
                    If forma.Modal And forma.Visible Then dialogo = forma
                Next
                If dialogo Is Nothing Then Exit Sub
                Dim mensaje As FieldInfo = dialogo.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                vistos.Add(If(mensaje Is Nothing, dialogo.Text, mensaje.GetValue(dialogo)))
                For Each control As Control In dialogo.Controls
                    If TypeOf control Is TextBox And cola.Count > 0 Then control.Text = cola.Dequeue()
                Next
                If dialogo.AcceptButton Is Nothing Then dialogo.Close() Else dialogo.AcceptButton.PerformClick()
            End Sub
        reloj.Start()
        Try
            accion()
        Finally
            reloj.Stop()
        End Try
        Return vistos
    End Function

    ''' <summary>Opens the 2-input system of clima.txt as Archivo, Abrir does.</summary>
    Function Clima() As String
        Dim ruta As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "clima.txt")
        abrir_sistema(ruta)
        Return ruta
    End Function

    ''' <summary>Calls a form's private event handler, as its control's event does.</summary>
    Sub Disparar(ByVal forma As Form, ByVal manejador As String, ByVal e As Object)
        forma.GetType().GetMethod(manejador, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(forma, {forma, e})
    End Sub

End Module
