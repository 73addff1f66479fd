''' <summary>
''' Conjunto triangular con nombre de una variable de entrada: a, b y c son su minimo, su modal y
''' su maximo.
''' </summary>
Public Class conjent
    Inherits ConjuntoTriangular

    Public nombre As String

    Public Property a() As Double
        Get
            Return getMinimo()
        End Get
        Set(ByVal value As Double)
            setMinimo(value)
        End Set
    End Property

    Public Property b() As Double
        Get
            Return getModal()
        End Get
        Set(ByVal value As Double)
            setModal(value)
        End Set
    End Property

    Public Property c() As Double
        Get
            Return getMaximo()
        End Get
        Set(ByVal value As Double)
            setMaximo(value)
        End Set
    End Property

End Class

''' <summary>
''' Conjunto triangular con nombre de una variable de salida.
''' </summary>
Public Class conjsal
    Inherits conjent
End Class
