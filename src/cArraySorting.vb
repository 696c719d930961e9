''' <summary>
''' Sorting of the rows of a 1-based two-dimensional array.
''' </summary>
Public Class cArraySorting

    ''' <summary>
    ''' Sorts rows 1 to n of arr in place by column sortCol, carrying columns 1 to nCols with
    ''' each row. order "descend" puts the largest first; any other order the smallest first.
    ''' Rows of equal value keep their order.
    ''' </summary>
    Public Sub MatrixSort(ByVal arr(,) As Double, ByVal n As Integer, ByVal order As String, ByVal nCols As Integer, ByVal sortCol As Integer)
        Dim descend As Boolean = (LCase(Trim(order)) = "descend")
        Dim row(nCols) As Double
        Dim i, j, k As Integer
        ' Insertion sort: each row is moved up past the rows it should precede.
        For i = 2 To n
            For k = 1 To nCols
                row(k) = arr(i, k)
            Next k
            j = i - 1
            Do While j >= 1
                If descend Then
                    If arr(j, sortCol) >= row(sortCol) Then Exit Do
                Else
                    If arr(j, sortCol) <= row(sortCol) Then Exit Do
                End If
                For k = 1 To nCols
                    arr(j + 1, k) = arr(j, k)
                Next k
                j = j - 1
            Loop
            For k = 1 To nCols
                arr(j + 1, k) = row(k)
            Next k
        Next i
    End Sub

End Class
