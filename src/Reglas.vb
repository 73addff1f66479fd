' Builds a rule editor for a fuzzy system from shared variable data. On load it lists the input
' variables and their sets in TreeView1, the output ones in TreeView2, and lays out a grid with
' one row per combination of input sets, with IF, AND and THEN already placed. Double-clicking a
' set label writes it into the grid's first empty cell, and the grid's own handlers clear cells.
' The link handler reads each row back, splitting its labels into antecedents and consequents, and
' passes them to guardar_rules.
Option Strict Off
Option Explicit On
Public Class Reglas
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
#End Region

    Private Sub Reglas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Any exception while building the trees or grid, such as variables or sets not yet
            ' configured, lands in the Catch, which shows a message and closes the form.
            Dim X, i As Short
            Dim nodo As Windows.Forms.TreeNode
            'adicionar las variables linguisticas de salida
            For X = 1 To input
                nodo = TreeView1.Nodes.Add(nombent(X))
                For i = 1 To vinput(X, 4)
                    nodo.Nodes.Add(obj(X, i).nombre)
                Next i

            Next X
            For X = 1 To output
                nodo = TreeView2.Nodes.Add(nombsal(X))
                For i = 1 To voutput(X, 4)
                    nodo.Nodes.Add(obj2(X, i).nombre)
                Next i

            Next X

            TreeView1.ExpandAll()
            TreeView2.ExpandAll()
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' configuración del grid de reglas
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Dim totales As Integer = 1
            For X = 1 To input
                totales *= vinput(X, 4)
            Next X
            AxMSHFlexGrid1.Rows = totales + 1
            ' Column 0 holds the rule number and column 1 holds IF; labels go in even columns and
            ' keywords in the odd columns between them. With 2 inputs and 2 outputs this gives 9
            ' columns: labels in 2, 4, 6 and 8, AND in 3, THEN in 5, and AND in 7.
            AxMSHFlexGrid1.Cols(0) = input + input - 1 + (output) + output - 1 + 3
            AxMSHFlexGrid1.TextArray(0) = "REGLAS"
            Dim fil, ent As Short
            For fil = 1 To totales
                AxMSHFlexGrid1.TextMatrix(fil, 0) = CStr(fil)
                AxMSHFlexGrid1.TextMatrix(fil, 1) = "IF"
                For ent = 1 To input - 1
                    ' 2*ent+1 places each AND after an antecedent, so for ent = 1 it goes in
                    ' column 3.
                    AxMSHFlexGrid1.TextMatrix(fil, ent + 2 + ent - 1) = "AND"
                Next ent
                AxMSHFlexGrid1.TextMatrix(fil, input + input - 1 + 2) = "THEN"
                For ent = 1 To output - 1
                    AxMSHFlexGrid1.TextMatrix(fil, ent + 2 + ent - 1 + (input + input - 1 + 1)) = "AND"
                Next ent
            Next fil

        Catch ex As Exception
            MsgBox("No se pueden construir las reglas, no existen variables o conjuntos configurados en el sistema", )
            Me.Close()
        End Try
    End Sub

    Private Sub TreeView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.DoubleClick
        Dim x, z As Integer
        Dim nodo As Windows.Forms.TreeNode
        nodo = TreeView1.SelectedNode
        ' For a top-level form Parent is Nothing, so this rejects root nodes, which are variable
        ' names, and accepts only set labels.
        If nodo.Parent Is Parent Then
            MsgBox("La etiqueta no es valida en la base de reglas")
            Exit Sub
        End If
        ' Cells are scanned row by row from column 1, so the label fills the next open slot in
        ' reading order because the keyword cells are never empty.
        For x = 1 To AxMSHFlexGrid1.Rows - 1

            For z = 1 To AxMSHFlexGrid1.Cols(0) - 1
                If AxMSHFlexGrid1.TextMatrix(x, z) = "" Then
                    AxMSHFlexGrid1.TextMatrix(x, z) = nodo.Text
                    Exit Sub
                End If
            Next z


        Next x
    End Sub

    Private Sub TreeView2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView2.DoubleClick
        Dim x, z As Integer
        Dim nodo As Windows.Forms.TreeNode
        nodo = TreeView2.SelectedNode
        ' Same as TreeView1: output set labels also go into the first empty cell found, whatever
        ' its position in the row.
        If nodo.Parent Is Parent Then
            MsgBox("La etiqueta no es valida en la base de reglas")
            Exit Sub
        End If
        For x = 1 To AxMSHFlexGrid1.Rows - 1

            For z = 1 To AxMSHFlexGrid1.Cols(0) - 1
                If AxMSHFlexGrid1.TextMatrix(x, z) = "" Then
                    AxMSHFlexGrid1.TextMatrix(x, z) = nodo.Text
                    Exit Sub
                End If
            Next z


        Next x
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, _
      ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
      Handles LinkLabel1.LinkClicked
        ' Any exception ends the save with a message, and the rows after it are not saved.
        Try
            Dim antecedentes() As String
            Dim consecuentes() As String
            Dim fil, col, cont_ant, cont_consec, cont_rule, cont_guardadas As Short
            cont_ant = 0
            cont_consec = 0
            cont_rule = 1
            cont_guardadas = 0
            ' Stepping by 2 from column 2 reads only the label cells. The first input of them per
            ' row are antecedents and the rest are consequents: with 2 inputs and 1 output,
            ' columns 2 and 4 are antecedents and column 6 is the consequent.
            For fil = 1 To AxMSHFlexGrid1.Rows - 1
                For col = 2 To AxMSHFlexGrid1.Cols(0) - 1 Step 2
                    If cont_rule <= input Then
                        ReDim Preserve antecedentes(cont_ant)
                        antecedentes(cont_ant) = AxMSHFlexGrid1.TextMatrix(fil, col)
                        cont_ant += 1
                        cont_rule += 1
                    Else
                        ReDim Preserve consecuentes(cont_consec)
                        consecuentes(cont_consec) = AxMSHFlexGrid1.TextMatrix(fil, col)
                        cont_consec += 1
                    End If
                Next col
                ' The counters are reset for each row, so every row starts its arrays at index 0.
                cont_rule = 1
                cont_ant = 0
                cont_consec = 0
                ' Rows whose first consequent is empty are skipped. cont_guardadas counts only
                ' saved rows, so rules are passed with consecutive indices starting at 0.
                If consecuentes(0) <> "" Then
                    guardar_rules(cont_guardadas, antecedentes, consecuentes)
                    cont_guardadas += 1
                End If
                ' The arrays are cleared so that ReDim Preserve on the next row starts from empty.
                antecedentes = Nothing
                consecuentes = Nothing
            Next fil
        Catch ex As Exception
            MsgBox("No se pudo guardar la base de reglas")
        End Try

    End Sub

    Private Sub AxMSHFlexGrid1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxMSHFlexGrid1.DblClick
        Dim fila As Integer
        Dim colum As Integer
        Dim borrar As New msg_borrar
        fila = AxMSHFlexGrid1.Row
        colum = AxMSHFlexGrid1.Col
        ' resp is reset before the dialog, so only an answer given during this dialog can clear
        ' the cell.
        resp = 0
        ' Header cells, rule numbers, keyword cells and empty cells jump straight to the label
        ' without asking, so only set labels can be deleted here.
        If fila = 0 Then GoTo nada
        If colum = 0 Then GoTo nada
        If AxMSHFlexGrid1.Text = "IF" Then GoTo nada
        If AxMSHFlexGrid1.Text = "AND" Then GoTo nada
        If AxMSHFlexGrid1.Text = "THEN" Then GoTo nada
        If AxMSHFlexGrid1.Text = "" Then GoTo nada
        AxMSHFlexGrid1.CellBackColor = Color.Fuchsia
        borrar.StartPosition = FormStartPosition.CenterScreen
        borrar.ShowDialog()
        ' The label is cleared only when resp is 1 after the dialog closes.
        If resp = 1 Then
            AxMSHFlexGrid1.Text = ""
        End If
' Every path ends here, so the highlight is removed and the dialog is disposed whether or not
' anything was deleted.
nada:
        AxMSHFlexGrid1.CellBackColor = Color.White
        borrar.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Key code 127 or Delete clears the current cell and Backspace removes its last character;
    ''' other keys are ignored.
    ''' </summary>
    Private Sub AxMSHFlexGrid1_KeyUpEvent(ByVal sender As Object, ByVal e As AxMSHierarchicalFlexGridLib.DMSHFlexGridEvents_KeyUpEvent) Handles AxMSHFlexGrid1.KeyUpEvent
        Select Case e.keyCode
            Case 127, Keys.Delete
                AxMSHFlexGrid1.Text = ""
            Case Keys.Back
                If Len(AxMSHFlexGrid1.Text) > 0 Then
                    AxMSHFlexGrid1.Text = Strings.Left(AxMSHFlexGrid1.Text, Len(AxMSHFlexGrid1.Text) - 1)
                End If
        End Select
    End Sub

End Class
