''' <summary>
''' Sorts DataGridView rows by comparing cell text column by column, from column 0 through the
''' shared sortColIndex, and negates the result for descending order. Because sortColIndex is
''' Shared, every comparer uses the same last column, so it must be set before sorting.
''' </summary>
Public Class RowComparer
    Implements System.Collections.IComparer

    Private sortOrderModifier As Integer = 1
    Public Shared sortColIndex As Integer = -1

    Public Sub New(ByVal sortOrder As System.Windows.Forms.SortOrder)

        If sortOrder = System.Windows.Forms.SortOrder.Descending Then
            sortOrderModifier = -1
        ElseIf sortOrder = System.Windows.Forms.SortOrder.Ascending Then
            sortOrderModifier = 1
        End If

    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
                                                        Implements System.Collections.IComparer.Compare
        Dim r1 As DataGridViewRow = CType(x, DataGridViewRow)
        Dim r2 As DataGridViewRow = CType(y, DataGridViewRow)

        Dim CompareResult As Integer = 0

        ' The first nonzero string comparison decides the order. When sortColIndex is -1 the loop
        ' never runs and every pair compares equal.
        For i As Integer = 0 To sortColIndex

            If CompareResult <> 0 Then
                Exit For
            End If

            CompareResult = System.String.Compare(r1.Cells(i).Value.ToString(), _
                                                  r2.Cells(i).Value.ToString())
        Next i
        Return CompareResult * sortOrderModifier

    End Function
End Class
