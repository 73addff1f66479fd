Imports AxMSHierarchicalFlexGridLib

''' <summary>
''' The rule base form on a loaded system: its grid, placing, refusing and deleting labels, and
''' saving the rows.
''' </summary>
Public Class ReglasTests

    ''' <summary>
    ''' The handler's name is built from the tree's own name, so one helper serves both the input
    ''' tree and the output tree.
    ''' </summary>
    Private Sub Colocar(ByVal forma As Reglas, ByVal nodo As TreeNode)
        nodo.TreeView.SelectedNode = nodo
        Disparar(forma, nodo.TreeView.Name & "_DoubleClick", EventArgs.Empty)
    End Sub

    <Fact> Sub Reglas_arma_la_rejilla_y_guarda_las_filas()
        Clima()
        Dim forma As New Reglas
        forma.Show()
        Dim rejilla As AxMSHFlexGrid = forma.AxMSHFlexGrid1
        ' Row 0 is the header; the rest are rule rows.
        Assert.Equal(10, rejilla.Rows)
        ' Column 0 numbers the rule, columns 1, 3 and 5 hold IF, AND and THEN, and the slots
        ' between them wait for labels.
        Assert.Equal({"REGLAS", "1", "IF", "", "AND", "", "THEN", ""}, {rejilla.TextMatrix(0, 0), rejilla.TextMatrix(1, 0), rejilla.TextMatrix(1, 1), rejilla.TextMatrix(1, 2), rejilla.TextMatrix(1, 3), rejilla.TextMatrix(1, 4), rejilla.TextMatrix(1, 5), rejilla.TextMatrix(1, 6)})
        ' The three placements give templado, seco and mucho, as the saved rule shows.
        Colocar(forma, forma.TreeView1.Nodes(0).Nodes(1))
        Colocar(forma, forma.TreeView1.Nodes(1).Nodes(0))
        Colocar(forma, forma.TreeView2.Nodes(0).Nodes(2))
        ' Saving builds one rule, from the only row that was filled.
        Disparar(forma, "LinkLabel1_LinkClicked", New LinkLabelLinkClickedEventArgs(forma.LinkLabel1.Links(0)))
        Assert.Single(rules)
        Assert.Equal({"templado", "seco", Nothing}, rules(0).antecedentes)
        Assert.Equal({"mucho"}, rules(0).consecuentes)
        forma.Button2.PerformClick()
        Assert.True(forma.IsDisposed)
    End Sub

    <Fact> Sub Reglas_rechaza_variables_y_borra_etiquetas()
        Clima()
        Dim forma As New Reglas
        forma.Show()
        Dim rejilla As AxMSHFlexGrid = forma.AxMSHFlexGrid1
        forma.TreeView1.SelectedNode = forma.TreeView1.Nodes(0)
        ' A variable node is refused with a message and leaves the cell empty.
        Assert.Equal({"La etiqueta no es valida en la base de reglas"}, Responder(Sub() Disparar(forma, "TreeView1_DoubleClick", EventArgs.Empty)))
        Assert.Equal("", rejilla.TextMatrix(1, 2))
        Colocar(forma, forma.TreeView1.Nodes(0).Nodes(0))
        rejilla.Row = 1
        rejilla.Col = 1
        ' A keyword cell shows no dialog on a double click.
        Assert.Empty(Responder(Sub() Disparar(forma, "AxMSHFlexGrid1_DblClick", EventArgs.Empty)))
        rejilla.Col = 2
        ' A label cell asks once for confirmation, after which the label is gone.
        Assert.Single(Responder(Sub() Disparar(forma, "AxMSHFlexGrid1_DblClick", EventArgs.Empty)))
        Assert.Equal("", rejilla.TextMatrix(1, 2))
        Colocar(forma, forma.TreeView1.Nodes(0).Nodes(0))
        ' Key code 8 drops the last letter, turning frio into fri; key code 127 then empties the
        ' cell.
        Disparar(forma, "AxMSHFlexGrid1_KeyUpEvent", New DMSHFlexGridEvents_KeyUpEvent(8))
        Assert.Equal("fri", rejilla.TextMatrix(1, 2))
        Disparar(forma, "AxMSHFlexGrid1_KeyUpEvent", New DMSHFlexGridEvents_KeyUpEvent(127))
        Assert.Equal("", rejilla.TextMatrix(1, 2))
        forma.Close()
    End Sub

    <Fact> Sub Reglas_sin_sistema_avisa_y_se_cierra()
        Dim ventana As New principal
        Responder(Sub() ventana.NuevoMenu.PerformClick(), "vacio", "2", "1")
        Dim forma As New Reglas
        ' The warning comes during Show, and the form never becomes visible.
        Assert.Equal({"No se pueden construir las reglas, no existen variables o conjuntos configurados en el sistema"}, Responder(Sub() forma.Show()))
        Assert.False(forma.Visible)
    End Sub

End Class
