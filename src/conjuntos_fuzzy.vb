''' <summary>
''' Clase base de los conjuntos difusos.
''' </summary>
Public MustInherit Class conjuntos_fuzzy

    ''' <summary>
    ''' Each concrete set returns the membership degree of numero here.
    ''' </summary>
    Public MustOverride Function pertenencia(ByVal numero As Double) As Double

End Class
