''' <summary>
''' Holds a 9x9 sudoku board of GridSquare cells addressed 1 to 9, and on each cell keeps per-digit
''' flags that record which digits already appear among that cell's row, column and 3x3 box.
''' EnterItem updates these flags as each digit is placed, while RecalculateCandidates rebuilds them
''' for every empty cell from the placed numbers. ReadValues and CreateFileString convert the board
''' to and from an 81-character row-major digit string, where 0 marks an empty cell. The checking
''' functions read the board without changing it.
''' </summary>
Public Class SudokuGrid
    ''' <summary>
    ''' Upper bound 9 lets indexes 1 to 9 be used directly; row and column 0 stay unused.
    ''' </summary>
    Private GridCell(9, 9) As GridSquare
    ''' <summary>
    ''' Top-left row and column of each 3x3 box, indexed 0 to 8 by a cell's MiniSquare; box 4 starts
    ''' at {4,4}, so it spans rows and columns 4 to 6.
    ''' </summary>
    Private GridRefs(,) As Object = {{1, 1}, {1, 4}, {1, 7}, {4, 1}, {4, 4}, {4, 7}, {7, 1}, {7, 4}, {7, 7}}

    Sub New()
        For i As Integer = 1 To 9
            For j As Integer = 1 To 9
                GridCell(i, j) = New GridSquare(i, j)
            Next
        Next

    End Sub

    ''' <summary>
    ''' The setter is empty, so assigning through grid(r, c) changes nothing; cells are replaced
    ''' only by the constructor or ResetGrid.
    ''' </summary>
    Default Public Property Element(ByVal i As Integer, ByVal j As Integer) As GridSquare
        Get
            Return GridCell(i, j)
        End Get
        Set(ByVal value As GridSquare)

        End Set
    End Property

    ''' <summary>
    ''' Sets flag cellValue to 1 on every cell sharing the row, column or box, the cell itself
    ''' included. Flags are never cleared here, so overwriting a digit needs RecalculateCandidates
    ''' afterwards.
    ''' </summary>
    Public Sub EnterItem(ByVal row As Integer, ByVal col As Integer, ByVal cellValue As Integer)

        GridCell(row, col).Number = cellValue
        For i As Integer = 1 To 9
            GridCell(row, i).Value(cellValue) = 1
            GridCell(i, col).Value(cellValue) = 1
        Next
        For j As Integer = GridRefs(GridCell(row, col).MiniSquare, 0) To GridRefs(GridCell(row, col).MiniSquare, 0) + 2
            For k As Integer = GridRefs(GridCell(row, col).MiniSquare, 1) To (GridRefs(GridCell(row, col).MiniSquare, 1) + 2)
                GridCell(j, k).Value(cellValue) = 1
            Next
        Next
    End Sub

    Public Sub RecalculateCandidates()
        'recalculates candidates

        For i As Integer = 1 To 9
            For j As Integer = 1 To 9
                'for each cell in grid, check if candidates are available in row, column and mini square
                If GridCell(i, j).Number = 0 Then
                    ' Each digit's flag is cleared, then set to 1 if another cell in the row or
                    ' column, or any cell in the box, holds it; filled cells keep their flags.
                    For k As Integer = 1 To 9
                        GridCell(i, j).Value(k) = 0
                        For l As Integer = 1 To 9
                            'row check
                            If l <> j Then
                                If GridCell(i, l).Number = k Then
                                    GridCell(i, j).Value(k) = 1
                                End If
                            End If
                            'column check
                            If l <> i Then
                                If GridCell(l, j).Number = k Then
                                    GridCell(i, j).Value(k) = 1
                                End If
                            End If
                        Next
                        'check mini square
                        For p As Integer = GridRefs(GridCell(i, j).MiniSquare, 0) To GridRefs(GridCell(i, j).MiniSquare, 0) + 2
                            For q As Integer = GridRefs(GridCell(i, j).MiniSquare, 1) To (GridRefs(GridCell(i, j).MiniSquare, 1) + 2)
                                If GridCell(p, q).Number = k Then GridCell(i, j).Value(k) = 1
                            Next
                        Next
                    Next
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Replacing every GridSquare discards all numbers and flags at once.
    ''' </summary>
    Public Sub ResetGrid()
        'resets grid
        For i As Integer = 1 To 9
            For j As Integer = 1 To 9
                GridCell(i, j) = New GridSquare(i, j)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Fails on an empty cell with no candidates, or on a digit appearing twice in a row, column or
    ''' box; empty cells are never counted because k starts at 1.
    ''' </summary>
    Public Function IsConsistent() As Boolean
        Dim c As Integer

        'check for empty squares with no candidates
        For i As Integer = 1 To 9
            For j As Integer = 1 To 9
                If (GridCell(i, j).Number = 0) AndAlso (GridCell(i, j).NumCandidates = 0) Then Return False
            Next
        Next

        'check each number is only in each row/column/mini square once
        c = 0
        For k As Integer = 1 To 9
            'check rows
            For i As Integer = 1 To 9
                c = 0
                For j As Integer = 1 To 9
                    If GridCell(i, j).Number = k Then c += 1
                Next
                If c > 1 Then Return False
            Next
            'check columns
            For j As Integer = 1 To 9
                c = 0
                For i As Integer = 1 To 9
                    If GridCell(i, j).Number = k Then c += 1
                Next
                If c > 1 Then Return False
            Next
            'check mini squares
            For l As Integer = 0 To 8
                c = 0
                For i As Integer = CInt(GridRefs(l, 0)) To CInt(GridRefs(l, 0) + 2)
                    For j As Integer = CInt(GridRefs(l, 1)) To CInt((GridRefs(l, 1) + 2))
                        If GridCell(i, j).Number = k Then c += 1
                    Next
                Next
                If c > 1 Then Return False

            Next
        Next

        Return True
    End Function

    Public Function HasEmptySquareWithNoCandidates() As Boolean
        For i As Integer = 1 To 9
            For j As Integer = 1 To 9
                If (GridCell(i, j).Number = 0) AndAlso (GridCell(i, j).NumCandidates = 0) Then Return True
            Next
        Next
        Return False
    End Function

    ''' <summary>
    ''' Needs at least 81 digits in row-major order; a shorter string makes Substring throw, and a
    ''' non-digit fails the conversion. The grid is reset first, so all flags come from the digits
    ''' entered here.
    ''' </summary>
    Public Sub ReadValues(ByVal valueString As String)
        Dim Number As Integer
        Dim [char] As Integer
        Call ResetGrid()
        Number = 0
        [char] = 0
        For i As Integer = 1 To 9
            For j As Integer = 1 To 9
                Number = Int(valueString.Substring([char], 1))
                If Number <> 0 Then
                    EnterItem(i, j, Number)
                End If
                [char] += 1
            Next
        Next
    End Sub

    Function CreateFileString() As String
        Dim filestr As String = ""
        For i As Integer = 1 To 9
            For j As Integer = 1 To 9
                ' Str adds a leading space for non-negative numbers, which Trim removes, so each
                ' cell contributes one character.
                filestr &= Trim(Str(GridCell(i, j).Number))
            Next
        Next
        CreateFileString = filestr
    End Function

    ''' <summary>
    ''' Deletes each cell's digit from "123456789"; anything left means a digit is missing. A row
    ''' holding 1 to 8 plus a 0 leaves "9" and returns False.
    ''' </summary>
    Public Function GridComplete() As Boolean
        Dim tmpStr As String = "123456789"

        'rows
        For row As Integer = 1 To 9
            tmpStr = "123456789"
            For col As Integer = 1 To 9
                tmpStr = tmpStr.Replace(GridCell(row, col).Number.ToString, String.Empty)
            Next
            If tmpStr.Length > 0 Then Return False
        Next

        'columns
        For col As Integer = 1 To 9
            tmpStr = "123456789"
            For row As Integer = 1 To 9
                tmpStr = tmpStr.Replace(GridCell(row, col).Number.ToString, String.Empty)
            Next
            If tmpStr.Length > 0 Then Return False
        Next

        'mini squares
        For l As Integer = 0 To 8
            tmpStr = "123456789"
            For i As Integer = CInt(GridRefs(l, 0)) To CInt(GridRefs(l, 0) + 2)
                For j As Integer = CInt(GridRefs(l, 1)) To CInt((GridRefs(l, 1) + 2))
                    tmpStr = tmpStr.Replace(GridCell(i, j).Number.ToString, String.Empty)
                Next
            Next
            If tmpStr.Length > 0 Then Return False
        Next
        Return True
    End Function

End Class
