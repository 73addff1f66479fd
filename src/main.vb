' Holds the global state of a fuzzy rule system and the routines that edit, check, save, load and
' evaluate it. Input and output variables live in vinput/voutput with names in nombent/nombsal,
' their triangular sets (a, b, c) in obj/obj2, and rules in rules, each active while estado is 1.
' Variables, sets and rules are filled through varia, conjt and guardar_rules, or all at once by
' abrir_sistema, which reads back the line order guardar_sistema writes. busca_per and calc_pert
' turn a crisp input into set memberships, act_rules collects fired rules using the shared counter
' u, and generar_salida samples the curves of output variable 1 into s_pert. Most routines index
' variables and sets from 1 and rules from 0.
Option Explicit On
Imports System.IO
Module main
    Public resp As Byte = 0
    Public namec As String 'Almacena el nombre del caso de estudio
    Public input As Int16 'Numero de variables de entrada
    Public output As Int16 'Numero de variables de salida
    ''' <summary>
    ''' Rows are variable numbers counted from 1, and row 0 is left out by the loops. Columns 1 and
    ''' 2 are the lower and upper limits, 3 is pev and 4 the number of sets, which every set loop
    ''' uses as its upper bound. voutput uses the same layout.
    ''' </summary>
    Public vinput(,) As Double 'Matriz que contiene los limites inferior y superior de las variables de entrada
    Public voutput(,) As Double 'Matriz que contiene los limites inferior y superior de las variables de salida
    Public nombent() As String 'Vector q alma los nombres de las variables de entrada
    Public nombsal() As String 'Vector q alma los nombres de las variables de salida
    Public pertplot() As Double 'Almacena el valor de pertenencia para la variable de mayor pertenencia en los consecuentes
    Public rg() As String 'Almacena las reglas base
    Public rc2(,) As String 'Contiene reglas inconsistentes
    Public varcg(,) As Double  'Matriz que almacena el ar.join - salida
    Public fila As Integer 'Almacena el numero de filas para luego ser usado en depurar y mostrar reglas

#Region " Grilla-Conjuntos "
    Public inp As Int16 'Indica el numero de variables de entrada
    Public out As Int16 'Indica el numero de variables de salida
    ''' <summary>
    ''' Indexed as (variable, set) from 1. conjt and abrir_sistema size the second dimension to 9,
    ''' so a variable can hold at most 9 sets. obj2 holds output sets the same way.
    ''' </summary>
    Public obj(,) As conjent 'Almacena un objeto de tipo conjunto
    Public obj2(,) As conjsal
    ''' <summary>
    ''' Zero-based. A rule counts as active only while its estado is 1, and cestado switches it off
    ''' without removing it.
    ''' </summary>
    Public rules() As Clase_Reglas
#End Region

#Region " Simulacion Salida "
    ''' <summary>
    ''' Next free slot in the arrays act_rules fills. act_rules only increments it, so it must be
    ''' reset before a new inference.
    ''' </summary>
    Public u As Int16
    ''' <summary>
    ''' One row per output set and one column per whole value of the output universe, offset by
    ''' rankmin. Filled by generar_salida.
    ''' </summary>
    Public s_pert(,) As Double
    Public s_npert() As String
    Public rankmax As Double
    Public rankmin As Double
    Public universo As Double
#End Region

#Region " Variables "
    ''' <summary>
    ''' Stores the limits, pev and set count of one variable in row indice of vinput (ident 1) or
    ''' voutput (ident 2). Any other ident stores nothing but still shows the message. The arrays
    ''' are first resized to the current input and output counts, so those must be set first and
    ''' indice must not exceed them.
    ''' </summary>
    Public Function varia(ByVal ident As Byte, ByVal indice As Int32, ByVal nombre As String, ByVal linf As Double, ByVal lsup As Double, ByVal pev As Double, ByVal nconj As Double)
        ReDim Preserve vinput(input, 4)
        ReDim Preserve voutput(output, 4)
        ReDim Preserve nombent(input)
        ReDim Preserve nombsal(output)
        Select Case ident
            Case 1
                vinput(indice, 1) = linf
                vinput(indice, 2) = lsup
                vinput(indice, 3) = pev
                vinput(indice, 4) = nconj
                nombent(indice) = nombre
            Case 2
                voutput(indice, 1) = linf
                voutput(indice, 2) = lsup
                voutput(indice, 3) = pev
                voutput(indice, 4) = nconj
                nombsal(indice) = nombre
        End Select
        MsgBox("Variable guardada satisfactoriamente")
    End Function
#End Region

#Region " Grilla/Conjuntos "
    ''' <summary>
    ''' Builds display text "name (a,b,c)" for every set of input variable ind and for the sets of
    ''' output variable 1 only. Slot 0 of both arrays is left empty.
    ''' </summary>
    Public Function view_conjuntos(ByVal ind As Int16, ByRef cent() As String, ByRef csal() As String)
        ReDim Preserve cent(vinput(ind, 4))
        'Recorre vector con los conjuntos de cada variable de entrada
        For cont As Int16 = 1 To vinput(ind, 4)
            'Agrega a lita los conjuntos de cada variable de entrada
            cent(cont) = obj(ind, cont).nombre
            cent(cont) = cent(cont) & " (" & obj(ind, cont).a & ","
            cent(cont) = cent(cont) & obj(ind, cont).b & ","
            cent(cont) = cent(cont) & obj(ind, cont).c & ")"
        Next
        ReDim Preserve csal(voutput(1, 4))
        For cont As Int16 = 1 To voutput(1, 4)
            csal(cont) = obj2(1, cont).nombre
            csal(cont) = csal(cont) & " (" & obj2(1, cont).a & ","
            csal(cont) = csal(cont) & obj2(1, cont).b & ","
            csal(cont) = csal(cont) & obj2(1, cont).c & ")"
        Next
    End Function
#End Region

#Region " Conjuntos "
    ''' <summary>
    ''' indicador 0 stores a set of input variable ind1 in obj, and 1 stores it in obj2. ind2 is the
    ''' set position and must be 9 or less because of the resize. Preserve keeps sets already
    ''' stored, but it can only change the last dimension, so input or output must not change after
    ''' the first set is stored.
    ''' </summary>
    Public Function conjt(ByVal indicador As Byte, ByVal ind1 As Int16, ByVal ind2 As Int16, ByVal nombconj As String, ByVal a As Double, ByVal b As Double, ByVal c As Double)
        Dim num_conj As Int32 = 0
        Select Case indicador
            Case 0
                ReDim Preserve obj(input, 9)
                obj(ind1, ind2) = New conjent
                obj(ind1, ind2).nombre = nombconj
                obj(ind1, ind2).a = a
                obj(ind1, ind2).b = b
                obj(ind1, ind2).c = c
            Case 1
                ReDim Preserve obj2(output, 9)
                obj2(ind1, ind2) = New conjsal
                obj2(ind1, ind2).nombre = nombconj
                obj2(ind1, ind2).a = a
                obj2(ind1, ind2).b = b
                obj2(ind1, ind2).c = c
        End Select
    End Function

    ''' <summary>
    ''' Sorts the three values and takes the first, which gives the smallest.
    ''' </summary>
    Public Function min(ByVal a As Double, ByVal b As Double, ByVal c As Double) As Double
        Dim sort(2) As Double
        sort(0) = a
        sort(1) = b
        sort(2) = c
        Array.Sort(sort)
        min = sort(0)
    End Function

    ''' <summary>
    ''' Returns the larger of the two values. a is an Int16, so a fractional first argument is
    ''' rounded before comparing. calc_pert passes 0 as a to floor memberships at zero.
    ''' </summary>
    Public Function max(ByVal a As Int16, ByVal b As Double)
        Dim sort(1) As Double
        sort(0) = a
        sort(1) = b
        Array.Sort(sort)
        max = sort(1)
    End Function
