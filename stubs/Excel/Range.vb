' Stand-in for Excel (Microsoft.Office.Interop.Excel), used only to run this program without it:
' a rectangle of cells on a worksheet. Values go to the worksheet's cells; formats are only
' properties of the Range object and change nothing in the text the worksheet writes.
Option Strict On

Namespace Global.Microsoft.Office.Interop.Excel

    Public Class Range
        Friend ReadOnly Sheet As Worksheet
        Friend ReadOnly Row1, Col1, Row2, Col2 As Integer

        Friend Sub New(ByVal sheet As Worksheet, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
            Me.Sheet = sheet
            Me.Row1 = row1
            Me.Col1 = col1
            Me.Row2 = row2
            Me.Col2 = col2
        End Sub

        ''' <summary>
        ''' Item(row, column), both from 1 and relative to this range, is that one cell (a Range);
        ''' Item(n) counts cells across then down. Assigning stores the value in that cell
        ''' (a Range assigned gives its Value).
        ''' </summary>
        Default Public Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Object
            Get
                Dim r, c As Integer
                Locate(RowIndex, ColumnIndex, r, c)
                Return New Range(Sheet, r, c, r, c)
            End Get
            Set(ByVal v As Object)
                Dim r, c As Integer
                Locate(RowIndex, ColumnIndex, r, c)
                Dim other As Range = TryCast(v, Range)
                If other IsNot Nothing Then v = other.Value
                Sheet.SetValue(r, c, v)
            End Set
        End Property

        Private Sub Locate(ByVal rowIndex As Object, ByVal columnIndex As Object, ByRef r As Integer, ByRef c As Integer)
            If columnIndex Is Nothing OrElse TypeOf columnIndex Is System.Reflection.Missing Then
                Dim width As Integer = Col2 - Col1 + 1
                Dim n As Integer = Convert.ToInt32(rowIndex) - 1
                r = Row1 + n \ width
                c = Col1 + n Mod width
            Else
                r = Row1 + Convert.ToInt32(rowIndex) - 1
                c = Col1 + Convert.ToInt32(columnIndex) - 1
            End If
            If r < 1 OrElse r > Worksheet.MaxRows OrElse c < 1 OrElse c > Worksheet.MaxColumns Then
                Throw New ArgumentOutOfRangeException("RowIndex", "Cell (" & r.ToString() & ", " & c.ToString() & ") is outside the worksheet.")
            End If
        End Sub

        ''' <summary>One cell: its value (Nothing when empty). Several: an array (1 To rows, 1 To columns).
        ''' Setting gives every cell of the range that value.</summary>
        Public Property Value() As Object
            Get
                If Row1 = Row2 AndAlso Col1 = Col2 Then Return Sheet.GetValue(Row1, Col1)
                Dim arr As Array = Array.CreateInstance(GetType(Object), New Integer() {Row2 - Row1 + 1, Col2 - Col1 + 1}, New Integer() {1, 1})
                For r As Integer = Row1 To Row2
                    For c As Integer = Col1 To Col2
                        arr.SetValue(Sheet.GetValue(r, c), r - Row1 + 1, c - Col1 + 1)
                    Next
                Next
                Return arr
            End Get
            Set(ByVal v As Object)
                For r As Integer = Row1 To Row2
                    For c As Integer = Col1 To Col2
                        Sheet.SetValue(r, c, v)
                    Next
                Next
            End Set
        End Property

        Public Property Value2() As Object
            Get
                Return Value
            End Get
            Set(ByVal v As Object)
                Value = v
            End Set
        End Property

        ''' <summary>The whole columns of this range.</summary>
        Public ReadOnly Property EntireColumn() As Range
            Get
                Return New Range(Sheet, 1, Col1, Worksheet.MaxRows, Col2)
            End Get
        End Property

        ''' <summary>Column widths do not exist in the text output, so this does nothing.</summary>
        Public Function AutoFit() As Object
            Return Nothing
        End Function

        ' Formats: plain properties of this Range object, not stored in the cells (each
        ' Cells(...) or Range(...) is a new Range), so they change nothing in the text the
        ' worksheet writes.

        Public ReadOnly Property Interior() As New Interior()
        Public ReadOnly Property Font() As New Font()
        Public ReadOnly Property Borders() As New Borders()
        Public Property NumberFormatLocal() As Object
        Public Property HorizontalAlignment() As Object
        Public Property VerticalAlignment() As Object
        Public Property MergeCells() As Object
        Public Property ShrinkToFit() As Object
    End Class

    Public Class Interior
        Public Property ColorIndex() As Object
    End Class

    Public Class Font
        Public Property Bold() As Object
        Public Property Size() As Object
    End Class

    Public Class Borders
        Public Property LineStyle() As Object
    End Class

End Namespace
