''' <summary>
''' Una regla: sus antecedentes, sus consecuentes y su estado (1 activa, 0 deshabilitada).
''' </summary>
Public Class Clase_Reglas
    Public antecedentes() As String
    Public consecuentes() As String
    Public estado As Int16 = 1

    ''' <summary>
    ''' Keeps the antecedents plus one trailing empty slot, which the callers skip.
    ''' </summary>
    Public Sub g_ant(ByVal ant() As String)
        ReDim antecedentes(ant.Length)
        ant.CopyTo(antecedentes, 0)
    End Sub

    Public Sub g_con(ByVal con() As String)
        consecuentes = con
    End Sub
End Class
