Imports System
''' <summary>
''' Esta clase define un conjuto de numeros triangulares,
''' esto es, la base menor, la base mayor y el apunte.
''' </summary>
Public MustInherit Class ConjuntoTriangular
    Inherits conjuntos_fuzzy

    Private minimo As Double
    Private modal As Double

    Private maximo As Double

    ''' <summary>
    ''' Devuelve la pertenencia de un elemento al subconjunto
    ''' </summary>
    ''' <returns>Devuelve el grado de pertenencia del elemento al subconjunto, 
    ''' es un numero entre 0 y 1.</returns>
    Public Overrides Function pertenencia(ByVal numero As Double) As Double
        ' Rising edge from minimo to modal, falling edge to maximo, 1 at the peak and 0 outside.
        ' With 0, 5, 10 both 2.5 and 7.5 give 0.5. When modal equals minimo or maximo that edge's
        ' range is empty, so no division by zero occurs.
        If numero >= minimo And numero < modal Then
            pertenencia = (numero - minimo) / (modal - minimo)
        ElseIf (numero > modal And numero <= maximo) Then
            pertenencia = (maximo - numero) / (maximo - modal)
        ElseIf numero = modal Then
            pertenencia = 1
        Else
            pertenencia = 0
        End If

    End Function 'definita la pertenencia

    ''' <summary>
    ''' Symmetric triangle: the peak is the midpoint, so definir(0, 10) puts modal at 5.
    ''' </summary>
    Public Function definir(ByVal minimo As Double, ByVal maximo As Double)
        Me.minimo = minimo
        Me.maximo = maximo
        Me.modal = ((maximo - minimo) / 2) + minimo
    End Function

    Public Function definir(ByVal minimo As Double, ByVal modal As Double, ByVal maximo As Double)
        Me.minimo = minimo
        Me.maximo = maximo
        Me.modal = modal
    End Function

    Public Function setMinimo(ByVal minimo As Double)
        Me.minimo = minimo
    End Function

    Public Function getMinimo() As Double
        Return Me.minimo
    End Function

    Public Function setModal(ByVal modal As Double)
        Me.modal = modal
    End Function

    Public Function getModal() As Double
        Return Me.modal
    End Function

    Public Function setMaximo(ByVal maximo As Double)
        Me.maximo = maximo
    End Function

    Public Function getMaximo() As Double
        Return Me.maximo
    End Function


End Class 'ConjuntoTriangular
