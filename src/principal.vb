''' <summary>
''' Ventana principal: sus menus llevan a cada tarea del sistema.
''' </summary>
Public Class principal
    ' The search that filled the list, so that Deshabilitar regla can list its rules again.
    Private busqueda As ToolStripMenuItem

    ''' <summary>
    ''' Starts an empty system, so that varia and conjt size their arrays afresh.
    ''' </summary>
    Private Sub NuevoMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoMenu.Click
        ' Val turns a non-numeric or cancelled answer into 0, so a system can start with no inputs
        ' or outputs; concrecion then reports that nothing is configured and closes itself.
        namec = InputBox("Nombre del caso de estudio", "Nuevo sistema")
        input = Val(InputBox("Número de variables de entrada", "Nuevo sistema"))
        output = Val(InputBox("Número de variables de salida", "Nuevo sistema"))
        ' Every array of the old system is dropped; as the tests read them, vinput keeps each
        ' input's lower limit, upper limit, step and set count in columns 1 to 4, and obj and obj2
        ' keep the sets by variable and set number.
        vinput = Nothing
        voutput = Nothing
        nombent = Nothing
        nombsal = Nothing
        obj = Nothing
        obj2 = Nothing
        rules = Nothing
        ListBox1.Items.Clear()
        Me.Text = "Validador - " & namec
    End Sub

    Private Sub AbrirMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirMenu.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            abrir_sistema(OpenFileDialog1.FileName)
            ListBox1.Items.Clear()
            ' The title is built after abrir_sistema because that call sets namec to the case name
            ' stored in the file.
            Me.Text = "Validador - " & namec
        End If
    End Sub

    Private Sub GuardarMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarMenu.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then guardar_sistema(SaveFileDialog1.FileName)
    End Sub

    Private Sub SalirMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirMenu.Click
        Me.Close()
    End Sub

    Private Sub VariablesMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VariablesMenu.Click
        ' Using disposes the dialog once it closes, so each opening builds a new form that reads
        ' the current system.
        Using forma As New Variables
            forma.ShowDialog()
        End Using
    End Sub

    Private Sub ReglasMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReglasMenu.Click
        Using forma As New Reglas
            forma.ShowDialog()
        End Using
    End Sub

    Private Sub ConcrecionMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConcrecionMenu.Click
        Using forma As New concrecion
            forma.ShowDialog()
        End Using
    End Sub

    Private Sub VerReglasMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerReglasMenu.Click
        ' busqueda is cleared so Deshabilitar regla refuses a line of this plain list, which has
        ' no column in rc2; rg is cleared so an empty result shows nothing instead of the previous
        ' list.
        busqueda = Nothing
        rg = Nothing
        b_reglas()
        ListBox1.Items.Clear()
        If Not rg Is Nothing Then ListBox1.Items.AddRange(rg)
    End Sub

    ''' <summary>
    ''' Lists the rules found by bcontraant or bcontracons; rc2(1, n) keeps the index of line n.
    ''' </summary>
    Private Sub Depurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AntecedentesMenu.Click, ConsecuentesMenu.Click
        ' The menu item is kept so Deshabilitar regla can click it again and refresh the same
        ' search.
        busqueda = sender
        rc2 = Nothing
        If sender Is AntecedentesMenu Then bcontraant(rc2) Else bcontracons(rc2)
        ListBox1.Items.Clear()
        If Not rc2 Is Nothing Then
            ' Row 0 of each column holds the shown text and row 1 the rule's index as text, so
            ' list position n maps to column n.
            For n As Integer = 0 To rc2.GetUpperBound(1)
                ListBox1.Items.Add(rc2(0, n))
            Next
        End If
    End Sub

    Private Sub DeshabilitarMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeshabilitarMenu.Click
        If busqueda Is Nothing Or ListBox1.SelectedIndex < 0 Then
            MsgBox("Seleccione una regla de Antecedentes iguales o de Consecuentes repetidos")
            Exit Sub
        End If
        ' For example, with rules 7 and 8 of clima.txt sharing antecedents, disabling 7 and
        ' rerunning the search leaves no pair, and the list empties.
        cestado(rc2(1, ListBox1.SelectedIndex))
        busqueda.PerformClick()
    End Sub

End Class