#End Region

#Region " Reglas "
    ''' <summary>
    ''' Resizes rules to indice + 1 slots with Preserve, so rules must be added in increasing index
    ''' order. A smaller index drops every rule above it.
    ''' </summary>
    Public Function guardar_rules(ByVal indice As Int32, ByVal ant() As String, ByVal con() As String)
        ReDim Preserve rules(indice)
        rules(indice) = New Clase_Reglas
        rules(indice).g_ant(ant)
        rules(indice).g_con(con)
    End Function

    ''' <summary>
    ''' Lists each active rule whose consequent is shared by another active rule. The outer loop
    ''' walks output sets by name, the inner loop finds active rules ending in that set, and
    ''' repetidor counts them. Example: two active rules ending in Alto give repetidor 2, so both
    ''' texts and their rule indices go into rc. Returns True if anything was listed, otherwise
    ''' False.
    ''' </summary>
    Public Function bcontracons(ByRef rc(,) As String) As Boolean
        Dim regla As String
        Dim n As Integer = 0
        For var As Int16 = 1 To voutput(1, 4)
            Dim consec As String = obj2(1, var).nombre
            For index As Int16 = 0 To rules.Length - 1
                If rules(index).estado = 1 Then
                    If StrComp(consec, rules(index).consecuentes(0)) = 0 Then
                        regla = "IF "
                        For ant As Int16 = 0 To rules(index).antecedentes.Length - 1
                            regla = regla & rules(index).antecedentes(ant)
                            If ant <> rules(index).antecedentes.Length - 1 Then regla = regla & " AND "
                        Next
                        regla = regla & "THEN " & rules(index).consecuentes(0)
                        If repetidor(consec) > 1 Then
                            ' Preserve can only grow the last dimension, which is why entries run
                            ' along the second index: rc(0, n) is the rule text and rc(1, n) the
                            ' rule index as text.
                            ReDim Preserve rc(1, n)
                            rc(0, n) = regla
                            rc(1, n) = index
                            n = n + 1
                            bcontracons = True
                        End If
                    End If
                End If
            Next
        Next
    End Function

    ''' <summary>
    ''' Flags active rules whose antecedents match those of another active rule regardless of order,
    ''' since both copies are sorted before comparing. A rule i is added to rc once for every other
    ''' rule j it matches, in the same text/index layout as bcontracons.
    ''' </summary>
    Public Function bcontraant(ByRef rc(,) As String) As Boolean
        Dim antecedent1() As String
        Dim antecedent2() As String
        Dim var As Int16 = 0
        For i As Int16 = 0 To rules.Length - 1
            If rules(i).estado = 1 Then
                ReDim antecedent1(rules(i).antecedentes.Length - 1)
                Array.Copy(rules(i).antecedentes, antecedent1, rules(i).antecedentes.Length)
                For j As Int16 = 0 To rules.Length - 1
                    If rules(j).estado = 1 Then
                        If Not i = j Then
                            ReDim antecedent2(rules(j).antecedentes.Length - 1)
                            Array.Copy(rules(j).antecedentes, antecedent2, rules(j).antecedentes.Length - 1)
                            Array.Sort(antecedent1)
                            Array.Sort(antecedent2)
                            ' iguales stays True when every compared position matches, that is,
                            ' when the rule has the same antecedents as rule j.
                            Dim iguales As Boolean = True
                            For a As Int16 = 1 To antecedent1.Length - 1
                                If StrComp(antecedent1(a), antecedent2(a)) <> 0 Then
                                    iguales = False
                                    Exit For
                                End If
                            Next
                            If iguales Then
                                Dim regla As String
                                Dim a As Int16
                                regla = "IF  "
                                For a = 0 To rules(i).antecedentes.Length - 1
                                    regla = regla & rules(i).antecedentes(a)
                                    If a <> rules(i).antecedentes.Length - 1 Then regla = regla & " AND "
                                Next
                                regla = regla & "THEN " & rules(i).consecuentes(0)
                                ReDim Preserve rc(1, var)
                                rc(0, var) = regla
                                rc(1, var) = i
                                var = var + 1
                                bcontraant = True
                            End If
                        End If
                    End If
                Next
            End If
        Next
    End Function

    ''' <summary>
    ''' Counts active rules whose first consequent equals ref. Returns 0 when none match.
    ''' </summary>
    Public Function repetidor(ByVal ref As String) As Int16
        For i As Int16 = 0 To rules.Length - 1
            If rules(i).estado = 1 Then
                If StrComp(ref, rules(i).consecuentes(0)) = 0 Then
                    repetidor = repetidor + 1
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Disables a rule by setting estado to 0. Listing, checking and inference routines then skip
    ''' it, while guardar_sistema still writes it along with its estado.
    ''' </summary>
    Public Function cestado(ByVal index As Int16)
        rules(index).estado = 0
    End Function
#End Region

#Region " Guardar "
    ''' <summary>
    ''' Writes the whole system to a text file, one value per line. The order is: the name, the
    ''' input and output counts, then the limits, pev, set count and name of each variable, then
    ''' name, a, b and c of every set, and finally each rule's antecedents, consequent and estado.
    ''' abrir_sistema reads lines back in exactly this order, so a change here must be mirrored
    ''' there.
    ''' </summary>
    Public Function guardar_sistema(ByVal ruta As String) As Boolean
        Dim file As New StreamWriter(ruta)
        file.WriteLine(namec)
        file.WriteLine(input)
        file.WriteLine(output)
        Dim i As Integer
        Dim j As Integer
        For i = 1 To input
            file.WriteLine(vinput(i, 1))
            file.WriteLine(vinput(i, 2))
            file.WriteLine(vinput(i, 3))
            file.WriteLine(vinput(i, 4))
            file.WriteLine(nombent(i))
        Next
        For i = 1 To output
            file.WriteLine(voutput(i, 1))
            file.WriteLine(voutput(i, 2))
            file.WriteLine(voutput(i, 3))
            file.WriteLine(voutput(i, 4))
            file.WriteLine(nombsal(i))
        Next
        For i = 1 To input
            For j = 1 To vinput(i, 4)
                file.WriteLine(obj(i, j).nombre)
                file.WriteLine(obj(i, j).a)
                file.WriteLine(obj(i, j).b)
                file.WriteLine(obj(i, j).c)
            Next
        Next
        For i = 1 To output
            For j = 1 To voutput(i, 4)
                file.WriteLine(obj2(i, j).nombre)
                file.WriteLine(obj2(i, j).a)
                file.WriteLine(obj2(i, j).b)
                file.WriteLine(obj2(i, j).c)
            Next
        Next
        For i = 0 To rules.Length - 1
            ' The last element of antecedentes is not written. abrir_sistema reads back input
            ' antecedent lines per rule.
            For j = 0 To rules(i).antecedentes.Length - 2
                file.WriteLine(rules(i).antecedentes(j))
            Next
            file.WriteLine(rules(i).consecuentes(0))
            file.WriteLine(rules(i).estado)
        Next
        ' Returns True once the file is closed. Errors from opening or writing reach the caller.
        file.Close()
        guardar_sistema = True
    End Function

    ''' <summary>
    ''' Replaces all global state with the contents of a file written by guardar_sistema. Each line
    ''' is converted implicitly to the target type, so a non-numeric line where a number is expected
    ''' raises an error.
    ''' </summary>
    Public Function abrir_sistema(ByVal ruta As String) As Boolean
        Dim ant() As String
        Dim j As Int32
        Dim regre As Int32
        Dim file As New StreamReader(ruta)
        namec = file.ReadLine
        input = file.ReadLine
        output = file.ReadLine
        ReDim vinput(input, 4)
        ReDim nombent(input)
        For i As Int32 = 1 To input
            vinput(i, 1) = file.ReadLine
            vinput(i, 2) = file.ReadLine
            vinput(i, 3) = file.ReadLine
            vinput(i, 4) = file.ReadLine
            nombent(i) = file.ReadLine
        Next
        ReDim voutput(output, 4)
        ReDim nombsal(output)
        For i As Int32 = 1 To output
            voutput(i, 1) = file.ReadLine
            voutput(i, 2) = file.ReadLine
            voutput(i, 3) = file.ReadLine
            voutput(i, 4) = file.ReadLine
            nombsal(i) = file.ReadLine
        Next
        ReDim obj(input, 9)
        For i As Int32 = 1 To input
            For j = 1 To vinput(i, 4)
                obj(i, j) = New conjent
                obj(i, j).nombre = file.ReadLine
                obj(i, j).a = file.ReadLine
                obj(i, j).b = file.ReadLine
                obj(i, j).c = file.ReadLine
            Next
        Next
        ReDim obj2(output, 9)
        For i As Int32 = 1 To output
            For j = 1 To voutput(i, 4)
                obj2(i, j) = New conjsal
                obj2(i, j).nombre = file.ReadLine
                obj2(i, j).a = file.ReadLine
                obj2(i, j).b = file.ReadLine
                obj2(i, j).c = file.ReadLine
            Next
        Next
        ' The rule count is not stored, so it is rebuilt as the product of the set counts of all
        ' inputs. For example, inputs with 3 and 4 sets give 12 rules, and the file must hold
        ' exactly that many rule blocks.
        regre = 1
        For i As Int32 = 1 To input
            regre = regre * vinput(i, 4)
        Next
        ReDim Preserve rules(regre - 1)
        For l As Int32 = 0 To regre - 1
            rules(l) = New Clase_Reglas
        Next
        ' Each rule block has input antecedent lines, then the consequent, then estado.
        For i As Int32 = 0 To regre - 1
            For j = 0 To input - 1
                ReDim Preserve ant(j)
                ant(j) = file.ReadLine()
            Next
            ReDim Preserve rules(i).consecuentes(0)
            rules(i).consecuentes(0) = file.ReadLine
            rules(i).estado = file.ReadLine()
            rules(i).g_ant(ant)
        Next
        file.Close()
        abrir_sistema = True
    End Function
#End Region

#Region " Show Rules "
    ''' <summary>
    ''' Fills rg with the text of active rules only, packed from index 0, so a position in rg is not
    ''' the rule's index in rules. The last element of each antecedents array is left out. Any
    ''' exception ends the listing silently, leaving rg as built so far.
    ''' </summary>
    Public Function b_reglas()
        Dim regla As String
        Dim i As Int16
        Dim j As Int16
        Dim cont As Int16
        Try
            cont = 0
            For i = 0 To rules.Length - 1
                If rules(i).estado = 1 Then
                    regla = "IF  "
                    For j = 0 To rules(i).antecedentes.Length - 2
                        regla = regla & rules(i).antecedentes(j)
                        If Not j = rules(i).antecedentes.Length - 2 Then
                            regla = regla & "  AND  "
                        End If
                    Next
                    regla = regla + ("  THEN  " & rules(i).consecuentes(0))
                    ReDim Preserve rg(cont)
                    rg(cont) = regla
                    cont = cont + 1
                End If
            Next
        Catch e As Exception

        End Try
    End Function
