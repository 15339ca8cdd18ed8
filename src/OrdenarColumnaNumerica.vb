' Sorts DataGridView rows numerically by one column, converting both cells to Long and flipping
' the result for descending order.
Imports System
Imports System.Windows.Forms

Public Class OrdenarColumnaNumerica
    Implements System.Collections.IComparer
    ''' <summary>
    ''' Multiplies each comparison result: -1 reverses the order, and SortOrder.None keeps the
    ''' default of 1.
    ''' </summary>
    Private SortOrderModifier As Integer = 1
    Private Col As Integer = 0


    Public Sub New(ByVal sortOrder As System.Windows.Forms.SortOrder, ByVal columna As Integer)
        Me.Col = columna
        If (sortOrder = Windows.Forms.SortOrder.Descending) Then
            SortOrderModifier = -1
        ElseIf (sortOrder = Windows.Forms.SortOrder.Ascending) Then
            SortOrderModifier = 1
        End If
    End Sub

    ''' <summary>
    ''' For example, cells holding 3 and 10 give Sign(3 - 10) = -1, so x sorts first; descending
    ''' makes it 1.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim DataGridViewRow1 As DataGridViewRow = CType(x, DataGridViewRow)
        Dim DataGridViewRow2 As DataGridViewRow = CType(y, DataGridViewRow)

        ' Try to sort based on the contents of the cell in the current column. 
        Return System.Math.Sign((CType(DataGridViewRow1.Cells(Col).Value, Long) - CType(DataGridViewRow2.Cells(Col).Value, Long))) * SortOrderModifier
    End Function
End Class
