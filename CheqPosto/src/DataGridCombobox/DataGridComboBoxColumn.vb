Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Namespace DataGridCombobox
''' <summary>
''' A DataGrid column that keeps the ValueMember of ColumnComboBox in its cell and shows the
''' DisplayMember for it; a cell is edited by choosing in the combo. Read through the grid, a cell
''' gives the name shown.
''' </summary>
Public Class DataGridComboBoxColumn
    Inherits DataGridTextBoxColumn

    Public ColumnComboBox As New NoKeyUpCombo

    Public Sub New()
        ' A context of its own, so that the list given to DataSource fills the combo before it is
        ' placed on the grid.
        ColumnComboBox.BindingContext = New BindingContext()
        ColumnComboBox.DropDownStyle = ComboBoxStyle.DropDownList
        ColumnComboBox.Visible = False
    End Sub

    Protected Overloads Overrides Sub Edit(ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal bounds As System.Drawing.Rectangle, ByVal [readOnly] As Boolean, ByVal instantText As String, ByVal cellIsVisible As Boolean)
        MyBase.Edit(source, rowNum, bounds, [readOnly], instantText, cellIsVisible)
        If [readOnly] Or Not cellIsVisible Then
            Exit Sub
        End If
        ' The combo takes the place of the cell's text box.
        ColumnComboBox.Parent = Me.TextBox.Parent
        ColumnComboBox.Bounds = New System.Drawing.Rectangle(Me.TextBox.Left, Me.TextBox.Top, Me.TextBox.Width, ColumnComboBox.Height)
        ColumnComboBox.SelectedIndex = ColumnComboBox.FindStringExact(Me.TextBox.Text)
        Me.TextBox.Visible = False
        ColumnComboBox.Visible = True
        ColumnComboBox.BringToFront()
        ColumnComboBox.Focus()
    End Sub

    Protected Overrides Function Commit(ByVal dataSource As CurrencyManager, ByVal rowNum As Integer) As Boolean
        If ColumnComboBox.Visible Then
            ColumnComboBox.Visible = False
            If ColumnComboBox.SelectedIndex >= 0 Then
                MyBase.SetColumnValueAtRow(dataSource, rowNum, ColumnComboBox.SelectedValue)
            End If
        End If
        Return True
    End Function

    Protected Overrides Sub Abort(ByVal rowNum As Integer)
        ColumnComboBox.Visible = False
        MyBase.Abort(rowNum)
    End Sub

    ' The name for the code kept in the cell, or the cell as it is when no item has that code.
    Protected Overrides Function GetColumnValueAtRow(ByVal source As CurrencyManager, ByVal rowNum As Integer) As Object
        Dim xValor As Object = MyBase.GetColumnValueAtRow(source, rowNum)
        If Not IsDBNull(xValor) Then
            For Each xItem As DataRowView In CType(ColumnComboBox.DataSource, DataView)
                If xItem(ColumnComboBox.ValueMember) = xValor Then
                    Return xItem(ColumnComboBox.DisplayMember)
                End If
            Next
        End If
        Return xValor
    End Function
End Class
End Namespace
