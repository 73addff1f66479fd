Public Class concrecion

    Private Sub AxMSHFlexGrid1_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSHierarchicalFlexGridLib.DMSHFlexGridEvents_KeyPressEvent) Handles AxMSHFlexGrid1.KeyPressEvent
        ' Only printable ASCII keys are appended to the current cell.
        If e.keyAscii >= 32 And e.keyAscii <= 127 Then
            AxMSHFlexGrid1.Text = AxMSHFlexGrid1.Text + Chr(e.keyAscii)
        End If
    End Sub

    Private Sub AxMSHFlexGrid1_KeyUpEvent(ByVal sender As Object, ByVal e As AxMSHierarchicalFlexGridLib.DMSHFlexGridEvents_KeyUpEvent) Handles AxMSHFlexGrid1.KeyUpEvent
        Select Case e.keyCode
            Case 127, Keys.Delete
                AxMSHFlexGrid1.Text = ""
            Case Keys.Back
                ' A backspace in an empty cell leaves it unchanged.
                If Len(AxMSHFlexGrid1.Text) > 0 Then AxMSHFlexGrid1.Text = Strings.Left(AxMSHFlexGrid1.Text, Len(AxMSHFlexGrid1.Text) - 1)
            Case Keys.Up
            Case Keys.Down
        End Select
    End Sub

    Private Sub concrecion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Row 0 is the header, so row i holds input i.
        AxMSHFlexGrid1.Rows = input + 1
        AxMSHFlexGrid1.TextArray(0) = "Entradas"
        AxMSHFlexGrid1.TextMatrix(0, 1) = "Nombre"
        AxMSHFlexGrid1.TextMatrix(0, 2) = "Rango (Min - Max)"
        AxMSHFlexGrid1.TextMatrix(0, 3) = "Valor"
        AxMSHFlexGrid1.ColWidth(2, 0) = 1500
        For i As Short = 1 To input
            AxMSHFlexGrid1.TextMatrix(i, 0) = CStr(i)
            AxMSHFlexGrid1.TextMatrix(i, 1) = nombent(i)
            AxMSHFlexGrid1.TextMatrix(i, 2) = "( " & vinput(i, 1) & " -- " & vinput(i, 2) & " )"

        Next

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim a() As String
        Dim sa1, sa2 As String
        Dim pertenencias(,) As String
        Dim activadas() As String
        Dim activadas01() As String
        Dim vals() As Double
        Dim val01() As Double
        Dim PC, rnum, PC2, PC1 As Double
        Dim r As Double()
        Dim finalpert(,) As Double
        Dim i, ii, j, k, x, p As Short
        Dim m_ent() As Double
        Dim m_pert(,,) As String
        Try
            ii = 0
            ReDim vals(input - 1)
            ReDim m_pert(input - 1, 2, 2)
            ListBox1.Items.Clear()
            Label4.Text = ""
            CheckBox1.Enabled = False
            'Obtiene los valores del flexgrid
            For i = 0 To input - 1
                ReDim Preserve m_ent(i)
                ' Val reads only the leading numeric text. It uses "." as the decimal separator,
                ' and non-numeric text gives 0.
                m_ent(i) = Val(AxMSHFlexGrid1.TextMatrix(i + 1, 3))
                If validarint(m_ent(i), i + 1) Then MsgBox("El valor de la entrada " & i + 1 & " no es permitido") : Exit Sub
            Next

            'Busca la pertenencia para cada una de las entradas
            ListBox2.Items.Clear()
            For i = 0 To input - 1
                ReDim Preserve m_ent(i)
                m_ent(i) = Val(AxMSHFlexGrid1.TextMatrix(i + 1, 3))
                busca_per(i + 1, m_ent(i), pertenencias)
                For j = 0 To pertenencias.GetLength(0) - 1
                    For k = 0 To pertenencias.GetLength(1) - 1
                        ' Swaps the first two indexes of pertenencias. Within m_pert, the last index
                        ' 0 holds a set name and index 1 its membership. At most 3 sets per input
                        ' fit, and more raise an index error.
                        m_pert(i, k, j) = pertenencias(j, k)
                    Next
                Next

            Next

            x = 0
            u = 0
            'Ciclo que almacena todas las combinaciones posibles de las reglas activadas y obtiene min de las pert obtenidas
            For k = 0 To m_pert.GetLength(1) - 1
                ' StrComp treats Nothing as an empty string, so unset slots are skipped.
                If StrComp(m_pert(0, k, 0), Nothing) <> 0 Then
                    sa1 = m_pert(0, k, 0)
                    ReDim Preserve activadas(input - 1)
                    activadas(x) = sa1
                    ReDim Preserve vals(input - 1)
                    vals(x) = Val(m_pert(0, k, 1))
                    For p = 0 To m_pert.GetLength(1) - 1
                        If StrComp(m_pert(1, p, 0), Nothing) <> 0 Then
                            sa2 = m_pert(1, p, 0)
                            activadas(x + 1) = sa2
                            vals(x + 1) = Val(m_pert(1, p, 1))
                            ListBox2.Items.Add("[(" & sa1 & ")(" & sa2 & ")]-[(" & vals(x) & ")(" & vals(x + 1) & ")]")
                            Call act_rules(activadas, a, activadas01)
                            'Encuentra el mínimo
                            ' act_rules adds to a one entry for each rule the pair fires, none or
                            ' several. Each gets the pair's minimum, so r(n) stays that of a(n).
                            ReDim Preserve r(u - 1)
                            ReDim Preserve val01(vals.Length - 1)
                            ' bmin sorts the array it receives in place. Sorting a copy keeps vals
                            ' in the same index order as activadas.
                            Array.Copy(vals, val01, vals.Length)
                            Do While ii < u
                                r(ii) = bmin(val01)
                                ii = ii + 1
                            Loop
                        End If
                    Next
                    x = 0
                    Array.Clear(val01, 0, val01.Length - 1)
                    Array.Clear(vals, 0, vals.Length - 1)

                End If
            Next


            ListBox1.Items.Clear()
            For k = 0 To a.Length - 1
                If StrComp(a(k), Nothing) <> 0 Then ListBox1.Items.Add(a(k) & " [Minimo = " & r(k) & "]")
            Next
            CheckBox1.Enabled = True
            Call generar_salida(a.Length - 1)

            'para todas las variables = A.Length-1 | para todos los conjuntos de todas las variables presentes en las reglas = activadas01.Length-1
            ReDim Preserve finalpert(activadas01.Length - 1, universo)
            'Encuentra el minimo de r y la pertenencia de un conjunto en el rango definido de X
            For i = 0 To activadas01.Length - 1
                For k = 0 To s_npert.Length - 1
                    If StrComp(activadas01(i), s_npert(k)) = 0 Then
                        For j = 0 To universo
                            ' Each output set is clipped at its rule's strength, r(i).
                            finalpert(i, j) = cmin(s_pert(k, j), r(i))
                        Next
                    End If
                Next
            Next

            'toma el maximo de cada columna para obtener el rango de salida
            Dim cont() As Double
            Dim salida() As Double

            For i = 0 To finalpert.GetLength(1) - 1
                For k = 0 To finalpert.GetLength(0) - 1
                    ReDim Preserve cont(k)
                    cont(k) = finalpert(k, i)
                Next
                ReDim Preserve salida(i)
                ' Each output point takes the highest clipped membership over all rules. cont is
                ' rebuilt for every column, so the sort does not affect the next column.
                salida(i) = cmax(cont)
            Next

            PC2 = 0
            PC1 = 0
            PC = 0
            rnum = 0
            For x = 0 To salida.Length - 1
                PC2 = salida(x) * x
                PC1 = PC1 + PC2
                PC = PC + salida(x)
            Next

            ' Crisp output as a centroid over grid indexes: sum(salida(x)*x) / sum(salida(x)), plus
            ' rankmin, since index x stands for the value x + rankmin. For example, salida =
            ' {0, 0.5, 1} gives (0*0 + 0.5*1 + 1*2) / 1.5 ≈ 1.67 when rankmin is 0. When every
            ' salida value is 0, Double 0/0 gives NaN and raises no exception.
            rnum = PC1 / PC + rankmin

            Label4.Text = rnum
        Catch ex As Exception
            MsgBox("No existen variables y/o conjuntos configurados")
            Me.Close()
        End Try


    End Sub

    'Funciones para calcular el minimo y maximo de un conjunto de datos
    Function bmin(ByVal g() As Double) As Double
        ' Array.Sort reorders the caller's array, because ByVal passes only the array reference.
        Array.Sort(g)
        Return (g(0))
    End Function

    Function cmin(ByVal a As Double, ByVal b As Double) As Double
        If a <= b Then Return (a) Else Return (b)
    End Function
    Function cmax(ByVal g() As Double) As Double
        Array.Sort(g)
        Return (g(g.Length - 1))
    End Function


    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            ListBox2.Visible = True
        Else
            ListBox2.Visible = False
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
