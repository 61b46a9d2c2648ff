' Stand-in for Excel (Microsoft.Office.Interop.Excel), used only to run this program without it:
' a worksheet keeps its cells in memory. SaveAs writes the used cells (A1 to the last row and column
' holding a value) as tab-separated text rows, UTF-8, to the file; PrintToFolder writes the same rows
' into the print folder between the page-setup header and footer lines.
Option Strict On
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace Global.Microsoft.Office.Interop.Excel

    Public Class Worksheet
        Friend Const MaxRows As Integer = 1048576
        Friend Const MaxColumns As Integer = 16384

        Private ReadOnly m_Name As String
        Private ReadOnly m_Values As New Dictionary(Of Long, Object)()
        Private ReadOnly m_PageSetup As New PageSetup()

        Friend Sub New(ByVal name As String)
            m_Name = name
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return m_Name
            End Get
        End Property

        ''' <summary>Every cell of the sheet; Cells(row, column) is one cell, both from 1.</summary>
        Public ReadOnly Property Cells() As Global.Microsoft.Office.Interop.Excel.Range
            Get
                Return New Global.Microsoft.Office.Interop.Excel.Range(Me, 1, 1, MaxRows, MaxColumns)
            End Get
        End Property

        ''' <summary>The rectangle spanning two ranges of this sheet (or just Cell1).</summary>
        Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Global.Microsoft.Office.Interop.Excel.Range
            Get
                Dim a As Global.Microsoft.Office.Interop.Excel.Range = OwnRange(Cell1, "Cell1")
                Dim b As Global.Microsoft.Office.Interop.Excel.Range = a
                If Cell2 IsNot Nothing AndAlso Not TypeOf Cell2 Is System.Reflection.Missing Then b = OwnRange(Cell2, "Cell2")
                Return New Global.Microsoft.Office.Interop.Excel.Range(Me, Math.Min(a.Row1, b.Row1), Math.Min(a.Col1, b.Col1), Math.Max(a.Row2, b.Row2), Math.Max(a.Col2, b.Col2))
            End Get
        End Property

        Public ReadOnly Property PageSetup() As PageSetup
            Get
                Return m_PageSetup
            End Get
        End Property

        ''' <summary>
        ''' Writes the used cells as tab-separated text to Filename (replacing it); the other
        ''' arguments change nothing.
        ''' </summary>
        Public Sub SaveAs(ByVal Filename As String, Optional ByVal FileFormat As Object = Nothing, Optional ByVal Password As Object = Nothing, Optional ByVal WriteResPassword As Object = Nothing, Optional ByVal ReadOnlyRecommended As Object = Nothing, Optional ByVal CreateBackup As Object = Nothing, Optional ByVal AddToMru As Object = Nothing, Optional ByVal TextCodepage As Object = Nothing, Optional ByVal TextVisualLayout As Object = Nothing, Optional ByVal Local As Object = Nothing)
            File.WriteAllText(Filename, String.Join(vbCrLf, TextRows()) & vbCrLf, New UTF8Encoding(False))
        End Sub

        ''' <summary>
        ''' One new file in the print folder: first the page header (LeftHeader), then the rows as in
        ''' SaveAs, then the footer (LeftFooter and RightFooter, tab-separated) when there is one.
        ''' Page codes: &amp;P and &amp;N print 1 (the text is one page), &amp;&amp; prints &amp;.
        ''' </summary>
        Friend Function PrintToFolder() As String
            Dim lines As New List(Of String)()
            lines.Add(PageText(m_PageSetup.LeftHeader))
            lines.AddRange(TextRows())
            Dim footer As New List(Of String)()
            If Not String.IsNullOrEmpty(m_PageSetup.LeftFooter) Then footer.Add(PageText(m_PageSetup.LeftFooter))
            If Not String.IsNullOrEmpty(m_PageSetup.RightFooter) Then footer.Add(PageText(m_PageSetup.RightFooter))
            If footer.Count > 0 Then lines.Add(String.Join(vbTab, footer))
            Return PrintFolder.WriteNewFile("Excel", lines)
        End Function

        Private Shared Function PageText(ByVal s As String) As String
            If s Is Nothing Then Return ""
            Return s.Replace("&&", ChrW(0)).Replace("&P", "1").Replace("&N", "1").Replace(ChrW(0), "&")
        End Function

        ' ---- cells ----

        Private Function OwnRange(ByVal cell As Object, ByVal argName As String) As Global.Microsoft.Office.Interop.Excel.Range
            Dim r As Global.Microsoft.Office.Interop.Excel.Range = TryCast(cell, Global.Microsoft.Office.Interop.Excel.Range)
            If r Is Nothing OrElse r.Sheet IsNot Me Then Throw New ArgumentException("Expected a range of this worksheet.", argName)
            Return r
        End Function

        Private Shared Function Key(ByVal row As Integer, ByVal col As Integer) As Long
            Return CLng(row - 1) * MaxColumns + (col - 1)
        End Function

        Friend Function GetValue(ByVal row As Integer, ByVal col As Integer) As Object
            Dim v As Object = Nothing
            m_Values.TryGetValue(Key(row, col), v)
            Return v
        End Function

        ''' <summary>
        ''' Stores a cell value. As in Excel, a leading apostrophe only marks text and is not kept;
        ''' Nothing, DBNull and "" empty the cell.
        ''' </summary>
        Friend Sub SetValue(ByVal row As Integer, ByVal col As Integer, ByVal value As Object)
            If TypeOf value Is DBNull Then value = Nothing
            Dim s As String = TryCast(value, String)
            If s IsNot Nothing AndAlso s.StartsWith("'", StringComparison.Ordinal) Then
                s = s.Substring(1)
                value = s
            End If
            If value Is Nothing OrElse (s IsNot Nothing AndAlso s.Length = 0) Then
                m_Values.Remove(Key(row, col))
            Else
                m_Values(Key(row, col)) = value
            End If
        End Sub

        ''' <summary>Rows 1 to the last used row, each with columns 1 to the last used column.</summary>
        Friend Function TextRows() As List(Of String)
            Dim lastRow As Integer = 0
            Dim lastCol As Integer = 0
            For Each k As Long In m_Values.Keys
                lastRow = Math.Max(lastRow, CInt(k \ MaxColumns) + 1)
                lastCol = Math.Max(lastCol, CInt(k Mod MaxColumns) + 1)
            Next
            Dim rows As New List(Of String)()
            For r As Integer = 1 To lastRow
                Dim cells(lastCol - 1) As String
                For c As Integer = 1 To lastCol
                    cells(c - 1) = CellText(GetValue(r, c))
                Next
                rows.Add(String.Join(vbTab, cells))
            Next
            Return rows
        End Function

        Private Shared Function CellText(ByVal v As Object) As String
            If v Is Nothing Then Return ""
            Dim text As String
            If TypeOf v Is DateTime AndAlso CDate(v).TimeOfDay = TimeSpan.Zero Then
                text = CDate(v).ToString("d", CultureInfo.CurrentCulture)
            Else
                text = Convert.ToString(v, CultureInfo.CurrentCulture)
            End If
            Return text.Replace(vbCrLf, " ").Replace(vbCr, " ").Replace(vbLf, " ").Replace(vbTab, " ")
        End Function

    End Class

    Public Class PageSetup
        Public Property LeftHeader() As String = ""
        Public Property LeftFooter() As String = ""
        Public Property RightFooter() As String = ""
        Public Property HeaderMargin() As Double
        Public Property FooterMargin() As Double
        Public Property TopMargin() As Double
        Public Property BottomMargin() As Double
        Public Property LeftMargin() As Double
        Public Property RightMargin() As Double
        Public Property CenterHorizontally() As Boolean
        Public Property PrintGridlines() As Boolean
    End Class

End Namespace