#End Region

#Region " Busca Pertenencia "
    ''' <summary>
    ''' Finds the sets of input variable f that contain v_inp and their membership degrees. Results
    ''' come back in v, with the set name in v(0, k) and the degree as text in v(1, k). matriz holds
    ''' the variable number, set name and degree in rows 0 to 2 for each matching set.
    ''' </summary>
    Public Function busca_per(ByVal f As Int16, ByVal v_inp As Double, ByRef v(,) As String)
        Dim m As Double
        Dim ind2 As Int16
        Dim cont As Int16 = 0
        Dim matriz(,) As String
        'Busca Valores Pertenencia para cada una de las variables de la entrada
        For i As Int16 = 1 To vinput(f, 4)
            ReDim Preserve matriz(2, cont)
            matriz(0, cont) = f
            ' buscaconjunto returns an unset string when v_inp lies outside the set, and StrComp
            ' treats that as equal to Nothing. So only sets containing v_inp keep a slot, and an
            ' unmatched slot is overwritten by the next set.
            If StrComp(buscaconjunto(f, i, v_inp), Nothing) <> 0 Then
                matriz(1, cont) = buscaconjunto(f, i, v_inp)
                cont = cont + 1
            End If
        Next
        For i As Int16 = 0 To cont - 1
            For j As Int16 = 1 To vinput(Val(matriz(0, i)), 4)
                If StrComp(matriz(1, i), obj(Val(matriz(0, i)), j).nombre) = 0 Then
                    m = obj(Val(matriz(0, i)), j).c
                    ind2 = vinput(Val(matriz(0, i)), 4)
                    ' At the upper end of the last set the triangle formula yields 0, so the
                    ' degree is forced to 1. Example: last set (4, 8, 10) with v_inp 10 gives
                    ' (10-4)/4 = 1.5 and (10-10)/2 = 0, minimum 0, which is replaced by 1.
                    If v_inp = m And j = ind2 Then
                        matriz(2, i) = "1"
                    Else
                        ' Str writes the degree with a leading space for non-negative values, and
                        ' it is kept as text.
                        matriz(2, i) = Str(calc_pert(v_inp, obj(Val(matriz(0, i)), j).a, obj(Val(matriz(0, i)), j).b, obj(Val(matriz(0, i)), j).c))
                    End If
                End If
            Next
        Next

        For i As Int16 = 0 To cont - 1
            If Not StrComp(matriz(2, i), Nothing) = 0 Then
                ReDim Preserve v(1, i)
                v(0, i) = matriz(1, i)
                v(1, i) = matriz(2, i)
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns the set name when a ≤ v_inp ≤ c, otherwise an unset string. Both ends are inclusive,
    ''' so a value on the shared boundary of two overlapping sets matches both.
    ''' </summary>
    Public Function buscaconjunto(ByVal i As Int16, ByVal j As Int16, ByVal v_inp As Double) As String
        Dim valor As String
        If v_inp <= obj(i, j).c And v_inp >= obj(i, j).a Then
            valor = obj(i, j).nombre
        End If
        buscaconjunto = (valor)
    End Function

    ''' <summary>
    ''' Triangular membership: rising slope (x - a)/(b - a), falling slope (c - x)/(c - b), capped
    ''' at 1 and floored at 0. Example: a 0, b 5, c 10, x 2.5 give 0.5 and 1.5, so the result is
    ''' 0.5.
    ''' </summary>
    Public Function calc_pert(ByVal x As Double, ByVal a As Double, ByVal b As Double, ByVal c As Double) As Double
        Dim temp1 As Double
        Dim temp2 As Double
        temp1 = (x - a) / (b - a)
        temp2 = (c - x) / (c - b)
        calc_pert = max(0, min(temp1, 1, temp2))
    End Function
