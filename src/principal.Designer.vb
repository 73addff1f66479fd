<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class principal
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ArchivoMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbrirMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuardarMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SistemaMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VariablesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReglasMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConcrecionMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepurarMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerReglasMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AntecedentesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsecuentesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeshabilitarMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ArchivoMenu = New System.Windows.Forms.ToolStripMenuItem("Archivo")
        Me.NuevoMenu = New System.Windows.Forms.ToolStripMenuItem("Nuevo")
        Me.AbrirMenu = New System.Windows.Forms.ToolStripMenuItem("Abrir")
        Me.GuardarMenu = New System.Windows.Forms.ToolStripMenuItem("Guardar")
        Me.SalirMenu = New System.Windows.Forms.ToolStripMenuItem("Salir")
        Me.SistemaMenu = New System.Windows.Forms.ToolStripMenuItem("Sistema")
        Me.VariablesMenu = New System.Windows.Forms.ToolStripMenuItem("Variables y conjuntos")
        Me.ReglasMenu = New System.Windows.Forms.ToolStripMenuItem("Reglas")
        Me.ConcrecionMenu = New System.Windows.Forms.ToolStripMenuItem("Concreción")
        Me.DepurarMenu = New System.Windows.Forms.ToolStripMenuItem("Depurar")
        Me.VerReglasMenu = New System.Windows.Forms.ToolStripMenuItem("Ver reglas")
        Me.AntecedentesMenu = New System.Windows.Forms.ToolStripMenuItem("Antecedentes iguales")
        Me.ConsecuentesMenu = New System.Windows.Forms.ToolStripMenuItem("Consecuentes repetidos")
        Me.DeshabilitarMenu = New System.Windows.Forms.ToolStripMenuItem("Deshabilitar regla")
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.ArchivoMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoMenu, Me.AbrirMenu, Me.GuardarMenu, Me.SalirMenu})
        Me.SistemaMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VariablesMenu, Me.ReglasMenu, Me.ConcrecionMenu})
        Me.DepurarMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerReglasMenu, Me.AntecedentesMenu, Me.ConsecuentesMenu, Me.DeshabilitarMenu})
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoMenu, Me.SistemaMenu, Me.DepurarMenu})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'ListBox1
        '
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.Name = "ListBox1"
        '
        'principal
        '
        Me.ClientSize = New System.Drawing.Size(600, 350)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "principal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Validador"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
