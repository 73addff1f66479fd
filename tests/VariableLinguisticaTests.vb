''' <summary>
''' A VariableLinguistica started on 0 to 10 and given one conjent holds three triangles, (0,0,5),
''' (0,5,10) and (5,10,10); the middle one gives membership 0.5 at 2.5, and validarRangos refuses 5
''' to 5.
''' </summary>
Public Class VariableLinguisticaTests

    <Fact> Sub La_variable_reparte_sus_conjuntos_triangulares()
        Dim variable As New VariableLinguistica
        variable.iniciar("temperatura", 0, 10)
        variable.adicionarConjunto(New conjent)
        Assert.Equal(3, variable.getNumeroConjuntos())
        Dim triangulos As New List(Of Double())
        For i As Integer = 0 To 2
            triangulos.Add({variable.getConjunto(i).getMinimo(), variable.getConjunto(i).getModal(), variable.getConjunto(i).getMaximo()})
        Next
        Assert.Equal({New Double() {0, 0, 5}, New Double() {0, 5, 10}, New Double() {5, 10, 10}}, triangulos)
        Assert.Equal(0.5, variable.getConjunto(1).pertenencia(2.5))
        Assert.False(variable.validarRangos(5, 5))
    End Sub

End Class
