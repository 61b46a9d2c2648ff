Imports System.Data.SqlClient

''' <summary>
''' 运单修改: the descriptive fields of waybill mYDNo, leg mLNo (the caller sets both); freight is
''' corrected in frmYFModify. Each box is named "txt" and its column. DialogResult becomes OK once
''' the row is saved.
''' </summary>
Public Class frmYDFModify0
    Public mYDNo As String
    Public mLNo As Int16
    ''' <summary>
    ''' Drives the Select, the Update and the lookup of each box as "txt" plus the column name. A
    ''' column added here needs a box of that name placed directly on the form, because
    ''' Controls(name) searches only the form's own collection.
    ''' </summary>
    Private ReadOnly m_Cols() As String = {"AttachID", "tyUnitName", "tyUnitTel", "shUnitName", "shUnitTel", "GoodsName", "Jianshu", "Package", "YDNote"}

    Private Function getKeys() As SqlParameter()
        ' Builds new parameter objects on every call, because one SqlParameter cannot sit in the
        ' collections of two commands and both the load and the save need the keys.
        Return New SqlParameter() {New SqlParameter("@sLtdNo", If(CurrentLtdNo, "")), New SqlParameter("@YDNo", If(mYDNo, "")), New SqlParameter("@LNo", mLNo)}
    End Function

    Private Sub frmYDFModify0_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mDT As DataTable
        lblYDNo.Text = mYDNo & "-" & mLNo
        Try
            ' With no matching row Rows(0) throws, and the catch shows the load error with the
            ' boxes left empty.
            mDT = New DBClass().getTable("Select " & String.Join(",", m_Cols) & " From dbo.YDT_YDFTable Where sLtdNo=@sLtdNo And YDNo=@YDNo And LNo=@LNo", getKeys())
            For Each mCol As String In m_Cols
                Me.Controls("txt" & mCol).Text = mDT.Rows(0)(mCol).ToString
            Next
        Catch ex As Exception
            MsgBox("加载数据错误!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If txtshUnitName.Text.Trim.Length = 0 Then
            MsgBox("请输入收货人!", MsgBoxStyle.Information, "提示")
            txtshUnitName.Focus()
            Return
        End If
        ' When this check rejects the 件数 box the save stops, so CInt on txtJianshu below only sees
        ' text that passed it.
        If Not frmTuoyun0.ValBox(txtJianshu, "件数", AddressOf ValTboxInt) Then Return
        Dim mSets As New List(Of String)
        For Each mCol As String In m_Cols
            ' Builds "AttachID=@AttachID,tyUnitName=@tyUnitName,…" in the order of m_Cols.
            mSets.Add(mCol & "=@" & mCol)
        Next
        Try
            Dim mParas As New List(Of SqlParameter)(getKeys())
            For Each mCol As String In m_Cols
                ' Jianshu is sent as an integer; every other column is sent as its trimmed text.
                If mCol = "Jianshu" Then
                    mParas.Add(New SqlParameter("@Jianshu", CObj(CInt(txtJianshu.Text))))
                Else
                    mParas.Add(New SqlParameter("@" & mCol, CObj(Me.Controls("txt" & mCol).Text.Trim)))
                End If
            Next
            If New DBClass().ExecuteSql("Update dbo.YDT_YDFTable Set " & String.Join(",", mSets) & " Where sLtdNo=@sLtdNo And YDNo=@YDNo And LNo=@LNo", mParas.ToArray) = 1 Then
                MsgBox("修改成功!", MsgBoxStyle.Information, "提示")
                ' Setting DialogResult closes a form shown with ShowDialog and reports OK to the
                ' caller. Any row count other than 1 leaves the form open.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                MsgBox("修改失败!", MsgBoxStyle.Information, "提示")
            End If
        Catch ex As Exception
            MsgBox("修改失败:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
