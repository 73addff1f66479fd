Imports AxMSHierarchicalFlexGridLib

''' <summary>
''' The concretion of typed inputs, its range check, and the rules that fire.
''' </summary>
Public Class ConcrecionTests

    ''' <summary>
    ''' Each value is typed key by key through the key-press handler into column 3 of rows 1, 2 and
    ''' so on, because the grid does not edit a cell by itself; Clima reloads the system first.
    ''' </summary>
    Private Function Calcular(ByVal ParamArray valores() As String) As concrecion
        Clima()
        Dim forma As New concrecion
        forma.Show()
        For fila As Integer = 1 To valores.Length
            forma.AxMSHFlexGrid1.Row = fila
            forma.AxMSHFlexGrid1.Col = 3
            For Each tecla As Char In valores(fila - 1)
                Disparar(forma, "AxMSHFlexGrid1_KeyPressEvent", New DMSHFlexGridEvents_KeyPressEvent(AscW(tecla)))
            Next
        Next
        Return forma
    End Function

    <Fact> Sub Calcular_da_las_reglas_activadas_y_la_salida()
        Dim forma As concrecion = Calcular("2.5", "7.5")
        ' Row 1 shows the first input's name in column 1 and its range in column 2.
        Assert.Equal({"temperatura", "( 0 -- 10 )"}, {forma.AxMSHFlexGrid1.TextMatrix(1, 1), forma.AxMSHFlexGrid1.TextMatrix(1, 2)})
        forma.Button1.PerformClick()
        ' The values 2.5 and 7.5 fire four rules, each with Minimo 0.5.
        Assert.Equal({"IF  frio  AND  normal  THEN  medio [Minimo = 0.5]", "IF  frio  AND  humedo  THEN  poco [Minimo = 0.5]",
                      "IF  templado  AND  normal  THEN  medio [Minimo = 0.5]", "IF  templado  AND  humedo  THEN  poco [Minimo = 0.5]"},
                     forma.ListBox1.Items.Cast(Of String)())
        Assert.Equal("[(frio)(normal)]-[(0.5)(0.5)]", forma.ListBox2.Items(0))
        ' The third argument compares to 10 decimal places; 190/41 is about 4.634.
        Assert.Equal(190 / 41, Val(forma.Label4.Text), 10)
        ' The same output variable moved to 10 to 20, entered with a step under 1.
        Responder(Sub() varia(2, 1, "riego", 10, 20, 0.5, 3))
        For k As Int16 = 1 To 3
            conjt(1, 1, k, obj2(1, k).nombre, obj2(1, k).a + 10, obj2(1, k).b + 10, obj2(1, k).c + 10)
        Next
        ' No dialog appears for the moved range or the step of 0.5.
        Assert.Empty(Responder(Sub() forma.Button1.PerformClick()))
        Assert.Equal(190 / 41 + 10, Val(forma.Label4.Text), 10)
        forma.Close()
    End Sub

    <Fact> Sub Un_valor_fuera_de_rango_no_se_calcula()
        Dim forma As concrecion = Calcular("5", "11")
        ' The message names the refused input, and nothing is listed or computed.
        Assert.Equal({"El valor de la entrada 2 no es permitido"}, Responder(Sub() forma.Button1.PerformClick()))
        Assert.Equal(0, forma.ListBox1.Items.Count)
        Assert.Equal("", forma.Label4.Text)
        forma.Close()
    End Sub

    <Fact> Sub Sin_sistema_avisa_y_se_cierra()
        Dim ventana As New principal
        ' A system with no inputs and no outputs makes concrecion warn and dispose itself.
        Responder(Sub() ventana.NuevoMenu.PerformClick(), "vacio", "0", "0")
        Dim forma As New concrecion
        forma.Show()
        Assert.Equal({"No existen variables y/o conjuntos configurados"}, Responder(Sub() forma.Button1.PerformClick()))
        Assert.True(forma.IsDisposed)
    End Sub

    <Fact> Sub Una_regla_deshabilitada_no_se_activa()
        Clima()
        ' With rule 4 disabled, templado and seco fire only the rule giving mucho.
        cestado(4)
        Dim reglas() As String = Nothing
        Dim consecuentes() As String = Nothing
        u = 0
        act_rules({"templado", "seco"}, reglas, consecuentes)
        Assert.Equal({"mucho"}, consecuentes)
        Assert.Equal({"IF  templado  AND  seco  THEN  mucho"}, reglas)
        ' Each fired rule keeps its own minimum when a pair before it fires none.
        Dim forma As concrecion = Calcular("2", "7")
        ' Calcular reopens clima.txt before rule 1 is disabled here.
        cestado(1)
        forma.Button1.PerformClick()
        ' With 2 and 7, three rules fire at 0.4, and the frio and normal rule no longer shows.
        Assert.Equal({"IF  frio  AND  humedo  THEN  poco [Minimo = 0.4]", "IF  templado  AND  normal  THEN  medio [Minimo = 0.4]",
                      "IF  templado  AND  humedo  THEN  poco [Minimo = 0.4]"}, forma.ListBox1.Items.Cast(Of String)())
        forma.Close()
    End Sub

End Class
