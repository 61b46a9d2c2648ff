''' <summary>
''' Keeps the assignment of lines to partner groups for the current company. A grid lists rows from
''' YDT_Group_Lines joined to their group, line and line-type names, and three combos plus a stop
''' checkbox edit one row. Load fills the combos first and then the full grid, and choosing a
''' partner reloads the grid filtered to that partner. btnNew and a grid double-click set the add or
''' edit mode through m_Action. btnOK performs the insert or update for that mode and then reloads
''' the grid for the chosen partner, and edits find the old row through m_LtdNo and m_LineCode
''' captured at double-click.
''' </summary>
Public Class frmLineSet
    ''' <summary>
    ''' Rebuilds the grid from every group-line row whose sLtdNo equals CurrentLtdNo, and the inner
    ''' joins drop any row lacking a matching group, line or type record. Column 4 shows the type
    ''' name while its Tag keeps the LineType id, which the double-click feeds back to cboLineType.
    ''' A final light blue row reports the count, so three data rows give a fourth row reading
    ''' 共3条记录. Its empty first cell is what makes delete and double-click ignore it.
    ''' </summary>
    Private Sub getDataBind()
        Dim mydbClass As New DBClass
        Dim introw As Integer
        Dim lrCount As Integer = 0

        dgView.Rows.Clear()
        introw = 0
        Dim dr As SqlClient.SqlDataReader
        Dim StrSql As String
        Try
            StrSql = "Select GL.LtdNo,GL.LineCode,GL.LineType,GL.IsStop,G.LtdShortName,L.LineName,TY.TypeName From dbo.YDT_Group_Lines GL JOIN dbo.YDT_hzGroups G On GL.LtdNo=G.LtdNo And GL.sLtdNo=G.sLtdNo "
            StrSql &= " JOIN dbo.YDT_Lines L On GL.LineCode=L.LineCode And GL.sLtdNo=L.sLtdNo"
            StrSql &= " JOIN dbo.YDT_LineType TY On GL.LineType=TY.TypeID And GL.sLtdNo=TY.sLtdNo"
            StrSql &= " Where GL.sLtdNo=" & CurrentLtdNo
            dr = mydbClass.ExecuteSqlReader(StrSql)
            While dr.Read
                introw = dgView.Rows.Add(dr("LtdNo"), dr("LtdShortName"), dr("LineCode"), dr("LineName"), dr("TypeName"), YDTCommon.strState(CShort(dr("IsStop"))))
                dgView.Rows(introw).Cells(4).Tag = dr("LineType")
                lrCount += 1
            End While
            dr.Close()
            introw = dgView.Rows.Add("", "共" & lrCount.ToString & "条记录")
            dgView.Rows(introw).DefaultCellStyle.BackColor = Color.LightBlue
        Catch ee As Exception
            ' If the reader fails partway, it is closed here, and the grid keeps the rows added
            ' before the error but gets no summary row.
            If dr IsNot Nothing Then dr.Close()
            MsgBox("加载数据错误!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same query and grid layout as getDataBind, narrowed to one partner by GL.LtdNo with
    ''' single quotes doubled. Add, edit and delete refresh through this method, so afterwards the
    ''' grid shows only the affected partner rather than the full list.
    ''' </summary>
    Private Sub getSearch(ByVal uLtdNo As String)
        Dim mydbClass As New DBClass
        Dim introw As Integer
        Dim lrCount As Integer = 0

        dgView.Rows.Clear()
        introw = 0
        Dim dr As SqlClient.SqlDataReader
        Dim StrSql As String
        Try
            StrSql = "Select GL.LtdNo,GL.LineCode,GL.LineType,GL.IsStop,G.LtdShortName,L.LineName,TY.TypeName From dbo.YDT_Group_Lines GL JOIN dbo.YDT_hzGroups G On GL.LtdNo=G.LtdNo And GL.sLtdNo=G.sLtdNo "
            StrSql &= " JOIN dbo.YDT_Lines L On GL.LineCode=L.LineCode And GL.sLtdNo=L.sLtdNo"
            StrSql &= " JOIN dbo.YDT_LineType TY On GL.LineType=TY.TypeID And GL.sLtdNo=TY.sLtdNo"
            StrSql &= " Where GL.sLtdNo=" & CurrentLtdNo
            StrSql &= " And GL.LtdNo='" & Replace(uLtdNo, "'", "''") & "'"
            dr = mydbClass.ExecuteSqlReader(StrSql)
            While dr.Read
                introw = dgView.Rows.Add(dr("LtdNo"), dr("LtdShortName"), dr("LineCode"), dr("LineName"), dr("TypeName"), YDTCommon.strState(CShort(dr("IsStop"))))
                dgView.Rows(introw).Cells(4).Tag = dr("LineType")
                lrCount += 1
            End While
            dr.Close()
            introw = dgView.Rows.Add("", "共" & lrCount.ToString & "条记录")
            dgView.Rows(introw).DefaultCellStyle.BackColor = Color.LightBlue
        Catch ee As Exception
            If dr IsNot Nothing Then dr.Close()
            MsgBox("加载数据错误!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    ''' <summary>
    ''' Counts group-line rows for this partner, line code and company, and any count above zero
    ''' means the pairing is taken. A failed query is swallowed and leaves the result False, so
    ''' btnOK goes on to attempt the insert.
    ''' </summary>
    Private Function IsExist(ByVal uLtdNo As String, ByVal uCode As String) As Boolean
        IsExist = False
        Dim mydbClass As New DBClass
        Dim Count As Integer = 0
        Dim strSql As String
        Try
            strSql = "Select Count(LineCode) As num From dbo.YDT_Group_Lines Where LtdNo='" & Replace(uLtdNo, "'", "''") & "' And LineCode='" & Replace(uCode, "'", "''") & "' And sLtdNo='" & Replace(CurrentLtdNo, "'", "''") & "'"
            Count = mydbClass.ExecuteCount(strSql)
            If Count > 0 Then
                IsExist = True
            End If
        Catch ee As Exception

        End Try
    End Function
    ''' <summary>
    ''' Fills the partner combo with a blank entry of value "0" at index 0, followed by the groups
    ''' from gethzGroups. The first two columns of each group row become the value and the display
    ''' text. Index 0 means nothing is chosen: the selection handler ignores it and btnOK rejects
    ''' it.
    ''' </summary>
    Private Sub chhzGroups(ByVal uLtdNo As String)
        Dim dr As DataRow
        Dim dt As New DataTable
        dt.Columns.Add("No", GetType(String))
        dt.Columns.Add("Name", GetType(String))
        dr = dt.NewRow
        dr(0) = "0"
        dr(1) = ""
        dt.Rows.Add(dr)
        Dim dbClass As New DBClass
        Dim dtg As DataTable
        Dim i As Integer = 0
        Try
            dtg = dbClass.gethzGroups(uLtdNo)
            If Not dtg Is Nothing Then
                For i = 0 To dtg.Rows.Count - 1
                    dr = dt.NewRow
                    dr(0) = dtg.Rows(i)(0)
                    dr(1) = dtg.Rows(i)(1)
                    dt.Rows.Add(dr)
                Next
            End If
            With cboEndLtdNo
                .DataSource = dt
                .DisplayMember = "Name"
                .ValueMember = "No"
                ' Leaving index 0 selected keeps the change handler at its early exit, so loading
                ' the combo runs no filtered search.
                .SelectedIndex = 0

            End With
        Catch ee As Exception
            MsgBox("加载合作单位错误!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same blank-first layout for the lines of the current company. The binding sits
    ''' outside the Try, so after a failed query the combo still gets the lone blank entry.
    ''' </summary>
    Private Sub chLines()
        Dim dr As DataRow
        Dim dt As New DataTable
        dt.Columns.Add("No", GetType(String))
        dt.Columns.Add("Name", GetType(String))
        dr = dt.NewRow
        dr(0) = "0"
        dr(1) = ""
        dt.Rows.Add(dr)

        Dim strSql As String = ""
        Dim dbClass As New DBClass
        Dim dt1 As DataTable
        Dim i As Integer
        Try
            strSql = "Select LineCode,LineName From YDT_Lines where sLtdNo='" & Replace(CurrentLtdNo, "'", "''") & "'"
            dt1 = dbClass.ExecuteSqlDt(strSql)
            If Not dt1 Is Nothing Then

                For i = 0 To dt1.Rows.Count - 1
                    dr = dt.NewRow
                    dr(0) = dt1.Rows(i)("LineCode")
                    dr(1) = dt1.Rows(i)("LineName")
                    dt.Rows.Add(dr)
                Next

            End If
        Catch ex As Exception
            MsgBox("获取目的地数据错误!", MsgBoxStyle.Information, "提示")
        End Try
        With cboLines
            .DataSource = dt
            .DisplayMember = "Name"
            .ValueMember = "No"
            .SelectedIndex = 0

        End With
    End Sub
    ''' <summary>
    ''' Uses the same pattern for line types keyed by TypeID. btnOK later parses the selected value
    ''' as an integer, and it rejects index 0 first, so the blank "0" is never parsed.
    ''' </summary>
    Private Sub chLineType(ByVal uLtdNo As String)
        Dim dr As DataRow
        Dim dt As New DataTable
        dt.Columns.Add("No", GetType(String))
        dt.Columns.Add("Name", GetType(String))
        dr = dt.NewRow
        dr(0) = "0"
        dr(1) = ""
        dt.Rows.Add(dr)
        Dim dbClass As New DBClass
        Dim dtg As DataTable
        Dim i As Integer = 0
        Dim strSql As String = ""
        Try
            strSql = "Select TypeID,TypeName From dbo.YDT_LineType where sLtdNo='" & Replace(uLtdNo, "'", "''") & "'"
            dtg = dbClass.ExecuteSqlDt(strSql)
            If Not dtg Is Nothing Then
                For i = 0 To dtg.Rows.Count - 1
                    dr = dt.NewRow
                    dr(0) = dtg.Rows(i)(0)
                    dr(1) = dtg.Rows(i)(1)
                    dt.Rows.Add(dr)
                Next
            End If
            With cboLineType
                .DataSource = dt
                .DisplayMember = "Name"
                .ValueMember = "No"
                .SelectedIndex = 0
            End With
        Catch ee As Exception
            MsgBox("加载数据错误!" & ee.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    ''' <summary>
    ''' The combos are bound first, each left on its blank entry. btnOK is then disabled until
    ''' btnNew or a double-click picks a mode, and only then is the unfiltered grid loaded.
    ''' </summary>
    Private Sub InitControl()
        Try
            chhzGroups(CurrentLtdNo)
            chLines()
            chLineType(CurrentLtdNo)
            btnOK.Enabled = False
            getDataBind()
        Catch ee As Exception
            MsgBox("加载数据错误!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Private Sub frmLineSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitControl()
    End Sub

    Private Sub cboEndLtdNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEndLtdNo.SelectedIndexChanged
        ' A value of -1 means no selection and 0 is the blank entry, and neither runs a search.
        If cboEndLtdNo.SelectedIndex = -1 Then Exit Sub
        If cboEndLtdNo.SelectedIndex = 0 Then Exit Sub

        Try
            ' Each real change replaces the grid rows with that partner's rows, including changes
            ' made from code by the double-click.
            getSearch(cboEndLtdNo.SelectedValue.ToString.Trim)
        Catch ee As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enters add mode and resets the line and type combos to blank. The partner combo and stop
    ''' checkbox keep their state, so the new row goes to whichever partner is already selected.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            cboLines.SelectedIndex = 0
            cboLineType.SelectedIndex = 0
            btnOK.Enabled = True
            btnOK.Text = "确定添加"
            m_Action = 1
        Catch ex As Exception
            MsgBox("错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes the group-line row under the current cell, passing the partner from column 0, the
    ''' company and the line code from column 2 as parameters. The summary row has an empty partner
    ''' cell and is skipped. A pending add or edit is cancelled, and the grid reloads for the
    ''' deleted row's partner.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If dgView.CurrentCell Is Nothing Then Exit Sub
        Dim RowIndex As Integer = dgView.CurrentCell.RowIndex
        Dim uLtdNo As String = dgView.Rows(RowIndex).Cells(0).Value.ToString.Trim
        If uLtdNo.Length = 0 Then Exit Sub
        If MsgBox("确实要删除该线路设置吗?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "提示") <> MsgBoxResult.Yes Then Exit Sub
        Try
            Call New DBClass().ExecuteSql("Delete From dbo.YDT_Group_Lines Where LtdNo=@LtdNo And sLtdNo=@sLtdNo And LineCode=@LineCode", New SqlClient.SqlParameter("@LtdNo", CObj(uLtdNo)), _
                New SqlClient.SqlParameter("@sLtdNo", CObj(CurrentLtdNo)), New SqlClient.SqlParameter("@LineCode", CObj(dgView.Rows(RowIndex).Cells(2).Value.ToString.Trim)))
            m_Action = 0
            btnOK.Enabled = False
            getSearch(uLtdNo)
            MsgBox("删除成功!", MsgBoxStyle.Information, "提示")
        Catch ee As Exception
            MsgBox("删除失败:" & ee.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the clicked row into the combos and checkbox and switches to edit mode. Only rows with
    ''' a partner in column 0 qualify, which excludes the summary row.
    ''' </summary>
    Private Sub dgView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgView.DoubleClick
        If dgView.Rows.Count = 0 Then Exit Sub
        Dim RowIndex As Integer = -1
        RowIndex = dgView.CurrentCell.RowIndex
        If RowIndex < 0 Then Exit Sub
        If dgView.Rows(RowIndex).Cells(0).Value.ToString.Trim.Length > 0 Then
            ' The row's original partner and line code are kept apart from the combos, because the
            ' edit may change both and the update must still find the old row. The row is read
            ' before the partner combo changes, since that reloads the grid.
            m_LtdNo = dgView.Rows(RowIndex).Cells(0).Value.ToString.Trim
            m_LineCode = dgView.Rows(RowIndex).Cells(2).Value.ToString.Trim
            ' The type id comes from the Tag set when the grid was filled, because the cell text
            ' holds the type name.
            Dim uLineType As String = dgView.Rows(RowIndex).Cells(4).Tag.ToString.Trim
            Dim uStop As String = dgView.Rows(RowIndex).Cells(5).Value.ToString.Trim
            cboEndLtdNo.SelectedValue = m_LtdNo
            cboLines.SelectedValue = m_LineCode
            cboLineType.SelectedValue = uLineType
            ' Column 5 holds the text produced by strState; "是" counts as stopped and any other
            ' text as running.
            If uStop = "是" Then
                chkStop.Checked = True
            Else
                chkStop.Checked = False
            End If
            btnOK.Enabled = True
            btnOK.Text = "确定修改"
            m_Action = 2
        End If
    End Sub

    ''' <summary>
    ''' All three combos must be past their blank index 0 before any database work. The checkbox
    ''' maps to IsStop 1 when checked and 0 otherwise. m_Action chooses insert (1) or update (2),
    ''' and with 0 nothing is written.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If cboEndLtdNo.SelectedIndex < 1 Then
            MsgBox("请选择合作单位!", MsgBoxStyle.Information, "提示")
            cboEndLtdNo.Focus()
            Exit Sub
        End If
        If cboLines.SelectedIndex < 1 Then
            MsgBox("请选择线路!", MsgBoxStyle.Information, "提示")
            cboLines.Focus()
            Exit Sub
        End If
        If cboLineType.SelectedIndex < 1 Then
            MsgBox("请选择线路类型!", MsgBoxStyle.Information, "提示")
            cboLineType.Focus()
            Exit Sub
        End If

        Dim short_State As Short = 0
        If chkStop.Checked = True Then short_State = 1
        If m_Action = 1 Then
            Dim mydbClass As New DBClass
            Dim StrSql As String = ""
            Dim i As Integer = 0
            Try
                ' Checks for a duplicate of partner plus line code within the company. On a
                ' duplicate the method returns with add mode still active, so the user can change
                ' the selection and retry.
                If IsExist(cboEndLtdNo.SelectedValue.ToString, cboLines.SelectedValue.ToString) = True Then
                    MsgBox("该线路已经存在!", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If

                StrSql = "Insert Into dbo.YDT_Group_Lines(LtdNo,sLtdNo,LineCode,LineType,IsStop) values('"
                StrSql &= Replace(cboEndLtdNo.SelectedValue.ToString.Trim, "'", "''") & "','" & Replace(CurrentLtdNo, "'", "''") & "','" & Replace(cboLines.SelectedValue.ToString.Trim, "'", "''") & "',"
                ' LineType and IsStop are written as unquoted numbers, and the type value passes
                ' through Integer.Parse first.
                StrSql &= Integer.Parse(cboLineType.SelectedValue.ToString) & ","
                StrSql &= short_State & ")"
                i = mydbClass.ExecuteSql(StrSql)
                ' Success requires exactly one affected row. The form then leaves add mode and
                ' shows that partner's rows.
                If i = 1 Then
                    MsgBox("添加成功!", MsgBoxStyle.Information, "提示")
                    m_Action = 0
                    btnOK.Enabled = False
                    getSearch(cboEndLtdNo.SelectedValue.ToString.Trim)
                Else
                    MsgBox("添加失败!", MsgBoxStyle.Information, "提示")
                End If
            Catch ee As Exception
                MsgBox("添加失败:" & ee.Message & StrSql, MsgBoxStyle.Information, "提示")
            End Try
        ElseIf m_Action = 2 Then

            Dim mydbClass As New DBClass
            Dim StrSql As String = ""
            Dim j As Integer = 0
            Try
                ' The new values come from the combos and checkbox, while the Where clause uses
                ' m_LtdNo and m_LineCode from the double-click. This lets the partner or the line
                ' of an existing row be changed.
                StrSql = "Update dbo.YDT_Group_Lines Set LtdNo='" & Replace(cboEndLtdNo.SelectedValue.ToString.Trim, "'", "''") & "', LineType=" & _
                Integer.Parse(cboLineType.SelectedValue.ToString.Trim) & ","
                StrSql &= "LineCode='" & Replace(cboLines.SelectedValue.ToString.Trim, "'", "''") & "',IsStop=" & short_State
                StrSql &= " Where LtdNo='" & Replace(m_LtdNo, "'", "''") & "' And sLtdNo='" & Replace(CurrentLtdNo, "'", "''") & "' And LineCode='" & Replace(m_LineCode, "'", "''") & "'"
                j = mydbClass.ExecuteSql(StrSql)
                ' Any count other than one reports failure and keeps edit mode. For example, the
                ' count is 0 if the original row was deleted after the double-click.
                If j = 1 Then
                    MsgBox("修改成功!", MsgBoxStyle.Information, "提示")
                    m_Action = 0
                    btnOK.Enabled = False
                    getSearch(cboEndLtdNo.SelectedValue.ToString.Trim)
                Else
                    MsgBox("修改失败!", MsgBoxStyle.Information, "提示")
                End If

            Catch ee As Exception
                MsgBox("修改失败:" & ee.Message, MsgBoxStyle.Information, "提示")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Set to 1 by btnNew and to 2 by the grid double-click, and reset to 0 after a successful save
    ''' or a delete; btnOK branches on it.
    ''' </summary>
    Dim m_Action As Short '0-无;1-新加；2-修改
    ''' <summary>
    ''' Holds the partner and line code of the row being edited, captured at double-click. Together
    ''' they form the Where key of the update, and they are not cleared afterwards.
    ''' </summary>
    Dim m_LtdNo As String
    Dim m_LineCode As String
End Class
