' Maintains the list of units tied to the current company (CurrentLtdNo) in YDT_hzGroups, showing
' only the kind chosen by mLtdType (0 cooperating units, 1 subsidiaries), and lets the user add,
' edit and delete them. Load fills the type, cooperation-type and province lists, then the grid. A
' double-click copies a row into the editors and enters edit mode; btnNew proposes a number and
' enters add mode. btnOK checks the editors, then writes every table inside one transaction. The
' grid's column order and cell tags are shared state that the double-click and edit paths read
' back by index.
Imports BelteFen.DBClass
Imports BelteFen.YDTCommon
Imports System.Data.SqlClient

Public Class frmhzGroups
    ''' <summary>
    ''' Set by the caller before the form loads. It filters the grid, fixes cboLtdType, forces
    ''' in-network cooperation when it is 1, and decides whether adding also writes a YDT_LtdGroups
    ''' row.
    ''' </summary>
    Public mLtdType As Integer
    ''' <summary>
    ''' Holds 0 when idle, 1 after btnNew (add) and 2 after a double-click (edit). btnOK does
    ''' nothing for any other value.
    ''' </summary>
    Private m_Action As Int16

    ''' <summary>
    ''' Rebuilds the grid from scratch with columns 0 number, 1 name, 2 short name, 3 "State-City",
    ''' 4 city code, 5 and 6 type texts, 7 and 8 rates shown to one decimal, and 9 stop flag. The
    ''' double-click and edit paths depend on these indexes.
    ''' </summary>
    Private Sub getDataBind()
        Dim DB As New DBClass
        dgView.Rows.Clear()
        Dim dt As DataTable
        Dim i As Integer
        Dim strSql As String = ""
        Dim R As Integer = 0
        Try
            ' Only rows of the current company whose LtdType equals mLtdType are loaded.
            strSql = "Select LtdNo,LtdName,LtdShortName,State,City,Code,hzType,LtdType,YFBlout,YFBlin,IsStop From dbo.YDT_hzGroups Where sLtdNo='" & CurrentLtdNo & "' And LtdType=" & mLtdType
            dt = DB.ExecuteSqlDt(strSql)
            If dt IsNot Nothing Then
                For i = 0 To dt.Rows.Count - 1
                    ' Province and city are joined with "-" in column 3. The double-click takes
                    ' the part before the first dash to get the province back.
                    R = dgView.Rows.Add(dt.Rows(i).Item("LtdNo"), dt.Rows(i).Item("LtdName"), _
                                     dt.Rows(i).Item("LtdShortName"), dt.Rows(i).Item("State") & "-" & dt.Rows(i).Item("City"), _
                                     dt.Rows(i).Item("Code"), strhzType(CInt(dt.Rows(i).Item("hzType"))), strLtdType(CInt(dt.Rows(i).Item("LtdType"))), _
                                     YDTCommon.strNumber(CSng(dt.Rows(i).Item("YFBlout")), 1), YDTCommon.strNumber(CSng(dt.Rows(i).Item("YFBlin")), 1), dt.Rows(i).Item("IsStop"))
                    ' The cells display text, so the raw hzType and LtdType codes are kept in the
                    ' tags. The double-click reselects cbohzType from cell 5's tag.
                    dgView.Rows(R).Cells(5).Tag = dt.Rows(i).Item("hzType")
                    dgView.Rows(R).Cells(6).Tag = dt.Rows(i).Item("LtdType")
                Next
            End If
        Catch ex As Exception
            ' On an error the grid keeps whatever rows were added before it.
            MsgBox("绑定数据出错!" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    ''' <summary>
    ''' Maps 0 to the in-network text and every other value to the out-of-network text.
    ''' </summary>
    Private Function strhzType(ByVal uhzType As Integer) As String
        Dim mS As String = ""
        If uhzType = 0 Then
            mS = "网内合作"
        Else
            mS = "非网内合作"
        End If
        Return mS
    End Function
    ''' <summary>
    ''' Maps 0 to the cooperating-unit text and every other value to the subsidiary text.
    ''' </summary>
    Private Function strLtdType(ByVal uLtdType As Integer) As String
        Dim mS As String = ""
        If uLtdType = 0 Then
            mS = "合作单位"
        Else
            mS = "子公司"
        End If
        Return mS
    End Function
    ''' <summary>
    ''' Proposes the next unit number for the current company. It is built from CurrentLtdID
    ''' followed by a four-digit counter.
    ''' </summary>
    Private Function getTopNo() As String
        Dim DB As New DBClass
        Dim dt As DataTable
        Dim strSql As String
        Dim mNo As Integer = 0
        Try
            ' Reads the last four characters of each matching LtdNo as a number and sorts them
            ' from highest to lowest. Only rows with hzType 1 or LtdType 1 count, so in-network
            ' cooperating units do not move the counter. A row whose last four characters are not
            ' numeric makes the query fail and lands in the catch.
            strSql = "SELECT TOP 100 PERCENT CONVERT(numeric, RIGHT(dbo.YDT_hzGroups.LtdNo, 4)) AS TOPNO FROM dbo.YDT_hzGroups Where sLtdNo='" & CurrentLtdNo & "' And (hzType=1 or LtdType=1) ORDER BY CONVERT(numeric, RIGHT(dbo.YDT_hzGroups.LtdNo, 4)) DESC "
            dt = DB.ExecuteSqlDt(strSql)
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                ' Because of the descending order, the first row holds the highest counter. With
                ' no rows, mNo stays 0.
                mNo = Integer.Parse(CStr(dt.Rows(0).Item(0)))
            End If
        Catch ex As Exception
            MsgBox("错误:" & ex.Message, MsgBoxStyle.Information, "提示")
            ' No number is proposed, so none that is taken can be saved.
            Return ""
        End Try
        ' Example: a highest ending of "0041" gives 42, so the result is CurrentLtdID & "0042".
        ' With no rows the result ends in "0001". Past 9999 the format yields five digits, such as
        ' "10000".
        mNo = mNo + 1
        Return CurrentLtdID.ToString & Format(mNo, "0000")
    End Function
    ''' <summary>
    ''' Fills cboState with a blank row (value "0") at index 0, then one row per province. Both
    ''' value and display come from column 0, so SelectedValue is the province text stored in State
    ''' and matched by the double-click.
    ''' </summary>
    Private Sub chSheng()
        Dim DB As DBClass
        Dim dr As DataRow
        Dim dtSource As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("No", GetType(String))
        dt.Columns.Add("Name", GetType(String))
        dr = dt.NewRow
        dr(0) = "0"
        dr(1) = ""
        dt.Rows.Add(dr)

        DB = New DBClass
        Dim i As Integer = 0
        Try
            dtSource = DB.getSheng
            If dtSource IsNot Nothing Then
                For i = 0 To dtSource.Rows.Count - 1
                    dr = dt.NewRow
                    dr(0) = dtSource.Rows(i).Item(0)
                    dr(1) = dtSource.Rows(i).Item(0)
                    dt.Rows.Add(dr)
                Next
            End If
            With cboState
                .DataSource = dt
                .DisplayMember = "Name"
                .ValueMember = "No"
                ' Index 0 is the blank row, which btnOK rejects. The cboState handler also ignores
                ' index 0, so this does not load any cities.
                .SelectedIndex = 0
            End With
        Catch ex As Exception
            MsgBox("加载省份错误!", MsgBoxStyle.Information, "提示")
        End Try

    End Sub
    ''' <summary>
    ''' Loads the cities of one province behind a blank row at index 0. Column 0 becomes the value,
    ''' stored as Code and LineCode. Column 1 becomes the displayed name, stored as City. Errors are
    ''' swallowed and leave the previous list in place.
    ''' </summary>
    Private Sub chCity(ByVal uState As String)
        Dim DB As DBClass
        Dim dr As DataRow
        Dim dtSource As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("No", GetType(String))
        dt.Columns.Add("Name", GetType(String))
        dr = dt.NewRow
        dr(0) = "0"
        dr(1) = ""
        dt.Rows.Add(dr)

        DB = New DBClass
        Dim i As Integer = 0
        Try
            dtSource = DB.getShi(uState)
            If dtSource IsNot Nothing Then
                For i = 0 To dtSource.Rows.Count - 1
                    dr = dt.NewRow
                    dr(0) = dtSource.Rows(i).Item(0)
                    dr(1) = dtSource.Rows(i).Item(1)
                    dt.Rows.Add(dr)
                Next
            End If
            With cboCity
                .DataSource = dt
                .DisplayMember = "Name"
                .ValueMember = "No"
                .SelectedIndex = 0
            End With
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Offers a blank row plus the two unit types, preselects the one matching mLtdType and locks
    ''' the box. The type shown therefore always comes from the caller.
    ''' </summary>
    Private Sub chLtdType()
        Dim dr As DataRow

        Dim dt As New DataTable
        dt.Columns.Add("No", GetType(String))
        dt.Columns.Add("Name", GetType(String))
        dr = dt.NewRow
        dr(0) = "-1"
        dr(1) = ""
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr(0) = "0"
        dr(1) = "合作单位"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr(0) = "1"
        dr(1) = "子公司"
        dt.Rows.Add(dr)
        With cboLtdType
            .DataSource = dt
            .DisplayMember = "Name"
            .ValueMember = "No"
            .SelectedValue = mLtdType.ToString
        End With
        cboLtdType.Enabled = False
    End Sub
    ''' <summary>
    ''' The blank row at index 0 (value "-1") is rejected by btnOK. The user chooses between the two
    ''' cooperation types.
    ''' </summary>
    Private Sub chhzType()
        Dim dr As DataRow
        Dim dt As New DataTable
        dt.Columns.Add("No", GetType(String))
        dt.Columns.Add("Name", GetType(String))
        dr = dt.NewRow
        dr(0) = "-1"
        dr(1) = ""
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr(0) = "0"
        dr(1) = "网内合作"
        dt.Rows.Add(dr)

        dr = dt.NewRow
        dr(0) = "1"
        dr(1) = "非网内合作"
        dt.Rows.Add(dr)
        With cbohzType
            .DataSource = dt
            .DisplayMember = "Name"
            .ValueMember = "No"
        End With
        ' Subsidiaries are always saved as in-network, so the choice is fixed and locked.
        If mLtdType = 1 Then
            cbohzType.SelectedValue = "0"
            cbohzType.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The lists are filled before the grid, and saving stays disabled until btnNew or a
    ''' double-click picks a mode.
    ''' </summary>
    Private Sub InitControl()
        m_Action = 0
        btnNet.Enabled = False
        btnOK.Enabled = False
        chLtdType()
        chhzType()
        chSheng()
        getDataBind()
    End Sub
    ''' <summary>
    ''' Clears the editors and disables saving, so a further save needs btnNew or a double-click
    ''' first. Resetting cboState to index 0 leaves the city list as it is, because the handler
    ''' skips index 0.
    ''' </summary>
    Private Sub ResetControl()
        txtLtdNo.Text = ""
        txtLtdName.Text = ""
        txtLtdShortName.Text = ""
        cboState.SelectedIndex = 0
        cboCity.SelectedIndex = 0
        txtYFoutbl.Text = "0.0"
        txtTFInbl.Text = "0.0"
        btnNet.Enabled = False
        chkStoped.Checked = False
        btnOK.Enabled = False
    End Sub
    Private Sub frmhzGroups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitControl()
    End Sub

    ''' <summary>
    ''' Copies the current row into the editors and switches to edit mode.
    ''' </summary>
    Private Sub dgView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgView.DoubleClick
        If dgView.Rows.Count = 0 Then Exit Sub
        Dim uRow As Integer = -1
        uRow = dgView.CurrentCell.RowIndex
        If uRow < 0 Then Exit Sub

        txtLtdNo.Text = CStr(dgView.Rows(uRow).Cells(0).Value)
        txtLtdName.Text = CStr(dgView.Rows(uRow).Cells(1).Value)
        txtLtdShortName.Text = CStr(dgView.Rows(uRow).Cells(2).Value)
        ' Setting the province first raises SelectedIndexChanged, which reloads cboCity for that
        ' province. Only then can the city code from column 4 be found in cboCity.
        cboState.SelectedValue = dgView.Rows(uRow).Cells(3).Value.ToString.Split("-"c)(0)

        cboCity.SelectedValue = dgView.Rows(uRow).Cells(4).Value.ToString.Trim

        ' Uses the raw code kept in the tag, because the cell itself shows text.
        cbohzType.SelectedValue = dgView.Rows(uRow).Cells(5).Tag.ToString.Trim
        txtYFoutbl.Text = dgView.Rows(uRow).Cells(7).Value.ToString.Trim
        txtTFInbl.Text = dgView.Rows(uRow).Cells(8).Value.ToString.Trim
        ' A stop flag of 1 checks the box; any other number clears it.
        If Short.Parse(dgView.Rows(uRow).Cells(9).Value.ToString.Trim) = 1 Then
            chkStoped.Checked = True
        Else
            chkStoped.Checked = False
        End If

        btnOK.Enabled = True
        btnOK.Text = "确定修改"
        m_Action = 2
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Removes the selected unit with the rows its adding wrote (its lines, its month row and, for
    ''' a subsidiary, its company row).
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        ' No row is current when the grid is empty, so there is nothing to delete.
        If dgView.CurrentCell Is Nothing Then Exit Sub
        Dim uRow As Integer = dgView.CurrentCell.RowIndex
        If MsgBox("确实要删除该单位吗?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "提示") <> MsgBoxResult.Yes Then Exit Sub
        Try
            ' All four deletes run as one command text, keyed by the row's number and the current
            ' company. The YDT_LtdGroups delete only matches LtdType 1 rows whose parent is this
            ' company.
            Call New DBClass().ExecuteSql("Delete From dbo.YDT_Group_Lines Where LtdNo=@LtdNo And sLtdNo=@sLtdNo;" & _
                "Delete From dbo.YDT_hzGroups_Month Where LtdNo=@LtdNo And sLtdNo=@sLtdNo;" & _
                "Delete From dbo.YDT_LtdGroups Where LtdNo=@LtdNo And ParentLtdNo=@sLtdNo And LtdType=1;" & _
                "Delete From dbo.YDT_hzGroups Where LtdNo=@LtdNo And sLtdNo=@sLtdNo", _
                New SqlParameter("@LtdNo", CObj(dgView.Rows(uRow).Cells(0).Value)), New SqlParameter("@sLtdNo", CObj(CurrentLtdNo)))
            ' After a delete the form goes idle, the editors are cleared and the grid is reloaded.
            m_Action = 0
            ResetControl()
            getDataBind()
            MsgBox("删除成功!", MsgBoxStyle.Information, "提示")
        Catch ex As Exception
            MsgBox("删除失败:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Checks the editors, then opens its own connection and transaction and runs the add or edit
    ''' path chosen by m_Action. Every checked statement must affect exactly one row; any other
    ''' count rolls back all earlier steps.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim strCnn As String
        Dim sLtdNo$, sLtdName$
        Dim strSql As String = ""

        sLtdNo = txtLtdNo.Text.Trim
        sLtdName = txtLtdName.Text.Trim
        If sLtdNo.Length = 0 Then
            MsgBox("单位编号不能为空!", MsgBoxStyle.Information, "提示")
            txtLtdNo.Focus()
            Exit Sub
        End If
        If sLtdName.Length = 0 Then
            MsgBox("单位名称不能为空!", MsgBoxStyle.Information, "提示")
            txtLtdName.Focus()
            Exit Sub
        End If
        Dim sLtdShortName As String = ""
        sLtdShortName = txtLtdShortName.Text.Trim
        If sLtdShortName.Length = 0 Then
            MsgBox("单位简称不能为空!", MsgBoxStyle.Information, "提示")
            txtLtdShortName.Focus()
            Exit Sub
        End If
        ' SelectedIndex below 1 means the blank row or no selection at all. This holds for the
        ' three lists checked here.
        If cboState.SelectedIndex < 1 Then
            MsgBox("请选择省份!", MsgBoxStyle.Information, "提示")
            cboState.Focus()
            Exit Sub
        End If
        If cboCity.SelectedIndex < 1 Then
            MsgBox("请选择城市!", MsgBoxStyle.Information, "提示")
            cboCity.Focus()
            Exit Sub
        End If
        If cbohzType.SelectedIndex < 1 Then
            MsgBox("请选择合作类型!", MsgBoxStyle.Information, "提示")
            cbohzType.Focus()
            Exit Sub
        End If
        Dim YFBlout As Single, YFBLin As Single
        YFBlout = 0
        YFBLin = 0
        Try
            ' Both rates must parse as Single; if either fails, focus goes to the outbound rate.
            YFBlout = Single.Parse(txtYFoutbl.Text.Trim)
            YFBLin = Single.Parse(txtTFInbl.Text.Trim)
        Catch ex As Exception
            MsgBox("请输入运费提成!", MsgBoxStyle.Information, "提示")
            txtYFoutbl.Focus()
            Exit Sub
        End Try

        Dim mIsStop As Int16 = 0 '单位是否禁用
        If chkStoped.Checked Then
            mIsStop = 1
        End If

        Dim Affects As Integer
        '定义连接字符
        strSql = ""
        strCnn = GetConnString()
        Dim cn As New SqlConnection(strCnn)
        Dim cmd As SqlCommand
        Dim trans As SqlTransaction
        ' An open failure is swallowed here; the state check below decides whether to go on.
        Try
            cn.Open()
        Catch
        End Try
        If cn.State <> ConnectionState.Open Then
            If cn.State <> ConnectionState.Closed Then
                cn.Close()
            End If
            MsgBox("不能连接到数据库,请检查数据连接!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        cmd = New SqlCommand
        trans = cn.BeginTransaction
        With cmd
            .Connection = cn
            .CommandType = CommandType.Text
            .Transaction = trans
        End With
        Affects = 0
        ' The add steps run in order: the company row (subsidiaries only), the month row for
        ' CurrentYear and CurrentMonth, the line row, and finally the unit row. All of them share
        ' one transaction.
        If m_Action = 1 Then '添加节点
            Try
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@LtdNo", sLtdNo)
                cmd.Parameters.AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
                cmd.Parameters.AddWithValue("@LtdName", sLtdName)
                cmd.Parameters.AddWithValue("@LtdShortName", sLtdShortName)
                cmd.Parameters.AddWithValue("@State", cboState.SelectedValue.ToString.Trim)
                ' City stores the displayed name, while Code and LineCode both store the city's
                ' value.
                cmd.Parameters.AddWithValue("@City", cboCity.Text.Trim)
                cmd.Parameters.AddWithValue("@Code", cboCity.SelectedValue.ToString)
                cmd.Parameters.AddWithValue("@LineCode", cboCity.SelectedValue.ToString.Trim)
                If mLtdType = 1 Then '子公司的情况下加入总表
                    strSql = "Insert Into dbo.YDT_LtdGroups(LtdNo,ParentLtdNo,LtdName,LtdShortName,State,City,Code,IsPass,LtdType,isHide) values(" & _
                             "@LtdNo,@sLtdNo,@LtdName,@LtdShortName,@State,"
                    ' IsPass, LtdType and isHide are all written as 1.
                    strSql = strSql & "@City,@Code,1,1,1)"
                    cmd.CommandText = strSql
                    Affects = cmd.ExecuteNonQuery
                    If Affects <> 1 Then
                        trans.Rollback()
                        If cn.State <> ConnectionState.Closed Then
                            cn.Close()
                        End If
                        MsgBox("添加失败!YDT_LtdGroups", MsgBoxStyle.Information, "提示")
                        Exit Sub
                    End If
                End If

                strSql = "Insert Into dbo.YDT_hzGroups_Month (LtdNo,sLtdNo,CYear,CMonth) values (" & _
                       "@LtdNo,@sLtdNo," & CurrentYear & "," & CurrentMonth & ")"
                cmd.CommandText = strSql
                Affects = cmd.ExecuteNonQuery
                If Affects <> 1 Then
                    trans.Rollback()
                    If cn.State <> ConnectionState.Closed Then
                        cn.Close()
                    End If
                    MsgBox("添加失败!YDT_hzGroups", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If
                '合作单位线路表
                strSql = "Insert Into dbo.YDT_Group_Lines (LtdNo,sLtdNo,LineCode,LineType) values (" & _
                         "@LtdNo,@sLtdNo,@LineCode,1)"
                cmd.CommandText = strSql
                Affects = cmd.ExecuteNonQuery
                If Affects <> 1 Then
                    trans.Rollback()
                    If cn.State <> ConnectionState.Closed Then
                        cn.Close()
                    End If
                    MsgBox("添加失败!YDT_Group_lines", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If
                strSql = "Insert Into dbo.YDT_hzGroups(LtdNo,LtdName,sLtdNo,LtdShortName,State,City,Code,hzType,YFBlout,YFBlin,LtdType,IsStop) values(" & _
                             "@LtdNo,@LtdName,@sLtdNo,@LtdShortName,@State,"
                ' The cooperation type, rates, unit type and stop flag are joined into the SQL
                ' text rather than passed as parameters.
                strSql = strSql & "@City,@Code," & _
                    Short.Parse(cbohzType.SelectedValue.ToString) & "," & _
                    YFBlout & "," & YFBLin & "," & mLtdType & "," & _
                    mIsStop & ")"
                cmd.CommandText = strSql
                Affects = cmd.ExecuteNonQuery
                ' This path does not close the connection itself; the Finally block does.
                If Affects <> 1 Then
                    trans.Rollback()
                    MsgBox("添加失败!", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If
                ' Once the commit has run, an error while refreshing the grid is ignored, because
                ' the data is already saved.
                trans.Commit()
                MsgBox("添加成功!", vbInformation, "提示")
                ResetControl()
                Try
                    getDataBind()
                Catch ex As Exception
                End Try
            Catch ex As Exception
                trans.Rollback()
                MsgBox("添加失败:" & ex.Message, vbInformation, "提示")
            Finally
                If cn.State <> ConnectionState.Closed Then
                    cn.Close()
                End If
            End Try
        ElseIf m_Action = 2 Then '修改节点
            Dim uRow As Integer
            Dim ocode As String
            Try
                ' The edited unit's row, found by its number whatever row is selected now. Its Code
                ' is the city code before the edit, used to find the old line row.
                uRow = dgView.CurrentCell.RowIndex
                ' Finds the edited unit by its number, whatever row is current now, and the last
                ' match wins. If nothing matches, the current row is used.
                For Each r As DataGridViewRow In dgView.Rows
                    If Convert.ToString(r.Cells(0).Value).Trim = sLtdNo Then uRow = r.Index
                Next
                ocode = dgView.Rows(uRow).Cells(4).Value.ToString.Trim
            Catch ex As Exception
                trans.Rollback()
                cn.Close()
                MsgBox("添加失败!mCode", vbInformation, "提示")
                Exit Sub
            End Try
            Try
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@LtdNo", sLtdNo)
                cmd.Parameters.AddWithValue("@sLtdNo", If(CurrentLtdNo, ""))
                cmd.Parameters.AddWithValue("@LtdName", sLtdName)
                cmd.Parameters.AddWithValue("@LtdShortName", sLtdShortName)
                cmd.Parameters.AddWithValue("@State", cboState.SelectedValue.ToString.Trim)
                cmd.Parameters.AddWithValue("@City", cboCity.Text.Trim)
                cmd.Parameters.AddWithValue("@LineCode", cboCity.SelectedValue.ToString.Trim)
                cmd.Parameters.AddWithValue("@OldCode", ocode)
                ' The company row is found by LtdNo alone, and its code becomes the new city code.
                If mLtdType = 1 Then
                    strSql = "Update dbo.YDT_LtdGroups Set LtdName=@LtdName,LtdShortName=@LtdShortName,"
                    strSql = strSql & "State=@State,City=@City,"
                    strSql = strSql & "Code=@LineCode Where  LtdNo=@LtdNo"
                    cmd.CommandText = strSql
                    Affects = cmd.ExecuteNonQuery
                    If Affects <> 1 Then
                        trans.Rollback()
                        If cn.State <> ConnectionState.Closed Then
                            cn.Close()
                        End If
                        MsgBox("修改失败!YDT_LtdGroups", MsgBoxStyle.Information, "提示")
                        Exit Sub
                    End If
                End If

                ' The line row is only retargeted when the city changed. Its affected count is not
                ' checked, so a missing line row does not stop the edit.
                If cboCity.SelectedValue.ToString.Trim <> ocode Then
                    strSql = "Update dbo.YDT_Group_Lines Set LineCode=@LineCode"
                    strSql = strSql & " Where sLtdNo=@sLtdNo And LtdNo=@LtdNo And LineCode=@OldCode"
                    cmd.CommandText = strSql
                    Affects = cmd.ExecuteNonQuery
                End If
                ' The unit row must match exactly once within the current company. LtdType is not
                ' changed.
                strSql = "Update dbo.YDT_hzGroups  Set LtdName=@LtdName,LtdShortName=@LtdShortName,"
                strSql = strSql & "State=@State,City=@City,"
                strSql = strSql & "Code=@LineCode,hzType=" & _
                    Short.Parse(cbohzType.SelectedValue.ToString) & ","
                strSql = strSql & "YFBlout=" & YFBlout & ",YFBlin=" & YFBLin & ",isStop=" & mIsStop
                strSql = strSql & " Where LtdNo=@LtdNo And sLtdNo=@sLtdNo"
                cmd.CommandText = strSql
                Affects = cmd.ExecuteNonQuery
                If Affects <> 1 Then
                    trans.Rollback()
                    MsgBox("修改失败!", MsgBoxStyle.Information, "提示")
                    Exit Sub
                End If
                trans.Commit()
                MsgBox("修改成功!", vbInformation, "提示")
                ResetControl()
                Try
                    getDataBind()
                Catch ex As Exception
                End Try

            Catch ex As Exception
                trans.Rollback()
                MsgBox("修改失败:" & ex.Message, vbInformation, "提示")
            Finally
                If cn.State <> ConnectionState.Closed Then
                    cn.Close()
                End If
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Index -1 (no selection or a rebind in progress) and index 0 (the blank row) are skipped.
    ''' This handler also runs when the code itself sets cboState, as the double-click and btnNet
    ''' do.
    ''' </summary>
    Private Sub cboState_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboState.SelectedIndexChanged
        If cboState.SelectedIndex = -1 Then Exit Sub
        If cboState.SelectedIndex = 0 Then Exit Sub
        Try
            Dim ustate As String = cboState.SelectedValue.ToString.Trim
            chCity(ustate)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' 联网检索: fills in the network company whose number is typed, as an in-network partner.
    ''' </summary>
    Private Sub btnNet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNet.Click
        Try
            Dim dt As DataTable = New DBClass().getTable("Select LtdName,LtdShortName,State,Code From dbo.YDT_LtdGroups Where LtdNo=@LtdNo", _
                                                         New SqlParameter("@LtdNo", txtLtdNo.Text.Trim))
            If dt.Rows.Count = 0 Then
                MsgBox("没有找到该单位!", MsgBoxStyle.Information, "提示")
                Exit Sub
            End If
            txtLtdName.Text = CStr(dt.Rows(0)("LtdName"))
            txtLtdShortName.Text = CStr(dt.Rows(0)("LtdShortName"))
            ' The province is set before the code, so cboCity already holds that province's cities
            ' when the code is selected.
            cboState.SelectedValue = dt.Rows(0)("State")
            cboCity.SelectedValue = dt.Rows(0)("Code")
            ' A unit found this way is always marked as in-network cooperation.
            cbohzType.SelectedValue = "0"
        Catch ex As Exception
            MsgBox("错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Switches to add mode. The lookup button is only enabled for cooperating units (mLtdType 0).
    ''' The other editors keep their current values.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            If mLtdType = 0 Then
                btnNet.Enabled = True
            End If
            ' When getTopNo fails it returns "", and btnOK then refuses to save an empty number.
            txtLtdNo.Text = getTopNo()
            btnOK.Enabled = True
            btnOK.Text = "确定添加"
            m_Action = 1
        Catch ex As Exception

        End Try

    End Sub
End Class
