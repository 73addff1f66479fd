Imports System
Imports System.Collections

''' <summary>
''' Esta clase define una variable linguistica con su
''' respectivo conjunto triangular.
''' </summary>
Public Class VariableLinguistica

    ''' <summary>
    ''' Nombre de la variable linguistica
    ''' </summary>
    Public nombre As String

    ''' <summary>
    ''' Valor minimo del rango de la variable linguistica
    ''' </summary>
    Public rangominimo As Double

    ''' <summary>
    ''' Valor maximo del rango de la variable linguistica
    ''' </summary>
    Public rangomaximo As Double

    ''' <summary>
    ''' Conjuntos triangulares de la variable
    ''' </summary>
    Public conjuntos As ArrayList

    ''' <summary>
    ''' Inicia la variable linguistica.
    ''' </summary>
    Public Function iniciar(ByVal nombre As String, _
                             ByVal rminimo As Double, _
                             ByVal rmaximo As Double)

        Me.nombre = nombre
        rangominimo = rminimo
        rangomaximo = rmaximo

        'Inicializando los conjuntos triangulares
        conjuntos = New ArrayList(2)
        ' Two sets are added before establecerRangos so that its divisor Count - 1 is at least 1.
        Dim cnj As ConjuntoTriangular = New conjent
        cnj.definir(rangominimo, rangomaximo)
        conjuntos.Add(cnj)

        cnj = New conjent
        cnj.definir(rangominimo, rangomaximo)
        conjuntos.Add(cnj)

        establecerRangos()

    End Function

    Public Function setNombre(ByVal nombre As String)
        Me.nombre = nombre
    End Function

    Public Function getNombre() As String
        Return Me.nombre
    End Function

    Public Function setMinimo(ByVal rminimo As Double)
        rangominimo = rminimo
    End Function

    Public Function getMinimo() As Double
        Return rangominimo
    End Function

    Public Function setMaximo(ByVal rmaximo As Double)
        rangomaximo = rmaximo
    End Function

    Public Function getMaximo() As Double
        Return rangomaximo
    End Function

    Public Function getConjunto(ByVal posicion As Integer) As ConjuntoTriangular
        Return conjuntos(posicion)
    End Function

    ''' <summary>
    ''' El arrglo de conjuntos de la variable, es aumentado en 1
    ''' El rango es modificado automaticamente.
    ''' </summary>
    Public Function adicionarConjunto(ByVal ObjConjunto As ConjuntoTriangular)

        ' Every added set shrinks the subrange, because the range is divided again by the new
        ' count.
        conjuntos.Add(ObjConjunto)
        establecerRangos()

    End Function

    ''' <summary>
    ''' Modifica y reacomoda los rangos de cada conjunto.
    ''' </summary>
    ''' <remarks>Punto critico</remarks>
    Public Function adicionarConjunto()

        establecerRangos()

    End Function

    ''' <summary>
    ''' Método para verificar que los rangos del conjunto ingresado
    ''' sean válidos.
    ''' </summary>
    Public Function validarRangos(ByVal xminimo As Double, ByVal xmaximo As Double) As Boolean

        ' Equal bounds are invalid; the minimum must be strictly below the maximum.
        If xminimo < xmaximo Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Checks the variable's own stored range with the same strict rule.
    ''' </summary>
    Public Function validarRangos() As Boolean
        If rangominimo < rangomaximo Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Establece los rangos de los subconjuntos triangulares, el rango
    ''' es dividido en partes iguales para cada conjunto formado.
    ''' </summary>
    Public Function establecerRangos()

        'total tamaño del subrango para cada conjunto
        'rango numerico dividido entre el numero de conjuntos.
        Dim rango As Double = rangomaximo - rangominimo
        ' Spacing between peaks: a range of 0 to 10 with 3 sets gives 5. With a single set the
        ' divisor is 0, and Double division yields Infinity or NaN instead of raising.
        Dim subrangototal As Double = rango / (conjuntos.Count() - 1)

        '1.Variables de apoyo
        Dim i As Integer '//contador
        Dim xminimo, xmaximo, xmodal As Double

        Dim Cnj As ConjuntoTriangular

        xminimo = rangominimo

        ' The first set peaks at the range minimum, making it a left shoulder. For 0 to 10 with 3
        ' sets it spans 0, 0, 5.
        xmodal = xminimo '//lo inicio aqui ya q la cuenta vuelve a iniciar aqui

        xmaximo = xminimo + subrangototal

        ' Each next set runs from the previous peak to the next one; the last ends at the range
        ' maximum, so 0 to 10 with 3 sets gives 0, 0, 5 / 0, 5, 10 / 5, 10, 10.
        For i = 0 To conjuntos.Count - 1
            Cnj = conjuntos(i)
            Cnj.setMinimo(xminimo)
            Cnj.setModal(xmodal)
            Cnj.setMaximo(xmaximo)
            xminimo = xmodal
            xmodal = xmaximo
            xmaximo = Math.Min(xmaximo + subrangototal, rangomaximo)
        Next

    End Function

    Public Function getNumeroConjuntos() As Integer
        Return conjuntos.Count
    End Function

End Class
