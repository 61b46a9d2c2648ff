Imports System.Data.SqlClient

''' <summary>
''' 柜员日清: the waybills the current user entered today, with their totals.
''' </summary>
Public Class frmRiqing

    ''' <summary>
    ''' The query matches rows added today on the local clock, from Today up to the next midnight,
    ''' for the current branch and user. Being Shared, it can be called without an open instance of
    ''' this form.
    ''' </summary>
    Friend Shared Function getTodayYD() As DataTable
        Return New DBClass().getTable("Select * From dbo.YDT_YDFTable Where sLtdNo=@sLtdNo And UserNo=@UserNo And AddedDate>=@Day And AddedDate<@Day1 Order By YDNo,LNo", _
            New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlParameter("@UserNo", If(CurrentUserNo, "")), _
            New SqlParameter("@Day", Today), New SqlParameter("@Day1", Today.AddDays(1)))
    End Function

    ''' <summary>
    ''' One waybill as a grid row, in the column order of this grid and frmTuoyun0's.
    ''' </summary>
    Friend Shared Sub AddYDRow(ByVal uDG As DataGridView, ByVal uRow As DataRow)
        ' The 19 values go in by position, so the target grid's columns must be in exactly this
        ' order. The money fields use strNumber's default format.
        uDG.Rows.Add(uRow("YDNo"), uRow("LNo"), uRow("AttachID"), ToShortDate(uRow("shoulitime")), uRow("DZText"), _
            uRow("tyUnitName"), uRow("tyUnitTel"), uRow("shUnitName"), uRow("shUnitTel"), uRow("GoodsName"), uRow("Jianshu"), _
            strNumber(uRow("YFYF")), strYFWay(uRow("YFWay")), strNumber(uRow("TFYF")), strNumber(uRow("DSYF")), _
            strNumber(uRow("DaishouHK")), strNumber(uRow("ZSF")), strNumber(uRow("BJF")), uRow("YDNote"))
    End Sub

    Private Sub getDataBind()
        ' mCols, mNames and mSum are paired by index, and all three hold 7 entries.
        Dim mCols() As String = {"Jianshu", "YFYF", "TFYF", "DSYF", "DaishouHK", "ZSF", "BJF"}
        Dim mNames() As String = {"件数", "已付运费", "提付运费", "代收运费", "代收货款", "直送费", "保价费"}
        Dim mSum(6) As Single
        Dim mDT As DataTable
        Dim i As Integer
        dgView.Rows.Clear()
        Try
            mDT = getTodayYD()
            For Each mRow As DataRow In mDT.Rows
                AddYDRow(dgView, mRow)
                For i = 0 To 6
                    ' A DBNull amount makes CSng throw. The grid is then left partly filled and
                    ' lblInfo keeps its previous text.
                    mSum(i) += CSng(mRow(mCols(i)))
                Next
            Next
            ' e.g. 统计：票数:2  件数:8  已付运费:150.0 ...
            lblInfo.Text = "统计：票数:" & mDT.Rows.Count
            For i = 0 To 6
                ' Index 0, the piece count, is printed plainly. The money totals go through
                ' hjNumber.
                lblInfo.Text &= "  " & mNames(i) & ":" & If(i = 0, mSum(i).ToString, hjNumber(mSum(i)))
            Next
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub frmRiqing_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        getDataBind()
    End Sub

    Private Sub tsbRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbRefresh.Click
        getDataBind()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

End Class
