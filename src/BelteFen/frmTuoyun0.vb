Imports System.Data.SqlClient

Partial Public Class frmTuoyun0
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handlers anywhere in this partial class attach through Handles clauses.
    ''' Assigning a new control to one of these fields moves those handlers from the old instance to
    ''' the new one. Setting the field to Nothing removes them.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNewYD As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbGuests As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRiqing As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRefreshData As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlBox As System.Windows.Forms.Panel
    ''' <summary>
    ''' Friend access exposes this grid, and every other control declared here, to any code in the
    ''' same assembly, not only to this form.
    ''' </summary>
    Friend WithEvents dgView As System.Windows.Forms.DataGridView
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCardNo As System.Windows.Forms.TextBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents chkZZ As System.Windows.Forms.CheckBox
    Friend WithEvents txtHDContent As System.Windows.Forms.TextBox
    Friend WithEvents chkHD As System.Windows.Forms.CheckBox
    Friend WithEvents txtBJF As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtBJE As System.Windows.Forms.TextBox
    Friend WithEvents chkBJ As System.Windows.Forms.CheckBox
    Friend WithEvents cboZSFWay As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtZSF As System.Windows.Forms.TextBox
    Friend WithEvents chkZS As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDSK As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtDSF As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtTFYF As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboYFWay As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtYFYF As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboPackage As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtJianshu As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtshTel As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Bound by chGuests with GuestName as both value and display text, so its SelectedValue is a
    ''' name, and btnSave reads only its trimmed Text.
    ''' </summary>
    Friend WithEvents cboshUnit As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' The Handles clause attaches this handler, so InitControl runs once each time the form loads.
    ''' </summary>
    Private Sub frmTuoyun0_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitControl()
    End Sub

    Private Sub InitControl()
        ' The items go in before ResetControl, which sets cboDSFWay.SelectedIndex to 0; on an
        ' empty ComboBox that throws. btnSave stores the selected index of both combos: 0, 1 or 2
        ' for cboZSFWay and 0 or 1 for cboDSFWay.
        cboZSFWay.Items.AddRange(New String() {"", "现付", "提付"})
        cboDSFWay.Items.AddRange(New String() {"未返", "已返"})
        ' Default label count; btnSave parses it with Int32.Parse only when label printing is
        ' checked.
        txtBQSL.Text = "1"
        ' Binding comes before ResetControl so the cleared Text applies to a bound list, and the
        ' grid fills last.
        chGoodsName()
        ResetControl()
        getDataBind()
    End Sub

    ''' <summary>
    ''' Empties the entry for the next waybill. tsbRefreshData gives the next number and its
    ''' attachment prefix; the acceptance date is today.
    ''' </summary>
    Private Sub ResetControl()
        ' Called with Nothing for sender and e, so that handler must not read either one.
        tsbRefreshData_Click(Nothing, Nothing)
        txtYear.Text = Today.Year.ToString
        txtMonth.Text = Today.Month.ToString
        txtDay.Text = Today.Day.ToString
        cbotyUnit.Text = "" : txttyUnitTel.Text = ""
        cboshUnit.Text = "" : txtshTel.Text = ""
        cboGoodsName.Text = "" : m_GNote = ""
        txtJianshu.Text = "" : txtYFYF.Text = ""
        ' Freight collected on delivery is reset to zero and locked on every new entry.
        txtTFYF.Text = "0.0" : txtTFYF.ReadOnly = True
        txtDSF.Text = "0.0" : txtDSK.Text = "0.0"
        cboDSFWay.SelectedIndex = 0
        ' Setting Checked to False raises no CheckedChanged when the box is already unchecked, so
        ' each handler is called directly to bring its dependent fields back to the unchecked
        ' state.
        chkZS.Checked = False : chkZS_CheckedChanged(Nothing, Nothing)
        chkBJ.Checked = False : chkBJ_CheckedChanged(Nothing, Nothing)
        chkHD.Checked = False : chkHD_CheckedChanged(Nothing, Nothing)
        txtNote.Text = ""
    End Sub

    ''' <summary>
    ''' Binds uCbo to the uValue and uName columns of uDT after a blank row "0", like
    ''' DBClass.chhzGroups.
    ''' </summary>
    Friend Shared Sub chCombo(ByVal uCbo As ComboBox, ByVal uDT As DataTable, ByVal uValue As String, ByVal uName As String)
        ' A fresh two-column table is built for each call, so the combo never shares rows with
        ' uDT.
        Dim mDT As New DataTable
        mDT.Columns.Add("No", GetType(String))
        mDT.Columns.Add("Name", GetType(String))
        ' The blank row "0" always sits at index 0, so callers treat SelectedIndex < 1 as nothing
        ' chosen and "0" as the empty value. Example: uDT rows (L01, A) and (L02, B) give items
        ' "", A, B with values "0", L01, L02.
        mDT.Rows.Add("0", "")
        For Each mRow As DataRow In uDT.Rows
            mDT.Rows.Add(mRow(uValue), mRow(uName))
        Next
        ' The display and value members are set before DataSource, so the list binds with them on
        ' the first assignment.
        uCbo.DisplayMember = "Name"
        uCbo.ValueMember = "No"
        uCbo.DataSource = mDT
    End Sub

    ''' <summary>
    ''' Consignors by GuestNo; consignees are the same guests, picked by name.
    ''' </summary>
    Private Sub chGuests()
        ' This assigns the reference, so both fields name the same DataTable object.
        m_dtSHGuests = m_dtGuests
        chCombo(cbotyUnit, m_dtGuests, "GuestNo", "GuestName")
        chCombo(cboshUnit, m_dtSHGuests, "GuestName", "GuestName")
    End Sub

    Private Sub chLines()
        ' Index 0 is the blank row, so btnSave refuses the waybill until a real station is picked.
        chCombo(cboDaozhan, m_dtLines, "LineCode", "LineName")
    End Sub

    ''' <summary>
    ''' The user's own goods names and the branch's shared ones (frmGoodsName).
    ''' </summary>
    Private Sub chGoodsName()
        Try
            ' If(…, "") sends an empty string when the current branch or user is Nothing.
            chCombo(cboGoodsName, New DBClass().getTable("Select GNo,GName From dbo.YDT_GoodsName Where sLtdNo=@sLtdNo And (UserNo=@UserNo Or IsPublic=1) Order By GNo", _
                New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlParameter("@UserNo", If(CurrentUserNo, ""))), "GNo", "GName")
        Catch ex As Exception
            ' On failure the combo stays unbound and the message gives no detail; InitControl
            ' still goes on.
            MsgBox("加载数据错误!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Function getGNote(ByVal uGNo As String) As String
        ' Returns the first column of the first matching row, or "" when GNo matches nothing.
        Dim mDT As DataTable = New DBClass().getTable("Select GNote From dbo.YDT_GoodsName Where GNo=@GNo", New SqlParameter("@GNo", uGNo))
        If mDT.Rows.Count = 0 Then Return ""
        Return mDT.Rows(0)(0).ToString
    End Function

    ''' <summary>
    ''' Today's waybills of this user, as frmRiqing lists them.
    ''' </summary>
    Private Sub getDataBind()
        ' Clearing first keeps a reload after each save from duplicating rows.
        dgView.Rows.Clear()
        Try
            ' An exception stops the loop; rows added before it stay in the grid.
            For Each mRow As DataRow In frmRiqing.getTodayYD().Rows
                frmRiqing.AddYDRow(dgView, mRow)
            Next
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Checks one box by a NetModule Val* rule (uRule). A failure shows "uName输入错误:" with the
    ''' rule's reason and puts the focus there.
    ''' </summary>
    Friend Shared Function ValBox(ByVal uTxt As TextBox, ByVal uName As String, ByVal uRule As Action(Of TextBox)) As Boolean
        ' A rule signals a bad value by throwing; its exception Message becomes the shown reason.
        ' Callers chain ValBox with AndAlso, so checking stops at the first bad box, which gets
        ' the focus.
        Try
            uRule(uTxt)
            Return True
        Catch ex As Exception
            MsgBox(uName & "输入错误:" & ex.Message, MsgBoxStyle.Information, "提示")
            uTxt.Focus()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the waybill into dbo.YDT_YDFTable for the current branch and, once written, adds it to
    ''' its route's day totals; returns the rows written.
    ''' </summary>
    Friend Shared Function InsertYD(ByVal uYD As YDDetail) As Integer
        ' Each name must be both a column of dbo.YDT_YDFTable and a public field of YDDetail. The
        ' loop reads the field by name, and a name with no such field makes GetField return
        ' Nothing, so GetValue throws.
        Dim mCols As String = "YDNo,LNo,ShouliTime,AttachID,SourceLtdNo,QyCity,DDCity,DZCode,DZText,EndLtdNo,tyUnitNo,tyUnitName,tyUnitTel,shUnitNo,shUnitName,shUnitTel," & _
            "GoodsName,Jianshu,Package,PackageState,YFWay0,YFYF,YFWay,TFYF,DSYF,DSFType,YFDaozhan,DaishouHK,IsZS,ZSF,ZSFWay,IsBJ,BJF,BJE,IsBack,BackContent,IsZZ,CardNo,Tel,UserNo,YDNote,AddedDate"
        ' @sLtdNo is added on its own because it is not a YDDetail field.
        Dim mParas As New List(Of SqlParameter) From {New SqlParameter("@sLtdNo", If(CurrentLtdNo, ""))}
        For Each mCol As String In mCols.Split(","c)
            ' Field values of Nothing are sent as ""; boxed value-type fields are never Nothing.
            mParas.Add(New SqlParameter("@" & mCol, If(GetType(YDDetail).GetField(mCol).GetValue(uYD), "")))
        Next
        ' Replace puts "@" after each comma, and the leading "@" covers the first name. For
        ' example "YDNo,LNo" becomes "@YDNo,@LNo", so the values keep the column order.
        Dim mRows As Integer = New DBClass().ExecuteSql("Insert Into dbo.YDT_YDFTable(sLtdNo," & mCols & ") values(@sLtdNo,@" & mCols.Replace(",", ",@") & ")", mParas.ToArray)
        ' Route totals change only when exactly one row was inserted. They are keyed by route name
        ' and acceptance time.
        If mRows = 1 Then UpdateLineYFDay(uYD.DZText, uYD.YFYF, uYD.TFYF, uYD.ShouliTime, 1)
        Return mRows
    End Function

    ''' <summary>
    ''' Adds one waybill (uSign 1) to its route's day totals, or takes it off (uSign -1), through
    ''' dbo.yd_UpdateLineYFDay as frmYFModify calls it.
    ''' </summary>
    Private Shared Sub UpdateLineYFDay(ByVal uDZText As String, ByVal uYFYF As Single, ByVal uTFYF As Single, ByVal uDate As Date, ByVal uSign As Integer)
        ' uSign scales every amount. With YFYF 120, TFYF 30 and uSign -1, the call sends -120, -30
        ' and a piece count of -1. CObj makes the object-value constructor apply, so a value such
        ' as 0 is not taken as a SqlDbType.
        Call New DBClass().ExecuteSql("Exec dbo.yd_UpdateLineYFDay @LineName=@LineName,@sLtdNo=@sLtdNo,@sumYFYFout=@sumYFYFout,@sumTFYFout=@sumTFYFout,@sDate=@sDate,@sumPSout=@sumPSout", _
            New SqlParameter("@LineName", If(uDZText, "")), New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlParameter("@sumYFYFout", CObj(uSign * uYFYF)), _
            New SqlParameter("@sumTFYFout", CObj(uSign * uTFYF)), New SqlParameter("@sDate", uDate), New SqlParameter("@sumPSout", CObj(uSign)))
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim mYD As New YDDetail
        ' SelectedIndex < 1 covers both no selection (-1) and the blank row (0). Each failed check
        ' shows a message, focuses the control and returns without saving.
        If cboDaozhan.SelectedIndex < 1 Then
            MsgBox("请选择到站!", MsgBoxStyle.Information, "提示")
            cboDaozhan.Focus()
            Return
        End If
        ' The attachment number is cleaned before the emptiness check, so input that cleans down
        ' to nothing is rejected.
        mYD.AttachID = CleanInput(txtAttachID.Text.Trim)
        If mYD.AttachID.Length = 0 Then
            MsgBox("请输入附件号!", MsgBoxStyle.Information, "提示")
            txtAttachID.Focus()
            Return
        End If
        If cboshUnit.Text.Trim.Length = 0 Then
            MsgBox("请输入收货人!", MsgBoxStyle.Information, "提示")
            cboshUnit.Focus()
            Return
        End If
        ' Running these checks first is what lets the CInt and Single.Parse calls below convert
        ' the boxes without throwing.
        If Not (ValBox(txtJianshu, "件数", AddressOf ValTboxInt) AndAlso ValBox(txtYFYF, "运费", Sub(t) ValTboxSng(t, False))) Then Return
        If cboYFWay.SelectedIndex < 1 Then
            MsgBox("请选择运费付款方式!", MsgBoxStyle.Information, "提示")
            cboYFWay.Focus()
            Return
        End If
        mYD.YFWay = cboYFWay.SelectedValue.ToString
        ' txtDSF comes last: the rule writes the amount back, and txtDSF_TextChanged may then move
        ' cboYFWay.
        If Not (ValBox(txtTFYF, "提付运费", AddressOf ValTboxSng) AndAlso ValBox(txtDSK, "代收货款", AddressOf ValTboxSng) AndAlso _
                ValBox(txtZSF, "直送费", AddressOf ValTboxSng) AndAlso ValBox(txtBJE, "保价额", AddressOf ValTboxSng) AndAlso _
                ValBox(txtBJF, "保价费", AddressOf ValTboxSng) AndAlso ValBox(txtDSF, "代收运费", AddressOf ValTboxSng)) Then Return

        mYD.YDNo = lblYDNo.Text.Trim
        mYD.SourceLtdNo = CurrentLtdNo
        mYD.QyCity = CurrentCity
        mYD.DZCode = cboDaozhan.SelectedValue.ToString
        mYD.DZText = cboDaozhan.Text.Trim
        mYD.DDCity = mYD.DZText
        ' "0" means no end branch or no consignor, the same value the blank combo row carries.
        mYD.EndLtdNo = "0"
        If cboEndLtd.SelectedIndex > 0 Then mYD.EndLtdNo = cboEndLtd.SelectedValue.ToString
        mYD.tyUnitNo = "0"
        If cbotyUnit.SelectedIndex > 0 Then mYD.tyUnitNo = cbotyUnit.SelectedValue.ToString
        mYD.tyUnitName = cbotyUnit.Text.Trim
        mYD.tyUnitTel = txttyUnitTel.Text.Trim
        mYD.shUnitName = cboshUnit.Text.Trim
        mYD.shUnitTel = txtshTel.Text.Trim
        mYD.GoodsName = cboGoodsName.Text.Trim
        mYD.Jianshu = CInt(txtJianshu.Text)
        mYD.Package = cboPackage.Text.Trim
        mYD.YFWay0 = strYFWayToYFWay0(mYD.YFWay)
        mYD.YFYF = Single.Parse(txtYFYF.Text)
        mYD.TFYF = Single.Parse(txtTFYF.Text)
        mYD.DSYF = Single.Parse(txtDSF.Text)
        ' Stores the index of the DSF way item added in InitControl.
        mYD.DSFType = cboDSFWay.SelectedIndex
        mYD.DaishouHK = Single.Parse(txtDSK.Text)
        mYD.IsZS = If(chkZS.Checked, 1, 0)
        mYD.ZSF = Single.Parse(txtZSF.Text)
        ' Stores the index of the ZSF way item, where 0 is the blank first item.
        mYD.ZSFWay = cboZSFWay.SelectedIndex
        mYD.IsBJ = If(chkBJ.Checked, 1, 0)
        mYD.BJE = Single.Parse(txtBJE.Text)
        mYD.BJF = Single.Parse(txtBJF.Text)
        mYD.IsBack = If(chkHD.Checked, 1, 0)
        mYD.BackContent = txtHDContent.Text.Trim
        mYD.IsZZ = If(chkZZ.Checked, 1, 0)
        mYD.CardNo = txtCardNo.Text.Trim
        mYD.Tel = m_tel
        mYD.UserNo = CurrentUserNo
        mYD.YDNote = txtNote.Text.Trim
        ' AddedDate takes the full current time. ShouliTime, set below, joins the entered day to
        ' the current time of day.
        mYD.AddedDate = Now
        Try
            ' Building the date inside the Try means an impossible day, such as month 13, is
            ' reported as a save failure.
            mYD.ShouliTime = New Date(CInt(txtYear.Text), CInt(txtMonth.Text), CInt(txtDay.Text)).Add(Now.TimeOfDay)
            If InsertYD(mYD) <> 1 Then
                MsgBox("保存失败!", MsgBoxStyle.Information, "提示")
                Return
            End If
        Catch ex As Exception
            MsgBox("保存失败:" & ex.Message, MsgBoxStyle.Information, "提示")
            Return
        End Try
        ' Printing runs only after a successful insert. PrintXP reloads the row from the database,
        ' so it prints what was stored rather than mYD.
        If chkPrintXP.Checked Then PrintXP(mYD.YDNo, CurrentLtdNo)
        If chkPrintBQ.Checked Then
            Try
                ' A label count that does not parse throws here and is reported as a label
                ' printing failure; the waybill is already saved.
                Call New PrintClass().PrintBX(CurrentLtdName, mYD.DZText, mYD.AttachID, mYD.shUnitName, ToShortDate(mYD.ShouliTime), Int32.Parse(txtBQSL.Text.Trim))
            Catch ex As Exception
                MsgBox("打印标签失败:" & ex.Message, MsgBoxStyle.Information, "提示")
            End Try
        End If
        ' The grid reloads before ResetControl, which then fetches the next waybill number.
        getDataBind()
        ResetControl()
        txtAttachID.Focus()
    End Sub

    ''' <summary>
    ''' Prints the saved waybill: PrintType 1 takes the two-copy layout, any other one copy.
    ''' </summary>
    Private Sub PrintXP(ByVal uYDNo As String, ByVal uLtdNo As String)
        Dim mPrint As New PrintClass
        Dim mDT As DataTable
        Try
            mDT = New DBClass().getTable("Select * From dbo.YDT_YDFTable Where YDNo=@YDNo And sLtdNo=@sLtdNo", _
                New SqlParameter("@YDNo", uYDNo), New SqlParameter("@sLtdNo", If(uLtdNo, "")))
            If mDT.Rows.Count = 0 Then Return
            mPrint.m_YDDetail = New YDDetail
            ' Each YDDetail field whose name matches a column with a non-null value is filled;
            ' Convert.ChangeType turns the column value into the field's type. Fields without a
            ' match keep their defaults.
            For Each mField As Reflection.FieldInfo In GetType(YDDetail).GetFields
                If mDT.Columns.Contains(mField.Name) AndAlso Not IsDBNull(mDT.Rows(0)(mField.Name)) Then
                    mField.SetValue(mPrint.m_YDDetail, Convert.ChangeType(mDT.Rows(0)(mField.Name), mField.FieldType))
                End If
            Next
            mPrint.m_HeadTitle = CurrentLtdName & "货物托运单"
            If PrintType = 1 Then mPrint.PPrint2() Else mPrint.PPrint()
        Catch ex As Exception
            MsgBox("打印失败:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the grid's current waybill unless it is already on a departure manifest (IsZD=1), and
    ''' takes it off its route's day totals.
    ''' </summary>
    Private Sub DeleteYD()
        ' With no rows or no current cell there is nothing to delete.
        If dgView.Rows.Count = 0 OrElse dgView.CurrentCell Is Nothing Then Return
        ' The row index is captured before the confirmation box, and every later step uses it.
        Dim mRow As Int32 = dgView.CurrentCell.RowIndex
        If MsgBox("确实要删除该运单吗?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "提示") <> MsgBoxResult.Yes Then Return
        ' The lambda builds a new parameter array on each call, because one SqlParameter cannot
        ' belong to two commands' parameter collections at once. The keys come from cells 0 and 1
        ' of the captured row.
        Dim mKeys As Func(Of SqlParameter()) = Function() {New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), _
                    New SqlParameter("@YDNo", dgView.Rows(mRow).Cells(0).Value.ToString), New SqlParameter("@LNo", CObj(Int16.Parse(dgView.Rows(mRow).Cells(1).Value.ToString)))}
        Try
            ' The amounts are read before the delete so they can still be taken off the route
            ' totals afterwards.
            Dim mDT As DataTable = New DBClass().getTable("Select DZText,YFYF,TFYF,ShouliTime From dbo.YDT_YDFTable Where sLtdNo=@sLtdNo And YDNo=@YDNo And LNo=@LNo", mKeys())
            ' With IsZD=0 in the WHERE clause, a waybill already on a manifest deletes 0 rows and
            ' falls to the "already departed" message, as does a row that no longer exists.
            If New DBClass().ExecuteSql("Delete From dbo.YDT_YDFTable Where sLtdNo=@sLtdNo And YDNo=@YDNo And LNo=@LNo And IsZD=0", mKeys()) = 1 Then
                UpdateLineYFDay(mDT.Rows(0)("DZText").ToString, CSng(mDT.Rows(0)("YFYF")), CSng(mDT.Rows(0)("TFYF")), CDate(mDT.Rows(0)("ShouliTime")), -1)
                ' Only the grid row is removed; the grid is not reloaded from the database.
                dgView.Rows.RemoveAt(mRow)
                MsgBox("删除成功!", MsgBoxStyle.Information, "提示")
            Else
                MsgBox("删除失败,运单已发车!", MsgBoxStyle.Information, "提示")
            End If
        Catch ex As Exception
            MsgBox("删除失败:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
