Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DotNetPrint

Partial Public Class frmTuoyunLocal
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtshTel As System.Windows.Forms.TextBox
    Friend WithEvents cboshUnit As System.Windows.Forms.ComboBox
    Friend WithEvents txtTFYF As System.Windows.Forms.TextBox
    Friend WithEvents cboYFWay As System.Windows.Forms.ComboBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents cboZSFWay As System.Windows.Forms.ComboBox
    Friend WithEvents txtZSF As System.Windows.Forms.TextBox
    Friend WithEvents chkZS As System.Windows.Forms.CheckBox
    Friend WithEvents dgView As System.Windows.Forms.DataGridView

    Dim m_dtGuests As DataTable
    ''' <summary>
    ''' The waybill YDFModify loaded into the boxes; "" while a new one is entered.
    ''' </summary>
    Private m_ModifyNo As String = ""

    ''' <summary>
    ''' The columns btnSave writes, in the order of its values; YDNo follows them.
    ''' </summary>
    Private Const YDColumns As String = "shoulitime,AttachID,SourceLtdNo,DDCity,DZCode,DZText,EndLtdNo,tyUnitNo,tyUnitName,tyUnitTel," & _
        "shUnitNo,shUnitName,shUnitTel,GoodsName,Jianshu,Package,YFWay0,YFYF,YFWay,TFYF,DSYF,DSFType,DaishouHK," & _
        "IsZS,ZSF,ZSFWay,IsBJ,BJF,BJE,IsBack,BackContent,IsZZ,CardNo,UserNo,YDNote"

    Private Sub frmTuoyunLocal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Item order matters: btnSave stores cboZSFWay.SelectedIndex as ZSFWay and
        ' cboDSFWay.SelectedIndex as DSFType, and YDFModify restores them by index. Both lists
        ' must be filled before ResetControl and chkZS_CheckedChanged set their indexes.
        cboZSFWay.Items.AddRange(New Object() {"", "现付", "到付"})
        cboDSFWay.Items.AddRange(New Object() {"未返", "已返"})
        ' RefreshData fills the combos before ResetControl sets each of them to index 0.
        ' ResetControl also fetches a waybill number before getDataBind lists the local waybills.
        Call RefreshData()
        Call ResetControl()
        Call getDataBind()
    End Sub

    ''' <summary>
    ''' The lists come from the server as in frmTuoyun0; the goods names from the local table.
    ''' </summary>
    Private Sub RefreshData()
        ' Each step runs in order inside one Try, so a failure stops the combos after it from
        ' being refilled.
        Dim mDb As New DBClass
        Dim dt As New DataTable
        Try
            mDb.chPackages(cboPackage)
            mDb.chYFWay(CurrentLtdNo, CurrentVersion, cboYFWay)
            mDb.chhzGroups(CurrentLtdNo, cboEndLtd)
            dt.Columns.Add("No", GetType(String))
            dt.Columns.Add("Name", GetType(String))
            ' The current company is row 0, so ResetControl's SelectedIndex = 0 makes it the
            ' default source, and group members follow.
            dt.Rows.Add(CurrentLtdNo, CurrentLtdShortName)
            For Each r As DataRow In mDb.gethzGroups(CurrentLtdNo).Rows
                dt.Rows.Add(r("LtdNo"), r("LtdShortName"))
            Next
            cboSourceLtd.DisplayMember = "Name"
            cboSourceLtd.ValueMember = "No"
            cboSourceLtd.DataSource = dt
            frmTuoyun0.chCombo(cboDaozhan, mDb.getLines(CurrentLtdNo), "LineCode", "LineName")
            ' The same table backs both unit combos, the phone lookup in
            ' cboshUnit_SelectedIndexChanged, and frmGuestView. It is replaced only here.
            m_dtGuests = mDb.getGuests(CurrentLtdNo)
            frmTuoyun0.chCombo(cbotyUnit, m_dtGuests, "GuestNo", "GuestName")
            frmTuoyun0.chCombo(cboshUnit, m_dtGuests, "GuestNo", "GuestName")
            chGoodsName()
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub chGoodsName()
        ' Goods names are read from the local OLE database, sorted by XuHao and then GNo.
        Dim dt As DataTable = New DBClassOLE().ExecuteSqlDt("Select GNo,GName From YDT_GoodsName Order By XuHao,GNo")
        ' When the query gives Nothing, an empty table with the same two columns still lets the
        ' combo bind.
        If dt Is Nothing Then
            dt = New DataTable
            dt.Columns.Add("GNo", GetType(String))
            dt.Columns.Add("GName", GetType(String))
        End If
        frmTuoyun0.chCombo(cboGoodsName, dt, "GNo", "GName")
    End Sub

    ''' <summary>
    ''' The server's next waybill number, or one past the highest local one when that is not lower,
    ''' so waybills not yet uploaded keep their numbers.
    ''' </summary>
    Private Function getTopYDNo() As String
        Dim sNo As String = New DBClass().getTopYDNo(CurrentLtdNo, CurrentUserNo)
        ' Each "_" matches exactly one character, so only numbers made of the company prefix plus
        ' six characters count. With prefix A1, A1000123 matches and A10001234 does not.
        Dim dt As DataTable = New DBClassOLE().ExecuteSqlDt("Select Max(YDNo) From YDT_YDFTable Where YDNo Like ?", CurrentLtdNo & "______")
        ' The string comparison works because both numbers share the prefix and length. A local
        ' max of A1000118 against server A1000120 keeps the server's number, while A1000125 moves
        ' to the local sequence.
        If Not IsDBNull(dt.Rows(0)(0)) AndAlso CStr(dt.Rows(0)(0)) >= sNo Then
            sNo = DBClass.getNextNo(CurrentLtdNo, dt.Rows(0)(0), 6)
        End If
        Return sNo
    End Function

    Private Sub ResetControl()
        ' Clearing this puts btnSave back into insert mode.
        m_ModifyNo = ""
        btnSave.Text = "确定保存"
        txtYear.Text = CurrentYear.ToString
        txtMonth.Text = CurrentMonth.ToString
        txtDay.Text = CurrentDate.ToString
        txtAttachID.Text = ""
        txttyUnitTel.Text = ""
        txtJianshu.Text = ""
        txtYFYF.Text = "0.0"
        txtTFYF.Text = "0.0"
        txtDSF.Text = "0.0"
        txtDSK.Text = "0.0"
        cboDSFWay.SelectedIndex = 0
        chkZS.Checked = False
        ' Setting Checked to False raises CheckedChanged only when it was True. This direct call
        ' resets the fee box and its combo even when chkZS was already unchecked, as on first
        ' load.
        chkZS_CheckedChanged(chkZS, EventArgs.Empty)
        chkBJ.Checked = False
        txtBJE.Text = "0.0"
        txtBJF.Text = "0.0"
        chkHD.Checked = False
        txtHDContent.Text = ""
        chkZZ.Checked = False
        txtCardNo.Text = ""
        txtNote.Text = ""
        Try
            ' If this fetch throws, the loop below is skipped and the combos keep their current
            ' selections.
            lblYDNo.Text = getTopYDNo()
            ' Every combo needs at least one item here. Index 0 on cboYFWay strips 免费 from the
            ' note, and index 0 on cboshUnit clears the phone through their handlers.
            For Each c As ComboBox In New ComboBox() {cboSourceLtd, cboDaozhan, cboEndLtd, cbotyUnit, cboshUnit, cboGoodsName, cboPackage, cboYFWay}
                c.SelectedIndex = 0
            Next
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
        ' This runs outside the Try, so the receiver phone is cleared even when the number fetch
        ' or the selections fail.
        txtshTel.Text = ""
        txtAttachID.Focus()
    End Sub

    ''' <summary>
    ''' The local waybills not yet uploaded, newest first.
    ''' </summary>
    Private Sub getDataBind()
        Dim dt As DataTable
        ' The grid is emptied first, so a failed or empty query leaves no old rows behind.
        dgView.Rows.Clear()
        Try
            dt = New DBClassOLE().ExecuteSqlDt("Select * From YDT_YDFTable Where IsUpload=0 Order By YDNo Desc")
            If dt Is Nothing Then Return
            For Each r As DataRow In dt.Rows
                AddYDRow(dgView, r)
            Next
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' One waybill as a row of the 18 waybill columns this grid, frmZDManageLocal's and
    ''' frmLocalYDSearch's share.
    ''' </summary>
    Friend Shared Sub AddYDRow(ByVal uGrid As DataGridView, ByVal r As DataRow)
        ' The values go in the grids' column order. A column change must be made in this call and
        ' in all three grids together.
        uGrid.Rows.Add(r("YDNo"), r("AttachID"), ToShortDate(r("shoulitime")), r("DZText"), r("tyUnitName"), r("tyUnitTel"), _
            r("shUnitName"), r("shUnitTel"), r("GoodsName"), r("Jianshu"), strNumber(r("YFYF")), strYFWay(r("YFWay")), _
            strNumber(r("TFYF")), strNumber(r("DSYF")), strNumber(r("DaishouHK")), strNumber(r("ZSF")), strNumber(r("BJF")), r("YDNote"))
    End Sub

    ''' <summary>
    ''' Inserts the waybill under lblYDNo, or writes back the one YDFModify loaded while it is still
    ''' on no manifest and not uploaded.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If CleanInput(txtAttachID.Text).Length = 0 Then
            MsgBox("请输入附件号!", MsgBoxStyle.Information, "提示")
            txtAttachID.Focus()
            Return
        End If
        If cboDaozhan.Text.Trim.Length = 0 Then
            MsgBox("请选择到站!", MsgBoxStyle.Information, "提示")
            cboDaozhan.Focus()
            Return
        End If
        ' SelectedIndex below 1 rejects both no selection and the list's first item.
        If cboEndLtd.SelectedIndex < 1 Then
            MsgBox("请选择接收单位!", MsgBoxStyle.Information, "提示")
            cboEndLtd.Focus()
            Return
        End If
        ' IsNumeric also passes decimals such as 2.5, which CInt below rounds to 2.
        If Not IsNumeric(txtJianshu.Text.Trim) Then
            MsgBox("件数录入错误!", MsgBoxStyle.Information, "提示")
            txtJianshu.Focus()
            Return
        End If
        If Not IsNumeric(txtYFYF.Text.Trim) Then
            MsgBox("运费输入错误!", MsgBoxStyle.Information, "提示")
            txtYFYF.Focus()
            Return
        End If
        If cboYFWay.SelectedIndex < 1 Then
            MsgBox("请选择运费付款方式!", MsgBoxStyle.Information, "提示")
            cboYFWay.Focus()
            Return
        End If
        Dim sDate As Date
        ' The date is parsed from year, month and day joined with dashes, so a day 30 in month 2
        ' fails here.
        If Not Date.TryParse(txtYear.Text.Trim & "-" & txtMonth.Text.Trim & "-" & txtDay.Text.Trim, sDate) Then
            MsgBox("受理日期录入错误!", MsgBoxStyle.Information, "提示")
            txtYear.Focus()
            Return
        End If
        ' The selected payment code is stored as YFWay, and strYFWayToYFWay0 derives YFWay0 from
        ' it.
        Dim sYFWay As String = cboYFWay.SelectedValue.ToString
        ' The values are positional OLE parameters matching YDColumns, with lblYDNo last. The
        ' station text fills DDCity and DZText, and DZCode gets the list code only for an item
        ' past index 0. Val turns "abc" into 0 and "12abc" into 12. In update mode lblYDNo holds
        ' m_ModifyNo, so the last value feeds the Where clause.
        Dim v() As Object = {sDate, CleanInput(txtAttachID.Text), cboSourceLtd.SelectedValue, cboDaozhan.Text.Trim, _
            IIf(cboDaozhan.SelectedIndex > 0, cboDaozhan.SelectedValue, ""), cboDaozhan.Text.Trim, cboEndLtd.SelectedValue, _
            IIf(cbotyUnit.SelectedIndex > 0, cbotyUnit.SelectedValue, "0"), cbotyUnit.Text.Trim, txttyUnitTel.Text.Trim, _
            IIf(cboshUnit.SelectedIndex > 0, cboshUnit.SelectedValue, ""), cboshUnit.Text.Trim, txtshTel.Text.Trim, _
            cboGoodsName.Text.Trim, CInt(txtJianshu.Text.Trim), cboPackage.Text.Trim, strYFWayToYFWay0(sYFWay), Val(txtYFYF.Text), sYFWay, _
            Val(txtTFYF.Text), Val(txtDSF.Text), cboDSFWay.SelectedIndex, Val(txtDSK.Text), _
            IIf(chkZS.Checked, 1, 0), Val(txtZSF.Text), cboZSFWay.SelectedIndex, IIf(chkBJ.Checked, 1, 0), Val(txtBJF.Text), Val(txtBJE.Text), _
            IIf(chkHD.Checked, 1, 0), txtHDContent.Text.Trim, IIf(chkZZ.Checked, 1, 0), txtCardNo.Text.Trim, CurrentUserNo, txtNote.Text.Trim, _
            lblYDNo.Text.Trim}
        Dim sql As String
        If m_ModifyNo.Length = 0 Then
            ' With 36 values, "?" plus 35 copies of ",?" gives 36 placeholders. With 3 values the
            ' result would be "?,?,?".
            sql = "Insert Into YDT_YDFTable(" & YDColumns & ",YDNo) values(?" & New String("?"c, v.Length - 1).Replace("?", ",?") & ")"
        Else
            ' Replacing each comma yields "shoulitime=?,AttachID=?,...,YDNote=?", which is 35
            ' placeholders plus YDNo in the Where clause. The IsZD and IsUpload guard makes the
            ' update touch no row once the waybill is on a manifest or uploaded.
            sql = "Update YDT_YDFTable Set " & YDColumns.Replace(",", "=?,") & "=? Where YDNo=? And IsZD=0 And IsUpload=0"
        End If
        Try
            ' Any affected-row count other than 1 falls to the refusal message, for an insert as
            ' well as an update.
            If New DBClassOLE().ExecuteSql(sql, v) = 1 Then
                MsgBox(IIf(m_ModifyNo.Length = 0, "保存成功!", "修改成功!"), MsgBoxStyle.Information, "提示")
                ' ResetControl leaves modify mode and fetches a new number, which getTopYDNo now
                ' computes with the just-saved local row included.
                ResetControl()
                getDataBind()
            Else
                MsgBox("该运单已装车或已上传,不能修改!", MsgBoxStyle.Information, "提示")
            End If
        Catch ex As Exception
            MsgBox("保存失败:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the waybill into the entry boxes; 确定修改 then saves it back. A waybill on a manifest
    ''' or uploaded is refused.
    ''' </summary>
    Private Sub YDFModify(ByVal uYDNo As String, ByVal uRow As Integer)
        Dim dt As DataTable
        Try
            ' The same guard as the update, so a waybill is loaded only while a save can still
            ' write it back.
            dt = New DBClassOLE().ExecuteSqlDt("Select * From YDT_YDFTable Where YDNo=? And IsZD=0 And IsUpload=0", uYDNo)
            If dt Is Nothing Then
                MsgBox("该运单已装车或已上传,不能修改!", MsgBoxStyle.Information, "提示")
                Return
            End If
            Dim r As DataRow = dt.Rows(0)
            Dim d As Date = r("shoulitime")
            txtYear.Text = d.Year.ToString
            txtMonth.Text = d.Month.ToString
            txtDay.Text = d.Day.ToString
            ' Source and receiving company are selected by value, while station, units, goods and
            ' package are restored as typed text.
            cboSourceLtd.SelectedValue = r("SourceLtdNo")
            txtAttachID.Text = r("AttachID")
            cboDaozhan.Text = r("DZText")
            cboEndLtd.SelectedValue = r("EndLtdNo")
            cbotyUnit.Text = r("tyUnitName")
            txttyUnitTel.Text = r("tyUnitTel")
            cboshUnit.Text = r("shUnitName")
            ' The phone is assigned after the unit, so the stored phone replaces whatever the
            ' unit's selection handler writes.
            txtshTel.Text = r("shUnitTel")
            cboGoodsName.Text = r("GoodsName")
            cboPackage.Text = r("Package")
            txtJianshu.Text = r("Jianshu").ToString
            ' Selecting the payment type runs cboYFWay_SelectedIndexChanged, which resets TFYF and
            ' may rewrite the note. Both are assigned after this, so the stored values win.
            cboYFWay.SelectedValue = r("YFWay")
            txtYFYF.Text = strNumber(r("YFYF"), 1)
            txtTFYF.Text = strNumber(r("TFYF"), 1)
            txtDSF.Text = strNumber(r("DSYF"), 1)
            ' DSFType is stored as the cboDSFWay index, so it must be 0 or 1.
            cboDSFWay.SelectedIndex = r("DSFType")
            txtDSK.Text = strNumber(r("DaishouHK"), 1)
            ' A change here runs chkZS_CheckedChanged, which resets ZSF and ZSFWay. They are
            ' loaded right after, so the stored values stay.
            chkZS.Checked = (r("IsZS") = 1)
            txtZSF.Text = strNumber(r("ZSF"), 1)
            cboZSFWay.SelectedIndex = r("ZSFWay")
            chkBJ.Checked = (r("IsBJ") = 1)
            txtBJE.Text = strNumber(r("BJE"), 1)
            txtBJF.Text = strNumber(r("BJF"), 1)
            chkHD.Checked = (r("IsBack") = 1)
            txtHDContent.Text = r("BackContent")
            chkZZ.Checked = (r("IsZZ") = 1)
            txtCardNo.Text = r("CardNo")
            txtNote.Text = r("YDNote")
            lblYDNo.Text = uYDNo
            ' This is set only after every field has loaded, so btnSave switches to update only on
            ' a complete load.
            m_ModifyNo = uYDNo
            btnSave.Text = "确定修改"
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub YDDelete(ByVal uYDNo As String, ByVal uRow As Integer)
        Try
            ' The same guard as saving applies, and the grid row is removed only when exactly one
            ' row was deleted.
            If New DBClassOLE().ExecuteSql("Delete From YDT_YDFTable Where YDNo=? And IsZD=0 And IsUpload=0", uYDNo) = 1 Then
                ' The grid is not rebuilt, so uRow must still point at the row the number came
                ' from.
                dgView.Rows.RemoveAt(uRow)
                MsgBox("删除成功!", MsgBoxStyle.Information, "提示")
            Else
                MsgBox("该运单已装车或已上传,不能删除!", MsgBoxStyle.Information, "提示")
            End If
        Catch ex As Exception
            MsgBox("删除失败:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If MsgBox("确实要撤销吗?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "提示") = MsgBoxResult.Yes Then
            ' ResetControl also leaves modify mode and takes a fresh waybill number.
            ResetControl()
        End If
    End Sub

    Private Sub tsbNewYD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNewYD.Click
        ' This only reloads the not-yet-uploaded list. The entry boxes are untouched.
        getDataBind()
    End Sub

    Private Sub tsmGoodsName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmGoodsName.Click
        Dim fm As New frmGoodsNameLocal
        fm.StartPosition = FormStartPosition.CenterParent
        fm.ShowDialog()
        Try
            ' The goods list is reloaded after the modal dialog closes.
            chGoodsName()
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub tsbGuests_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbGuests.Click
        Dim Fm As New frmGuestView
        ' The dialog gets this form's guest table object, loaded by the last RefreshData.
        Fm.mGDT = m_dtGuests
        Fm.StartPosition = FormStartPosition.CenterParent
        Fm.ShowDialog()
    End Sub

    Private Sub tsbRefreshData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbRefreshData.Click
        ' The lists are reloaded before ResetControl selects index 0 in them, and any entry in
        ' progress is discarded.
        RefreshData()
        ResetControl()
    End Sub

    Private Sub tsbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' An empty grid does nothing. The waybill number is taken from the first column of the current
    ''' row.
    ''' </summary>
    Private Sub tlmModify_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tlmModify.Click
        If dgView.Rows.Count = 0 Then
            Return
        End If

        Dim iRow As Integer
        Dim strYDno As String
        ' The waybill comes from the row holding the current cell, not from any multi-row
        ' selection.
        iRow = dgView.CurrentCell.RowIndex
        strYDno = dgView.Rows(iRow).Cells(0).Value.ToString()
        YDFModify(strYDno, iRow)
    End Sub

    Private Sub tlmDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tlmDelete.Click
        If dgView.Rows.Count = 0 Then
            Return
        End If
        Dim iRow As Integer
        Dim strYDno As String
        iRow = dgView.CurrentCell.RowIndex
        ' The number is read and the waybill deleted only after the user answers Yes.
        If MsgBox("确实要删除该运单吗?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "提示") = MsgBoxResult.Yes Then
            strYDno = dgView.Rows(iRow).Cells(0).Value.ToString()
            YDDelete(strYDno, iRow)
        End If
    End Sub

    Private Sub tlmPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tlmPrint.Click
        If dgView.Rows.Count = 0 Then
            Return
        End If
        ' The waybill number is the grid's first column, as AddYDRow writes it.
        Dim strYDno As String = dgView.Rows(dgView.CurrentCell.RowIndex).Cells(0).Value.ToString()
        Try
            ' There is no IsZD or IsUpload filter, so any local waybill in the table can be
            ' printed.
            Dim r As DataRow = New DBClassOLE().ExecuteSqlDt("Select * From YDT_YDFTable Where YDNo=?", strYDno).Rows(0)
            Dim p As New PrintClass
            p.m_HeadTitle = CurrentLtdName
            ' The print record is filled from the stored row, with shoulitime used as AddedDate.
            p.m_YDDetail = New YDDetail With {.YDNo = r("YDNo"), .SourceLtdNo = r("SourceLtdNo"), .DZText = r("DZText"), _
                .DDCity = r("DDCity"), .AttachID = r("AttachID"), .tyUnitName = r("tyUnitName"), .tyUnitTel = r("tyUnitTel"), _
                .shUnitName = r("shUnitName"), .shUnitTel = r("shUnitTel"), .GoodsName = r("GoodsName"), .Package = r("Package"), _
                .Jianshu = r("Jianshu"), .YFYF = r("YFYF"), .TFYF = r("TFYF"), .ZSF = r("ZSF"), .BJF = r("BJF"), .DSYF = r("DSYF"), _
                .DSFType = r("DSFType"), .YFWay = r("YFWay"), .DaishouHK = r("DaishouHK"), .CardNo = r("CardNo"), _
                .YDNote = r("YDNote"), .AddedDate = r("shoulitime")}
            ' Any failure while reading the row, building the record or printing ends in the
            ' message box below.
            p.PPrint()
        Catch ex As Exception
            MsgBox("打印错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub txtZSF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZSF.Enter
        ' The fee box is highlighted while it has focus and turns white again on Leave.
        txtZSF.BackColor = Color.LightBlue
    End Sub

    Private Sub txtZSF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZSF.Leave
        txtZSF.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Index 0 only strips the free marker from the note and leaves the freight input as it is.
    ''' Every other choice resets freight to 0.0, so an amount typed under the previous payment type
    ''' never carries over.
    ''' </summary>
    Private Sub cboYFWay_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYFWay.SelectedIndexChanged
        ' -1 occurs while the list has no selection, for example during rebinding.
        If cboYFWay.SelectedIndex = -1 Then
            Return
        End If
        If cboYFWay.SelectedIndex = 0 Then
            txtNote.Text = txtNote.Text.Replace("免费", "")
            Return
        End If
        ' The code alone decides the branch. 031 is the only code that leaves TFYF editable.
        Select Case cboYFWay.SelectedValue.ToString.Trim
            Case "031"
                txtTFYF.ReadOnly = False
                txtTFYF.Text = "0.0"
                If txtNote.Text.Trim.Length > 0 Then
                    txtNote.Text = txtNote.Text.Replace("免费", "")
                End If
            Case "05"
                txtTFYF.ReadOnly = True
                txtTFYF.Text = "0.0"
                ' This replaces the whole note, so any text already in it is lost.
                txtNote.Text = "免费"
            Case Else
                txtTFYF.ReadOnly = True
                txtTFYF.Text = "0.0"
                If txtNote.Text.Trim.Length > 0 Then
                    txtNote.Text = txtNote.Text.Replace("免费", "")
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Both states reset the fee to 0.0. The combo must hold at least two items, or setting index 1
    ''' throws.
    ''' </summary>
    Private Sub chkZS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkZS.CheckedChanged
        If chkZS.Checked Then
            txtZSF.Text = "0.0"
            txtZSF.ReadOnly = False
            cboZSFWay.Enabled = True
            ' Item 1 is the choice paired with a checked box, and item 0, the blank, with an
            ' unchecked one.
            cboZSFWay.SelectedIndex = 1
            txtZSF.TabStop = True
        Else
            txtZSF.Text = "0.0"
            txtZSF.ReadOnly = True
            ' TabStop is turned off while the fee is read-only, so Enter-driven tabbing skips it.
            txtZSF.TabStop = False
            cboZSFWay.SelectedIndex = 0
            cboZSFWay.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Index 0 counts as no customer, the same as -1, and clears the phone.
    ''' </summary>
    Private Sub cboshUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboshUnit.SelectedIndexChanged
        If cboshUnit.SelectedIndex = -1 Then txtshTel.Text = "" : Return
        If cboshUnit.SelectedIndex = 0 Then txtshTel.Text = "" : Return
        Try
            ' The selected GuestNo is looked up in m_dtGuests to find the phone.
            Dim strGNo As String = cboshUnit.SelectedValue.ToString.Trim
            Dim tDataView As New DataView(m_dtGuests)
            ' Single quotes are doubled so the value stays a valid RowFilter literal, e.g. A'1
            ' becomes 'A''1'.
            tDataView.RowFilter = "GuestNo='" & strGNo.Replace("'", "''") & "'"
            If tDataView.Count > 0 Then
                ' Only the first matching guest is used. A null telephone fails CStr and ends in
                ' the message box below.
                txtshTel.Text = CStr(tDataView.Item(0)("telephone"))
            Else
                txtshTel.Text = ""
            End If
        Catch ex As Exception
            MsgBox("错误:" & ex.Message, MsgBoxStyle.Information, "提示")
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Enter sends a Tab keystroke, so focus moves to the next control in tab order.
    ''' </summary>
    Private Sub txtAttachID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAttachID.KeyDown, txttyUnitTel.KeyDown, txtshTel.KeyDown, txtJianshu.KeyDown, txtYFYF.KeyDown, txtDSF.KeyDown, txtDSK.KeyDown, txtTFYF.KeyDown, txtZSF.KeyDown, txtBJE.KeyDown, txtBJF.KeyDown, txtHDContent.KeyDown, txtCardNo.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
            Return
        End If
    End Sub

    Private Sub cboDaozhan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDaozhan.KeyDown, cboEndLtd.KeyDown, cbotyUnit.KeyDown, cboshUnit.KeyDown, cboGoodsName.KeyDown, cboPackage.KeyDown, cboYFWay.KeyDown, cboDSFWay.KeyDown
        ' The combo boxes use the same Enter-to-Tab movement as the text boxes.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
            Return
        End If
    End Sub


End Class