#End Region

#Region " Inferencia Consecuentes "
    ''' <summary>
    ''' Checks every rule against the chosen set names g. Each firing rule's text goes to actrule
    ''' and its consequent to names_conc, at position u. Returns True if at least one rule fired,
    ''' otherwise False. g must not be longer than a rule's antecedents.
    ''' </summary>
    Public Function act_rules(ByVal g() As String, ByRef actrule() As String, ByRef names_conc() As String) As Boolean
        Dim existe As Int16 = 0
        For i As Int16 = 0 To rules.Length - 1
            existe = 0
            If rules(i).estado = 1 Then
                For j As Int16 = 0 To g.Length - 1
                    If StrComp(g(j), rules(i).antecedentes(j)) = 0 Then
                        existe = existe + 1
                    End If
                Next
            End If
            ' A rule fires only when exactly two positions of g equal its antecedents at the same
            ' position. existe is reset for every rule, so a disabled rule never fires.
            If existe = 2 Then
                act_rules = True
                ReDim Preserve names_conc(u)
                ReDim Preserve actrule(u)
                actrule(u) = search_rule(i)
                names_conc(u) = rules(i).consecuentes(0)
                u = u + 1
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns the rule text in the same format as b_reglas, or an unset string when rule i is
    ''' disabled.
    ''' </summary>
    Public Function search_rule(ByVal i As Int16) As String
        If rules(i).estado = 1 Then
            search_rule = "IF  "
            For j As Int16 = 0 To rules(i).antecedentes.Length - 2
                search_rule = search_rule & rules(i).antecedentes(j)
                If Not j = rules(i).antecedentes.Length - 2 Then
                    search_rule = search_rule & "  AND  "
                End If
            Next
            search_rule = search_rule + ("  THEN  " & rules(i).consecuentes(0))
        End If
    End Function
#End Region

#Region " Salidas Arreglo "
    ''' <summary>
    ''' Fills row t of s_pert with the membership curve of one output set, using calc_pert.
    ''' </summary>
    Public Function generar_pert(ByVal t As Integer, ByVal a As Double, ByVal b As Double, ByVal c As Double)
        Dim i As Int32
        ' Samples only whole values from a to c, stepping by the output variable's third column
        ' rounded to a whole step of at least 1. Column i - rankmin of s_pert holds the value i.
        For i = a To c Step Math.Max(CType(voutput(1, 3), Int32), 1)
            ' At the top of the universe the last set's curve would drop to 0, so that point is
            ' set to 1, the same rule busca_per uses. Both a and c must lie within
            ' rankmin..rankmax, or the column index falls outside s_pert.
            If i = c And c = rankmax And t = voutput(1, 4) - 1 Then
                s_pert(t, i - rankmin) = 1
            Else
                s_pert(t, i - rankmin) = calc_pert(i, a, b, c)
            End If
        Next
    End Function

    ''' <summary>
    ''' Samples every set of output variable 1 into s_pert and records their names in s_npert.
    ''' Example: limits 0 and 100 with 3 sets give universo 100 and a 3 by 101 array, with rows 0 to
    ''' 2 for sets 1 to 3. The ReDim discards earlier samples.
    ''' </summary>
    Public Function generar_salida(ByVal n_react As Int16)
        rankmax = voutput(1, 2)
        rankmin = voutput(1, 1)
        universo = rankmax - rankmin
        ReDim s_pert(voutput(1, 4) - 1, universo)
        For i As Int16 = 1 To voutput(1, 4)
            Dim a As Double = obj2(1, i).a
            Dim b As Double = obj2(1, i).b
            Dim c As Double = obj2(1, i).c
            ReDim Preserve s_npert(i - 1)
            s_npert(i - 1) = obj2(1, i).nombre
            generar_pert(i - 1, a, b, c)
        Next
    End Function
#End Region

    ''' <summary>
    ''' Returns True when x lies outside the limits of input variable i, so True means out of range.
    ''' A value exactly on either limit passes.
    ''' </summary>
    Public Function validarint(ByVal x As Double, ByVal i As Int16) As Boolean
        If x < vinput(i, 1) Or x > vinput(i, 2) Then
            validarint = True
        End If
    End Function
End Module
