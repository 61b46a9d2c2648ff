Imports System.Configuration

Public Module YDTCommon

    ''' <summary>
    ''' SQL Server连接语句, from appSettings ConnString in BelteFen.exe.config.
    ''' </summary>
    Public Function GetConnString() As String
        Return ConfigurationManager.AppSettings("ConnString")
    End Function

    ''' <summary>
    ''' Drops blanks and the characters ValTextbox forbids (*'%;&amp;^#) from typed text.
    ''' </summary>
    Public Function CleanInput(ByVal uStr As String) As String
        Dim sb As New System.Text.StringBuilder
        If uStr Is Nothing Then Return ""
        For Each c As Char In uStr
            If Not Char.IsWhiteSpace(c) AndAlso "*'%;&^#".IndexOf(c) < 0 Then
                sb.Append(c)
            End If
        Next
        Return sb.ToString
    End Function

    Public Function ToShortDate(ByVal uDate As Date) As String
        Return uDate.ToString("yyyy-MM-dd")
    End Function

    ''' <summary>
    ''' 权限检查: user type 0 (administrator) passes every code; any other user passes when the
    ''' code is in his rights string.
    ''' </summary>
    Public Function chkQX2(ByVal uType As Short, ByVal uCode As String, ByVal uQX As String) As Boolean
        If uType = 0 Then Return True
        If uCode Is Nothing OrElse uCode.Length = 0 OrElse uQX Is Nothing Then Return False
        Return uQX.IndexOf(uCode) >= 0
    End Function

    ''' <summary>
    ''' 合计金额: uLen decimals with thousands separators, e.g. 1234.5 gives "1,234.5".
    ''' </summary>
    Public Function hjNumber(ByVal uNum As Single, Optional ByVal uLen As Integer = 1) As String
        Return uNum.ToString("N" & uLen.ToString)
    End Function

    ''' <summary>
    ''' Amount as plain text that Single.Parse reads back: with uLen, always uLen decimals ("0.0" for
    ''' zero); without it, the grid form, where zero, Nothing and DBNull give "".
    ''' </summary>
    Public Function strNumber(ByVal uNum As Object, Optional ByVal uLen As Integer = -1) As String
        If uNum Is Nothing OrElse IsDBNull(uNum) Then Return ""
        If uLen < 0 Then
            If CSng(uNum) = 0 Then Return ""
            Return CSng(uNum).ToString
        End If
        Return CSng(uNum).ToString("F" & uLen.ToString)
    End Function

    ''' <summary>
    ''' 是否禁用: 0 gives "否", anything else "是".
    ''' </summary>
    Public Function strState(ByVal uState As Short) As String
        If uState = 0 Then
            Return "否"
        Else
            Return "是"
        End If
    End Function

    ''' <summary>
    ''' 运费付款方式 code to its text; DBClass.chYFWay lists the same codes.
    ''' </summary>
    Public Function strYFWay(ByVal uYFWay As Object) As String
        If uYFWay Is Nothing OrElse IsDBNull(uYFWay) Then Return ""
        Select Case CStr(uYFWay).Trim
            Case "01"
                Return "现付"
            Case "011"
                Return "到付"
            Case "02"
                Return "扣付"
            Case "03"
                Return "提付"
            Case "031"
                Return "现付+提付"
            Case "05"
                Return "免费"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' 运费付款方 (YFWay0) of a payment way: 0 only paid freight (YFYF), 1 only collect freight
    ''' (TFYF, way "03"), 2 both (way "031").
    ''' </summary>
    Public Function strYFWayToYFWay0(ByVal uYFWay As String) As Int16
        If uYFWay Is Nothing Then Return 0
        Select Case uYFWay.Trim
            Case "03"
                Return 1
            Case "031"
                Return 2
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' A grid's rows as text, with its headers as column names, for Report.EmportData.RunPrint.
    ''' </summary>
    Public Function GridToTable(ByVal dgView As DataGridView) As DataTable
        Dim dtTemp As New DataTable
        For Each col As DataGridViewColumn In dgView.Columns
            dtTemp.Columns.Add(col.HeaderText, GetType(String))
        Next
        For Each row As DataGridViewRow In dgView.Rows
            Dim drNew As DataRow = dtTemp.NewRow
            For Each cell As DataGridViewCell In row.Cells
                drNew(cell.ColumnIndex) = "" & cell.Value
            Next
            dtTemp.Rows.Add(drNew)
        Next
        Return dtTemp
    End Function

End Module
