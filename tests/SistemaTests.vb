''' <summary>
''' The main window's jobs: new system, variables and sets, save and open, show and debug rules.
''' </summary>
Public Class SistemaTests

    <Fact> Sub Nuevo_pide_el_caso_y_empieza_vacio()
        Clima()
        Dim ventana As New principal
        Responder(Sub() ventana.NuevoMenu.PerformClick(), "riego", "2", "1")
        Assert.Equal("riego", namec)
        Assert.Equal(2, input)
        Assert.Equal(1, output)
        Assert.Null(obj)
        Assert.Null(rules)
    End Sub

    <Fact> Sub Variables_y_conjuntos_se_guardan_y_se_ven()
        Dim ventana As New principal
        Responder(Sub() ventana.NuevoMenu.PerformClick(), "riego", "2", "1")
        Dim forma As New Variables
        forma.Show()
        forma.Numero.Text = "2"
        forma.NombreVariable.Text = "humedad"
        forma.Linf.Text = "0"
        forma.Lsup.Text = "10"
        forma.Paso.Text = "1"
        forma.Nconj.Text = "2"
        Dim vistos = Responder(Sub() forma.GuardarVariable.PerformClick())
        Assert.Equal({"Variable guardada satisfactoriamente"}, vistos)
        Assert.Equal("humedad", nombent(2))
        Assert.Equal({0.0, 10, 1, 2}, {vinput(2, 1), vinput(2, 2), vinput(2, 3), vinput(2, 4)})
        forma.Tipo.SelectedIndex = 1
        forma.Numero.Text = "1"
        forma.Nconj.Text = "1"
        Responder(Sub() forma.GuardarVariable.PerformClick())
        forma.NumeroConjunto.Text = "1"
        forma.NombreConjunto.Text = "poco"
        forma.TextA.Text = "0"
        forma.TextB.Text = "2.5"
        forma.TextC.Text = "5"
        forma.GuardarConjunto.PerformClick()
        forma.Tipo.SelectedIndex = 0
        forma.Numero.Text = "2"
        For Each conjunto In {"1 seco 0 0 5", "2 humedo 5 10 10"}
            Dim partes() As String = conjunto.Split(" "c)
            forma.NumeroConjunto.Text = partes(0)
            forma.NombreConjunto.Text = partes(1)
            forma.TextA.Text = partes(2)
            forma.TextB.Text = partes(3)
            forma.TextC.Text = partes(4)
            forma.GuardarConjunto.PerformClick()
        Next
        forma.Ver.PerformClick()
        Assert.Equal({"seco (0,0,5)", "humedo (5,10,10)"}, forma.ListaEntrada.Items.Cast(Of String)())
        Assert.Equal({"poco (0,2.5,5)"}, forma.ListaSalida.Items.Cast(Of String)())
        forma.Close()
    End Sub

    ''' <summary>
    ''' Archivo, Guardar and Abrir hand the chosen path to these two (Mono's file dialog is not
    ''' driven from a test); a disabled rule keeps its state, and the file opens over a system
    ''' of another size.
    ''' </summary>
    <Fact> Sub Guardar_y_abrir_devuelven_el_mismo_sistema()
        Dim original As String = IO.File.ReadAllText(Clima())
        cestado(3)
        Dim ruta As String = IO.Path.GetTempFileName()
        guardar_sistema(ruta)
        Dim ventana As New principal
        Responder(Sub() ventana.NuevoMenu.PerformClick(), "otro", "1", "1")
        conjt(0, 1, 1, "bajo", 0, 0, 10)
        abrir_sistema(ruta)
        Assert.Equal("clima", namec)
        Assert.Equal(0, rules(3).estado)
        Assert.Equal(5.0, obj(2, 3).a)
        guardar_sistema(ruta)
        Dim regla3 As String = "templado" & vbLf & "seco" & vbLf & "mucho" & vbLf
        Assert.Equal(original.Replace(regla3 & "1", regla3 & "0"), IO.File.ReadAllText(ruta).Replace(vbCrLf, vbLf))
        IO.File.Delete(ruta)
    End Sub

    <Fact> Sub Ver_reglas_lista_las_activas()
        Clima()
        Dim ventana As New principal
        ventana.VerReglasMenu.PerformClick()
        Assert.Equal(9, ventana.ListBox1.Items.Count)
        Assert.Equal("IF  frio  AND  seco  THEN  mucho", ventana.ListBox1.Items(0))
    End Sub

    ''' <summary>
    ''' Rules 7 and 8 of clima.txt share "caliente AND normal"; disabling one clears the finding,
    ''' and the disabled rule no longer shows.
    ''' </summary>
    <Fact> Sub Depurar_encuentra_y_deshabilita_reglas()
        Clima()
        Dim ventana As New principal
        ventana.AntecedentesMenu.PerformClick()
        Assert.Equal(2, ventana.ListBox1.Items.Count)
        Assert.Equal({"7", "8"}, {rc2(1, 0), rc2(1, 1)})
        ventana.ListBox1.SelectedIndex = 0
        ventana.DeshabilitarMenu.PerformClick()
        Assert.Equal(0, ventana.ListBox1.Items.Count)
        Assert.Equal(0, rules(7).estado)
        ventana.ConsecuentesMenu.PerformClick()
        ' medio is left in two active rules, mucho in four, poco in two.
        Assert.Equal(8, ventana.ListBox1.Items.Count)
        ventana.VerReglasMenu.PerformClick()
        Assert.DoesNotContain("IF  caliente  AND  normal  THEN  medio", ventana.ListBox1.Items.Cast(Of String)())
    End Sub

End Class
