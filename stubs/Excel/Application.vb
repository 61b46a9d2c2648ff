' Stand-in for Excel (Microsoft.Office.Interop.Excel), used only to run this program without it:
' the application, its workbooks and their sheets, with only what Report.EmportData calls.
Option Strict On

Namespace Global.Microsoft.Office.Interop.Excel

    ''' <summary>An Excel instance; nothing is shown, Visible and Caption are only kept.</summary>
    Public Class Application
        Private ReadOnly m_Workbooks As Workbooks

        Public Sub New()
            m_Workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property Workbooks() As Workbooks
            Get
                Return m_Workbooks
            End Get
        End Property

        ''' <summary>The workbook added last and not yet closed, or Nothing.</summary>
        Public ReadOnly Property ActiveWorkbook() As Workbook
            Get
                Return m_Workbooks.Last()
            End Get
        End Property

        Public Property Caption() As String = "Microsoft Excel"
        Public Property DisplayAlerts() As Boolean = True
        Public Property Visible() As Boolean

        ''' <summary>Closes every workbook without saving.</summary>
        Public Sub Quit()
            m_Workbooks.Clear()
        End Sub
    End Class

    ''' <summary>What the code creates with New ApplicationClass().</summary>
    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Implements System.Collections.IEnumerable

        Private ReadOnly m_App As Application
        Private ReadOnly m_List As New List(Of Workbook)()

        Friend Sub New(ByVal app As Application)
            m_App = app
        End Sub

        ''' <summary>A new workbook with one empty worksheet, Sheet1, whatever the template.</summary>
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Dim book As New Workbook(m_App, Me)
            m_List.Add(book)
            Return book
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Workbook
            Get
                Return m_List(Index - 1)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return m_List.Count
            End Get
        End Property

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return m_List.GetEnumerator()
        End Function

        Friend Function Last() As Workbook
            If m_List.Count = 0 Then Return Nothing
            Return m_List(m_List.Count - 1)
        End Function

        Friend Sub Remove(ByVal book As Workbook)
            m_List.Remove(book)
        End Sub

        Friend Sub Clear()
            m_List.Clear()
        End Sub
    End Class

    Public Class Workbook
        Private ReadOnly m_App As Application
        Private ReadOnly m_Owner As Workbooks
        Private ReadOnly m_Sheets As Sheets

        Friend Sub New(ByVal app As Application, ByVal owner As Workbooks)
            m_App = app
            m_Owner = owner
            m_Sheets = New Sheets()
            m_Sheets.Add(New Worksheet("Sheet1"))
        End Sub

        ''' <summary>The sheets; Sheets(1) is the first.</summary>
        Public ReadOnly Property Sheets() As Sheets
            Get
                Return m_Sheets
            End Get
        End Property

        Public ReadOnly Property Worksheets() As Sheets
            Get
                Return m_Sheets
            End Get
        End Property

        ''' <summary>Closes the workbook without saving; the arguments change nothing.</summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal Filename As Object = Nothing, Optional ByVal RouteWorkbook As Object = Nothing)
            m_Owner.Remove(Me)
        End Sub

        ''' <summary>
        ''' "Prints" every sheet: one new file per sheet in the print folder (see
        ''' Worksheet.PrintToFolder). Returns at once; there is no preview window.
        ''' </summary>
        Public Sub PrintPreview(Optional ByVal EnableChanges As Object = Nothing)
            For Each sheet As Worksheet In m_Sheets
                sheet.PrintToFolder()
            Next
        End Sub
    End Class

    Public Class Sheets
        Implements System.Collections.IEnumerable

        Private ReadOnly m_List As New List(Of Worksheet)()

        Friend Sub New()
        End Sub

        Friend Sub Add(ByVal sheet As Worksheet)
            m_List.Add(sheet)
        End Sub

        ''' <summary>The sheet by number (from 1) or by name.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Object
            Get
                Dim name As String = TryCast(Index, String)
                If name IsNot Nothing Then
                    Dim found As Worksheet = m_List.Find(Function(s) String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase))
                    If found Is Nothing Then Throw New ArgumentException("No sheet named """ & name & """.", "Index")
                    Return found
                End If
                Return m_List(Convert.ToInt32(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return m_List.Count
            End Get
        End Property

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return m_List.GetEnumerator()
        End Function
    End Class

End Namespace
