<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Variables
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Tipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Numero As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NombreVariable As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Linf As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Lsup As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Paso As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Nconj As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NumeroConjunto As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NombreConjunto As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextA As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextB As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextC As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GuardarVariable As System.Windows.Forms.Button
    Friend WithEvents GuardarConjunto As System.Windows.Forms.Button
    Friend WithEvents Ver As System.Windows.Forms.Button
    Friend WithEvents Listo As System.Windows.Forms.Button
    Friend WithEvents ListaEntrada As System.Windows.Forms.ListBox
    Friend WithEvents ListaSalida As System.Windows.Forms.ListBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Tipo = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Numero = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.NombreVariable = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Linf = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Lsup = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Paso = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Nconj = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.NumeroConjunto = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.NombreConjunto = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextA = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextB = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextC = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.GuardarVariable = New System.Windows.Forms.Button
        Me.GuardarConjunto = New System.Windows.Forms.Button
        Me.Ver = New System.Windows.Forms.Button
        Me.Listo = New System.Windows.Forms.Button
        Me.ListaEntrada = New System.Windows.Forms.ListBox
        Me.ListaSalida = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 18)
        Me.Label1.Size = New System.Drawing.Size(130, 20)
        Me.Label1.Text = "Tipo"
        '
        'Tipo
        '
        Me.Tipo.Location = New System.Drawing.Point(150, 15)
        Me.Tipo.Name = "Tipo"
        Me.Tipo.Size = New System.Drawing.Size(120, 20)
        Me.Tipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tipo.Items.AddRange(New Object() {"Entrada", "Salida"})
        Me.Tipo.SelectedIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(15, 43)
        Me.Label2.Size = New System.Drawing.Size(130, 20)
        Me.Label2.Text = "Número de variable"
        '
        'Numero
        '
        Me.Numero.Location = New System.Drawing.Point(150, 40)
        Me.Numero.Name = "Numero"
        Me.Numero.Size = New System.Drawing.Size(120, 20)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(15, 68)
        Me.Label3.Size = New System.Drawing.Size(130, 20)
        Me.Label3.Text = "Nombre de la variable"
        '
        'NombreVariable
        '
        Me.NombreVariable.Location = New System.Drawing.Point(150, 65)
        Me.NombreVariable.Name = "NombreVariable"
        Me.NombreVariable.Size = New System.Drawing.Size(120, 20)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(15, 93)
        Me.Label4.Size = New System.Drawing.Size(130, 20)
        Me.Label4.Text = "Límite inferior"
        '
        'Linf
        '
        Me.Linf.Location = New System.Drawing.Point(150, 90)
        Me.Linf.Name = "Linf"
        Me.Linf.Size = New System.Drawing.Size(120, 20)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(15, 118)
        Me.Label5.Size = New System.Drawing.Size(130, 20)
        Me.Label5.Text = "Límite superior"
        '
        'Lsup
        '
        Me.Lsup.Location = New System.Drawing.Point(150, 115)
        Me.Lsup.Name = "Lsup"
        Me.Lsup.Size = New System.Drawing.Size(120, 20)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(15, 143)
        Me.Label6.Size = New System.Drawing.Size(130, 20)
        Me.Label6.Text = "Paso"
        '
        'Paso
        '
        Me.Paso.Location = New System.Drawing.Point(150, 140)
        Me.Paso.Name = "Paso"
        Me.Paso.Size = New System.Drawing.Size(120, 20)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(15, 168)
        Me.Label7.Size = New System.Drawing.Size(130, 20)
        Me.Label7.Text = "Número de conjuntos"
        '
        'Nconj
        '
        Me.Nconj.Location = New System.Drawing.Point(150, 165)
        Me.Nconj.Name = "Nconj"
        Me.Nconj.Size = New System.Drawing.Size(120, 20)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(15, 208)
        Me.Label8.Size = New System.Drawing.Size(130, 20)
        Me.Label8.Text = "Número de conjunto"
        '
        'NumeroConjunto
        '
        Me.NumeroConjunto.Location = New System.Drawing.Point(150, 205)
        Me.NumeroConjunto.Name = "NumeroConjunto"
        Me.NumeroConjunto.Size = New System.Drawing.Size(120, 20)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(15, 233)
        Me.Label9.Size = New System.Drawing.Size(130, 20)
        Me.Label9.Text = "Nombre del conjunto"
        '
        'NombreConjunto
        '
        Me.NombreConjunto.Location = New System.Drawing.Point(150, 230)
        Me.NombreConjunto.Name = "NombreConjunto"
        Me.NombreConjunto.Size = New System.Drawing.Size(120, 20)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(15, 258)
        Me.Label10.Size = New System.Drawing.Size(130, 20)
        Me.Label10.Text = "a"
        '
        'TextA
        '
        Me.TextA.Location = New System.Drawing.Point(150, 255)
        Me.TextA.Name = "TextA"
        Me.TextA.Size = New System.Drawing.Size(120, 20)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(15, 283)
        Me.Label11.Size = New System.Drawing.Size(130, 20)
        Me.Label11.Text = "b"
        '
        'TextB
        '
        Me.TextB.Location = New System.Drawing.Point(150, 280)
        Me.TextB.Name = "TextB"
        Me.TextB.Size = New System.Drawing.Size(120, 20)
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(15, 308)
        Me.Label12.Size = New System.Drawing.Size(130, 20)
        Me.Label12.Text = "c"
        '
        'TextC
        '
        Me.TextC.Location = New System.Drawing.Point(150, 305)
        Me.TextC.Name = "TextC"
        Me.TextC.Size = New System.Drawing.Size(120, 20)
        '
        'GuardarVariable
        '
        Me.GuardarVariable.Location = New System.Drawing.Point(290, 115)
        Me.GuardarVariable.Name = "GuardarVariable"
        Me.GuardarVariable.Size = New System.Drawing.Size(110, 25)
        Me.GuardarVariable.Text = "Guardar variable"
        '
        'GuardarConjunto
        '
        Me.GuardarConjunto.Location = New System.Drawing.Point(290, 250)
        Me.GuardarConjunto.Name = "GuardarConjunto"
        Me.GuardarConjunto.Size = New System.Drawing.Size(110, 25)
        Me.GuardarConjunto.Text = "Guardar conjunto"
        '
        'Ver
        '
        Me.Ver.Location = New System.Drawing.Point(290, 280)
        Me.Ver.Name = "Ver"
        Me.Ver.Size = New System.Drawing.Size(110, 25)
        Me.Ver.Text = "Ver"
        '
        'Listo
        '
        Me.Listo.Location = New System.Drawing.Point(525, 350)
        Me.Listo.Name = "Listo"
        Me.Listo.Size = New System.Drawing.Size(95, 25)
        Me.Listo.Text = "Listo"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(420, 15)
        Me.Label13.Size = New System.Drawing.Size(200, 20)
        Me.Label13.Text = "Conjuntos de la entrada"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(420, 185)
        Me.Label14.Size = New System.Drawing.Size(200, 20)
        Me.Label14.Text = "Conjuntos de la salida 1"
        '
        'ListaEntrada
        '
        Me.ListaEntrada.Location = New System.Drawing.Point(420, 35)
        Me.ListaEntrada.Name = "ListaEntrada"
        Me.ListaEntrada.Size = New System.Drawing.Size(200, 140)
        '
        'ListaSalida
        '
        Me.ListaSalida.Location = New System.Drawing.Point(420, 205)
        Me.ListaSalida.Name = "ListaSalida"
        Me.ListaSalida.Size = New System.Drawing.Size(200, 130)
        '
        'Variables
        '
        Me.CancelButton = Me.Listo
        Me.ClientSize = New System.Drawing.Size(640, 390)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Tipo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Numero)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.NombreVariable)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Linf)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Lsup)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Paso)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Nconj)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.NumeroConjunto)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.NombreConjunto)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextA)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextB)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TextC)
        Me.Controls.Add(Me.GuardarVariable)
        Me.Controls.Add(Me.GuardarConjunto)
        Me.Controls.Add(Me.Ver)
        Me.Controls.Add(Me.Listo)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.ListaEntrada)
        Me.Controls.Add(Me.ListaSalida)
        Me.Name = "Variables"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Variables y conjuntos"
        Me.ResumeLayout(False)

    End Sub

End Class
