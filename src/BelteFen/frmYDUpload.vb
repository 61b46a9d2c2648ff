''' <summary>
''' Lists waybill records in the local database that have IsUpload=0 and IsZD=0, and copies them to
''' a second database on request. getSearch and getDataBind run the same query and fill dgView,
''' storing each record's YDNo in the Tag of the row's first cell, since YDNo is not one of the
''' visible columns. The upload handler reads those Tags back, re-reads each full record locally,
''' inserts it through DBClass, and sets the local IsUpload flag to 1 only when the insert reports
''' one affected row. The grid is not reloaded after an upload, so the user refreshes it with
''' Button1.
''' </summary>
Public Class frmYDUpload
    ''' <summary>
    ''' Clears the grid, then adds one row per pending record in YDNo order and totals the count of
    ''' records and the sum of Jianshu. For example, three records with Jianshu 2, 5 and 1 show 票数:3
    ''' and 件数:8. Any exception stops the loop and shows a message. Rows added before the failure
    ''' stay in the grid, and lblInfo keeps its previous text.
    ''' </summary>
    Private Sub getSearch()
        Dim strSql As String = ""
        Dim i As Integer
        Dim localDb As New DBClassOLE
        Dim dt As DataTable
        i = 0
        Dim intPiaoshu As Integer = 0
        Dim intJianshu As Integer = 0
        Dim dgRow As Integer
        dgView.Rows.Clear()
        Try
            strSql = "Select YD.YDNo,YD.AttachID,YD.SourceLtdNo,YD.shoulitime,YD.DZText,YD.tyUnitName,YD.tyUnitTel,YD.shUnitName,YD.shUnitTel,YD.GoodsName, "
            strSql = strSql & "YD.Jianshu,YD.YFYF,YD.YFWay,YD.DSYF,YD.DaishouHK,YD.ZSF,YD.BJF,YD.TFYF,YD.UserNo,YD.YDNote From YDT_YDFTable YD"
            strSql = strSql & "  Where YD.IsUpload=0 And YD.IsZD=0"
            strSql = strSql & " Order by YD.YDNo asc"
            dt = localDb.ExecuteSqlDt(strSql)
            If Not dt Is Nothing Then
                For i = 0 To dt.Rows.Count - 1
                    ' Money columns go through hjNumber after a cast to Single, and YFWay is shown
                    ' through strYFWay, so the grid holds display text rather than the raw values.
                    ' A DBNull in shoulitime or in any of these columns makes its cast throw.
                    dgRow = dgView.Rows.Add(YDTCommon.ToShortDate(CDate(dt.Rows(i).Item("shoulitime"))), dt.Rows(i).Item("AttachID"), dt.Rows(i).Item("DZText"), dt.Rows(i).Item("tyUnitName"), dt.Rows(i).Item("tyUnitTel"), dt.Rows(i).Item("shUnitName"), dt.Rows(i).Item("shUnitTel"), dt.Rows(i).Item("GoodsName"), dt.Rows(i).Item("Jianshu"), YDTCommon.hjNumber(CType(dt.Rows(i).Item("YFYF"), Single)), YDTCommon.strYFWay(CType(dt.Rows(i).Item("YFWay"), String)), YDTCommon.hjNumber(CType(dt.Rows(i).Item("TFYF"), Single)), YDTCommon.hjNumber(CType(dt.Rows(i).Item("DSYF"), Single)), YDTCommon.hjNumber(CType(dt.Rows(i).Item("DaishouHK"), Single)), YDTCommon.hjNumber(CType(dt.Rows(i).Item("ZSF"), Single)), YDTCommon.hjNumber(CType(dt.Rows(i).Item("BJF"), Single)), dt.Rows(i).Item("UserNo"), dt.Rows(i).Item("YDNote"))
                    ' Button2_Click uses this Tag as the key for each record, so every added row
                    ' must get it.
                    dgView.Rows(dgRow).Cells(0).Tag = dt.Rows(i).Item("YDNo")

                    intPiaoshu = intPiaoshu + 1
                    ' Jianshu goes through its string form into Integer.Parse. A DBNull or a
                    ' fractional value throws here and ends the load.
                    intJianshu = intJianshu + Integer.Parse(CStr(dt.Rows(i).Item("Jianshu")))
                Next
            End If
            Me.lblInfo.Text = "统计：票数:" & intPiaoshu.ToString & "  件数:" & intJianshu.ToString
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    ''' <summary>
    ''' Runs the same query and fills the grid the same way as getSearch, but does not clear dgView
    ''' first. It is called from the form's Load handler, when the grid is still empty.
    ''' </summary>
    Private Sub getDataBind()
        Dim strSql As String = ""
        Dim i As Integer
        Dim localDb As New DBClassOLE
        Dim dt As DataTable
        i = 0
        Dim intPiaoshu As Integer = 0
        Dim intJianshu As Integer = 0
        Dim dgRow As Integer
        Try
            strSql = "Select YD.YDNo,YD.AttachID,YD.SourceLtdNo,YD.shoulitime,YD.DZText,YD.tyUnitName,YD.tyUnitTel,YD.shUnitName,YD.shUnitTel,YD.GoodsName, "
            strSql = strSql & "YD.Jianshu,YD.YFYF,YD.YFWay,YD.DSYF,YD.DaishouHK,YD.ZSF,YD.BJF,YD.TFYF,YD.UserNo,YD.YDNote From YDT_YDFTable YD"
            strSql = strSql & "  Where YD.IsUpload=0 And YD.IsZD=0"
            strSql = strSql & " Order by YD.YDNo asc"
            dt = localDb.ExecuteSqlDt(strSql)
            If Not dt Is Nothing Then
                For i = 0 To dt.Rows.Count - 1
                    dgRow = dgView.Rows.Add(YDTCommon.ToShortDate(CDate(dt.Rows(i).Item("shoulitime"))), dt.Rows(i).Item("AttachID"), dt.Rows(i).Item("DZText"), dt.Rows(i).Item("tyUnitName"), dt.Rows(i).Item("tyUnitTel"), dt.Rows(i).Item("shUnitName"), dt.Rows(i).Item("shUnitTel"), dt.Rows(i).Item("GoodsName"), dt.Rows(i).Item("Jianshu"), YDTCommon.hjNumber(CType(dt.Rows(i).Item("YFYF"), Single)), YDTCommon.strYFWay(CType(dt.Rows(i).Item("YFWay"), String)), YDTCommon.hjNumber(CType(dt.Rows(i).Item("TFYF"), Single)), YDTCommon.hjNumber(CType(dt.Rows(i).Item("DSYF"), Single)), YDTCommon.hjNumber(CType(dt.Rows(i).Item("DaishouHK"), Single)), YDTCommon.hjNumber(CType(dt.Rows(i).Item("ZSF"), Single)), YDTCommon.hjNumber(CType(dt.Rows(i).Item("BJF"), Single)), dt.Rows(i).Item("UserNo"), dt.Rows(i).Item("YDNote"))
                    dgView.Rows(dgRow).Cells(0).Tag = dt.Rows(i).Item("YDNo")

                    intPiaoshu = intPiaoshu + 1
                    intJianshu = intJianshu + Integer.Parse(CStr(dt.Rows(i).Item("Jianshu")))
                Next
            End If
            Me.lblInfo.Text = "统计：票数:" & intPiaoshu.ToString & "  件数:" & intJianshu.ToString
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.getSearch()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim db As DBClass
        Dim localDb As DBClassOLE
        Dim dt As DataTable
        Dim i As Integer, rowIns As Integer
        ' Returns before the progress form is created, so an empty grid shows nothing at all.
        If Me.dgView.Rows.Count = 0 Then Exit Sub
        ' The progress form is shown and refreshed by hand because the loop below runs on the UI
        ' thread and would otherwise block its painting.
        Dim msgForm As New frmMsg
        msgForm.MSGT = "正在上传,请稍候..."
        msgForm.Show()
        msgForm.Refresh()

        db = New DBClass
        localDb = New DBClassOLE
        rowIns = 0
        Dim sNo As String
        Dim strSql As String
        Try
            ' Walks the grid rows, not a fresh query, so the upload covers exactly what was last
            ' loaded.
            For i = 0 To Me.dgView.Rows.Count - 1
                sNo = Me.dgView.Rows(i).Cells(0).Tag.ToString
                strSql = "Select YDNo,Shoulitime,AttachID,SourceLtdNo,DDCity,DZCode,DZText,EndLtdNo,tyUnitNo,tyUnitName,tyUnitTel,shUnitNo,shUnitName,shUnitTel,GoodsName,Jianshu,Package,"
                ' The record is read again by YDNo to get the columns the grid does not hold. The
                ' IsUpload=0 condition limits this to records still marked as not uploaded.
                strSql = strSql & "YFWay0,YFYF,YFWay,TFYF,DSYF,DSFType,YFDaozhan,DaishouHK,IsZS,ZSF,ZSFWay,IsBJ,BJF,BJE,IsBack,BackContent,IsZZ,CardNo,UserNo,YDNote from YDT_YDFTable where YDNo='" & SqlText(sNo) & "' And IsUpload=0"
                dt = localDb.ExecuteSqlDt(strSql)
                If Not dt Is Nothing Then
                    strSql = "Insert Into YDT_YDFTable(YDNo,sLtdNo,Shoulitime,AttachID,SourceLtdNo,qyCity,DDCity,DZCode,DZText,EndLtdNo,tyUnitNo,tyUnitName,tyUnitTel,shUnitNo,shUnitName,shUnitTel,"
                    strSql = strSql & "GoodsName,Jianshu,Package,YFWay0,YFYF,YFWay,TFYF,DSYF,DSFType,YFDaozhan,DaishouHK,IsZS,ZSF,ZSFWay,IsBJ,BJF,BJE,IsBack,BackContent,IsZZ,CardNo,UserNo,YDNote) values('"
                    ' sLtdNo and qyCity are filled from CurrentLtdNo and CurrentCity, not from the
                    ' local record; every other value is copied from the row that was just read.
                    strSql = strSql & SqlText(sNo) & "','" & SqlText(CurrentLtdNo) & "','" & SqlText(dt.Rows(0)("ShouliTime")) & "','" & SqlText(dt.Rows(0)("AttachID")) & "','" & SqlText(dt.Rows(0)("SourceLtdNo")) & "','"
                    strSql = strSql & SqlText(CurrentCity) & "','" & SqlText(dt.Rows(0)("DDCity")) & "','" & SqlText(dt.Rows(0)("DZCode")) & "','" & SqlText(dt.Rows(0)("DZText")) & "','" & SqlText(dt.Rows(0)("EndLtdNo")) & "','" & SqlText(dt.Rows(0)("tyUnitNo")) & "','"
                    strSql = strSql & SqlText(dt.Rows(0)("tyUnitName")) & "','" & SqlText(dt.Rows(0)("tyUnitTel")) & "','" & SqlText(dt.Rows(0)("shUnitNo")) & "','" & SqlText(dt.Rows(0)("shUnitName")) & "','" & SqlText(dt.Rows(0)("shUnitTel")) & "','"
                    ' Numeric and flag columns go in unquoted through SqlNumber, and text columns
                    ' go in quoted through SqlText, so a missing value becomes 0 or an empty
                    ' string and never breaks the statement.
                    strSql = strSql & SqlText(dt.Rows(0)("GoodsName")) & "'," & SqlNumber(dt.Rows(0)("Jianshu")) & ",'" & SqlText(dt.Rows(0)("Package")) & "'," & SqlNumber(dt.Rows(0)("YFWay0")) & ","
                    strSql = strSql & SqlNumber(dt.Rows(0)("YFYF")) & ",'" & SqlText(dt.Rows(0)("YFWay")) & "'," & SqlNumber(dt.Rows(0)("TFYF")) & "," & SqlNumber(dt.Rows(0)("DSYF")) & "," & SqlNumber(dt.Rows(0)("DSFType")) & ",'" & SqlText(dt.Rows(0)("YFDaozhan")) & "'," & SqlNumber(dt.Rows(0)("DaishouHK")) & "," & SqlNumber(dt.Rows(0)("IsZS")) & ","
                    strSql = strSql & SqlNumber(dt.Rows(0)("ZSF")) & "," & SqlNumber(dt.Rows(0)("ZSFWay")) & "," & SqlNumber(dt.Rows(0)("IsBJ")) & "," & SqlNumber(dt.Rows(0)("BJF")) & "," & SqlNumber(dt.Rows(0)("BJE")) & ","
                    strSql = strSql & SqlNumber(dt.Rows(0)("IsBack")) & ",'" & SqlText(dt.Rows(0)("BackContent")) & "'," & SqlNumber(dt.Rows(0)("IsZZ")) & ",'" & SqlText(dt.Rows(0)("CardNo")) & "','" & SqlText(dt.Rows(0)("UserNo")) & "','" & SqlText(dt.Rows(0)("YDNote")) & "')"
                    rowIns = db.ExecuteSql(strSql)
                    ' A record is flagged only when the remote insert reports exactly one row.
                    ' Otherwise it stays at IsUpload=0 and is listed again on the next load.
                    If (rowIns = 1) Then
                        localDb.ExecuteSql("Update YDT_YDFTable Set IsUpload=1 Where YDNo='" & SqlText(sNo) & "'")
                    End If
                End If
            Next

            ' Reached only when no row threw, even if some inserts affected zero rows and left
            ' their records unflagged.
            msgForm.Close()
            MsgBox("上传成功!", MsgBoxStyle.Information, "提示")
        Catch ex As Exception
            ' The loop stops at the first exception. Records before it are already inserted and
            ' flagged, so a retry covers only the rest.
            msgForm.Close()
            MsgBox("上传失败!" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Returns text for use between single quotes in SQL by doubling each quote, so O'Neil becomes
    ''' O''Neil. Nothing and DBNull give an empty string, which is stored as '' and not as NULL.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CStr(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Booleans are converted with CStr. Other values go through Decimal first. Nothing and DBNull
    ''' give 0, so the VALUES list stays valid.
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return "0"
        If TypeOf value Is Boolean Then Return CStr(value)
        Return CStr(CDec(value))
    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the grid once when the form opens. Later refreshes go through Button1, which clears
    ''' the grid first.
    ''' </summary>
    Private Sub frmYDUpload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.getDataBind()
    End Sub
End Class
