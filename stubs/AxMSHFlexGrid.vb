' Stand-in for the ActiveX MSHFlexGrid's interop assembly (AxMSHierarchicalFlexGridLib, the root
' namespace of this project), which needs COM. It keeps only the members that Validador's forms
' call, on top of a DataGridView: row 0 and column 0 are the fixed header cells, a click makes a
' cell current, and typing does not edit a cell by itself; the forms' key handlers do that.
Imports System.Drawing
Imports System.Windows.Forms

Public Class DMSHFlexGridEvents_KeyUpEvent
    Public keyCode As Short
    Public Sub New(ByVal keyCode As Short)
        Me.keyCode = keyCode
    End Sub
End Class

Public Class DMSHFlexGridEvents_KeyPressEvent
    Public keyAscii As Short
    Public Sub New(ByVal keyAscii As Short)
        Me.keyAscii = keyAscii
    End Sub
End Class

Public Class AxMSHFlexGrid
    Inherits DataGridView

    Public Event DblClick As EventHandler
    Public Event KeyUpEvent(ByVal sender As Object, ByVal e As DMSHFlexGridEvents_KeyUpEvent)
    Public Event KeyPressEvent(ByVal sender As Object, ByVal e As DMSHFlexGridEvents_KeyPressEvent)

    Public Sub New()
        ColumnHeadersVisible = False
        RowHeadersVisible = False
        AllowUserToAddRows = False
        Me.ReadOnly = True
        MultiSelect = False
        SelectionMode = DataGridViewSelectionMode.CellSelect
        Cols(0) = 2
        Rows = 2
    End Sub

    ' The control's saved state of the ActiveX grid; accepted and not read.
    Public Property OcxState As AxHost.State

    Public Shadows Property Rows As Integer
        Get
            Return RowCount
        End Get
        Set(ByVal value As Integer)
            RowCount = value
            Fijos()
        End Set
    End Property

    Public Property Cols(ByVal band As Integer) As Integer
        Get
            Return ColumnCount
        End Get
        Set(ByVal value As Integer)
            ColumnCount = value
            Fijos()
        End Set
    End Property

    Public Property TextMatrix(ByVal row As Integer, ByVal col As Integer) As String
        Get
            Return Convert.ToString(Item(col, row).Value)
        End Get
        Set(ByVal value As String)
            Item(col, row).Value = value
        End Set
    End Property

    ' Cells numbered row by row over the columns.
    Public Property TextArray(ByVal index As Integer) As String
        Get
            Return TextMatrix(index \ ColumnCount, index Mod ColumnCount)
        End Get
        Set(ByVal value As String)
            TextMatrix(index \ ColumnCount, index Mod ColumnCount) = value
        End Set
    End Property

    ' Widths in twips, 15 to a pixel.
    Public Property ColWidth(ByVal col As Integer, ByVal band As Integer) As Integer
        Get
            Return Columns(col).Width * 15
        End Get
        Set(ByVal value As Integer)
            Columns(col).Width = value \ 15
        End Set
    End Property

    Public Property Row As Integer
        Get
            Return CurrentCellAddress.Y
        End Get
        Set(ByVal value As Integer)
            CurrentCell = Item(Math.Max(Col, 0), value)
        End Set
    End Property

    Public Property Col As Integer
        Get
            Return CurrentCellAddress.X
        End Get
        Set(ByVal value As Integer)
            CurrentCell = Item(value, Math.Max(Row, 0))
        End Set
    End Property

    ' Text and background of the current cell.
    Public Shadows Property Text As String
        Get
            Return TextMatrix(Row, Col)
        End Get
        Set(ByVal value As String)
            TextMatrix(Row, Col) = value
        End Set
    End Property

    Public Property CellBackColor As Color
        Get
            Return CurrentCell.Style.BackColor
        End Get
        Set(ByVal value As Color)
            CurrentCell.Style.BackColor = value
        End Set
    End Property

    ' Row 0 and column 0 look like the grid's fixed cells.
    Private Sub Fijos()
        If RowCount > 0 Then MyBase.Rows(0).DefaultCellStyle.BackColor = SystemColors.Control
        If ColumnCount > 0 Then Columns(0).DefaultCellStyle.BackColor = SystemColors.Control
    End Sub

    Protected Overrides Sub OnCellMouseDoubleClick(ByVal e As DataGridViewCellMouseEventArgs)
        MyBase.OnCellMouseDoubleClick(e)
        If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then
            CurrentCell = Item(e.ColumnIndex, e.RowIndex)
            RaiseEvent DblClick(Me, EventArgs.Empty)
        End If
    End Sub

    Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs)
        MyBase.OnKeyUp(e)
        RaiseEvent KeyUpEvent(Me, New DMSHFlexGridEvents_KeyUpEvent(CShort(e.KeyCode)))
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        RaiseEvent KeyPressEvent(Me, New DMSHFlexGridEvents_KeyPressEvent(CShort(AscW(e.KeyChar))))
    End Sub
End Class
