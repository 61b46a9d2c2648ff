Imports System.Windows.Forms
''' <summary>
''' A form for entering one arrival record. On load it fills the source-unit combo and sets default
''' dates, with one date on the day before CurrentDay. Choosing a unit fetches the document number
''' into a read-only box, so a unit must be picked before saving can pass. Saving checks the fields
''' in order, builds two dates from year, month and day boxes, and inserts one row with a single SQL
''' statement. A result of exactly one row marks the dialog OK.
''' </summary>
Public Class frmDHZcdNew

    Private Sub InitControl()
        Dim objData As New DBClass
        Dim dtNow As Date = CurrentDay

        Try
            objData.chhzGroups(CurrentLtdNo, cboSourceLtd)
            ' AddDays handles month and year rollover, so the first day of a month gives the last
            ' day of the previous month.
            dtNow = CurrentDay.AddDays(-1)
            Me.txtZDYear.Text = dtNow.Year.ToString
            Me.txtZDMonth.Text = dtNow.Month.ToString
            Me.txtZDDay.Text = dtNow.Day.ToString
            Me.txtQSYear.Text = CurrentYear.ToString
            Me.txtQSMonth.Text = CurrentMonth.ToString
            Me.txtQSDay.Text = CurrentDate
            Me.txtFee.Text = "0.0"
            Me.txtLicheng.Text = "0.0"
            ' The number can only come from selecting a unit.
            Me.txtZcdNo.ReadOnly = True
        Catch ex As Exception
            MsgBox("初始化数据错误:" + ex.Message, vbInformation, "提示")
        End Try
    End Sub
    Private Sub frmDHZcdNew_Load(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load
        Call InitControl()
    End Sub

    Private Sub cboSourceLtd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSourceLtd.SelectedIndexChanged
        ' Index -1 means nothing is selected, and index 0 is handled as the no-unit entry;
        ' clearing the number there makes save reject it.
        If Me.cboSourceLtd.SelectedIndex = -1 Then Exit Sub
        If Me.cboSourceLtd.SelectedIndex = 0 Then
            Me.txtZcdNo.Text = ""
            Exit Sub
        End If
        Dim objData As New DBClass
        Try
            Me.txtZcdNo.Text = objData.getTopDHNo(CurrentLtdNo, Me.cboSourceLtd.SelectedValue.ToString.Trim)
        Catch ex As Exception
            ' The previous unit's number must not be saved for this one.
            Me.txtZcdNo.Text = ""
            MsgBox("获取单据编号错误:" & ex.Message, vbInformation, "提示")
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Testing for less than 1 rejects both no selection (-1) and the first entry (0), matching
        ' the selection handler.
        If Me.cboSourceLtd.SelectedIndex < 1 Then
            MsgBox("请选择来源单位!", vbInformation, "提示")
            Me.cboSourceLtd.Focus()
            Exit Sub
        End If
        If Me.txtZcdNo.Text.Trim.Length = 0 Then
            MsgBox("单据编号不能为空!", vbInformation, "提示")
            ' Focus goes to the combo because re-selecting a unit is how the number gets filled.
            Me.cboSourceLtd.Focus()
            Exit Sub
        End If
        If Me.txtTruck.Text.Trim.Length = 0 Then
            MsgBox("请输入承运车辆!", vbInformation, "提示")
            Me.txtTruck.Focus()
            Exit Sub
        End If
        ' These checks come before the Single.Parse calls below; anything that still fails parsing
        ' is reported by the final catch.
        If Not (IsNumeric(Me.txtLicheng.Text.Trim)) Then
            MsgBox("里程输入错误!", vbInformation, "提示")
            Me.txtLicheng.Focus()
            Exit Sub
        End If
        If Not (IsNumeric(Me.txtFee.Text.Trim)) Then
            MsgBox("整车费用输入错误!", vbInformation, "提示")
            Me.txtFee.Focus()
            Exit Sub
        End If

        Dim objData As DBClass
        Dim iReturn As Integer
        Dim sqlstr, td(4) As String
        Dim dtZD, dtQS As Date

        Try
            td(0) = Me.txtZDYear.Text.Trim
            td(1) = "-"
            td(2) = Me.txtZDMonth.Text.Trim
            td(3) = "-"
            td(4) = Me.txtZDDay.Text.Trim
            ' The parts are joined as year-month-day, so a month of 13 or an empty box makes CDate
            ' throw, and save stops with the date message.
            dtZD = CDate(String.Concat(td))

            td(0) = Me.txtQSYear.Text.Trim
            td(1) = "-"
            td(2) = Me.txtQSMonth.Text.Trim
            td(3) = "-"
            td(4) = Me.txtQSDay.Text.Trim
            dtQS = CDate(String.Concat(td))

        Catch ex As Exception
            MsgBox("日期输入错误!", vbInformation, "提示")
            Exit Sub
        End Try
        objData = New DBClass
        iReturn = 0
        Try
            sqlstr = "Insert Into dbo.YDT_DHZDTable(ZcdNo,sLtdNo,ZDTime,SendLtdNo,EndLtdNo,TruckNo,CYRen,Yyren,TruckFee,Licheng,QsUserNo,Qstime,QSNote,QSType)"
            ' User text has single quotes doubled so it stays inside its literal; the dates go
            ' through CStr, so their text follows the current culture.
            sqlstr += " values('" + Me.txtZcdNo.Text.Trim.Replace("'", "''") + "','" + CurrentLtdNo + "','" + CStr(dtZD) + "','" + Me.cboSourceLtd.SelectedValue.ToString.Trim + "','"
            sqlstr += CurrentLtdNo + "','" + Me.txtTruck.Text.Trim.Replace("'", "''") + "','" + Me.txtDriver.Text.Trim.Replace("'", "''") + "','" + Me.txtYYRen.Text.Trim.Replace("'", "''") + "',"
            ' Fee and mileage go in unquoted as numbers.
            sqlstr += CStr(Single.Parse(Me.txtFee.Text.Trim)) + "," + CStr(Single.Parse(Me.txtLicheng.Text.Trim)) + ",'" & CurrentUserNo & "','"
            sqlstr += CStr(dtQS) + "','" + Me.txtNote.Text.Trim.Replace("'", "''") + "',1)"

            iReturn = objData.ExecuteSql(sqlstr)
            ' The save counts as a success only when exactly one row is affected; setting
            ' DialogResult closes a modally shown form.
            If iReturn = 1 Then
                MsgBox("保存成功!", vbInformation, "提示")
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                MsgBox("保存失败!", vbInformation, "提示")
            End If
        Catch ex As Exception
            MsgBox("保存失败!" + ex.Message, vbInformation, "提示")
        End Try

    End Sub
End Class
