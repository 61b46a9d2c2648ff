Imports System.Data.SqlClient
''' <summary>
''' 运单联网签收: waybills that the sender of the chosen arrival manifest has put on a departure
''' manifest to this branch (EndLtdNo) and that are not yet in YDT_DHTable; the ticked ones are copied
''' into YDT_DHTable on that manifest.
''' </summary>
Public Class frmGetYD

    ''' <summary>
    ''' getDataBind lists the candidate waybills for signing, each with an unticked box in column 0.
    ''' </summary>
    Private Sub getDataBind()
        dgView.Rows.Clear()
        ' -1 means the combo has no selection, so the grid is left empty.
        If cboZcdNo.SelectedIndex = -1 Then Exit Sub
        Dim myDt As DataTable
        ' The candidates depend only on the selected manifest's sender, not on the manifest
        ' itself: departure waybills from SendLtdNo addressed to this branch with IsZD=1. The Not
        ' Exists removes any YDNo/LNo this branch already holds, so signed waybills disappear on
        ' the next reload.
        Dim strSql As String = "Select * From dbo.YDT_YDFTable YD Where YD.sLtdNo=@SendLtdNo And YD.EndLtdNo=@CurLtdNo And YD.IsZD=1" & _
            " And Not Exists (Select DH.YDNo From dbo.YDT_DHTable DH Where DH.sLtdNo=@CurLtdNo And DH.YDNo=YD.YDNo And DH.LNo=YD.LNo) Order By YD.YDNo"
        Try
            ' SendLtdNo comes from the DataRowView behind the selected item. The combo therefore
            ' has to be filled by chDHZcd with a source that has a SendLtdNo column.
            myDt = New DBClass().getTable(strSql, New SqlParameter("@SendLtdNo", CType(cboZcdNo.SelectedItem, DataRowView)("SendLtdNo")), _
                                          New SqlParameter("@CurLtdNo", If(CurrentLtdNo, "")))
            For i As Integer = 0 To myDt.Rows.Count - 1
                With myDt.Rows(i)
                    ' Column 0 is the tick box and starts as False. btnSave reads YDNo from column
                    ' 1 and LNo from column 2.
                    dgView.Rows.Add(False, .Item("YDNo"), .Item("LNo"), .Item("AttachID"), ToShortDate(.Item("shoulitime")), .Item("DZText"), _
                        .Item("tyUnitName"), .Item("shUnitName"), .Item("shUnitTel"), .Item("GoodsName"), .Item("Jianshu"), strYFWay(.Item("YFWay")), _
                        strNumber(.Item("TFYF")), strNumber(.Item("DSYF")), strNumber(.Item("DaishouHK")), .Item("outNo"))
                End With
            Next
        Catch ex As Exception
            MsgBox("加载数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub frmGetYD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Call New DBClass().chDHZcd(CurrentLtdNo, cboZcdNo)
        Catch ex As Exception
            MsgBox("初始化数据错误:" & ex.Message, MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub cboZcdNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZcdNo.SelectedIndexChanged
        getDataBind()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        getDataBind()
    End Sub

    Private Sub btnNewZcd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewZcd.Click
        Dim myfrm As New frmDHZcdNew
        If myfrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' After the new-manifest dialog returns OK, the list is refilled and the new manifest
            ' is selected by the number in the dialog's txtZcdNo. A selection change reloads the
            ' grid through SelectedIndexChanged.
            Call New DBClass().chDHZcd(CurrentLtdNo, cboZcdNo)
            cboZcdNo.SelectedValue = myfrm.txtZcdNo.Text.Trim
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' EndEdit commits a checkbox that is still being edited, so the last tick is counted.
        dgView.EndEdit()
        If cboZcdNo.SelectedIndex = -1 Then
            MsgBox("请选择到货清单!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If
        Dim rows As New List(Of DataGridViewRow)
        For Each r As DataGridViewRow In dgView.Rows
            If CBool(r.Cells(0).Value) Then rows.Add(r)
        Next
        If rows.Count = 0 Then
            MsgBox("请选择要签收的运单!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End If

        ' Insert…Select copies each waybill from YDT_YDFTable. The copy takes this branch as
        ' sLtdNo, the chosen manifest as InNo, the source's sLtdNo as SourceLtdNo, IsDown 1 and
        ' @DownTime.
        Dim strSql As String = "Insert Into dbo.YDT_DHTable(sLtdNo,InNo,IsDown,DownTime,YDNo,LNo,AttachID,shoulitime,DZCode,DZText,SourceLtdNo,EndLtdNo," & _
            "tyUnitName,tyUnitTel,shUnitNo,shUnitName,shUnitTel,GoodsName,Jianshu,Package,PackageState,YFYF,YFWay,TFYF,YFWay0,IsZS,ZSF,ZSFWay," & _
            "IsBJ,BJE,BJF,IsBack,BackContent,YDNote,DaishouHK,DSYF,ZYF)" & _
            " Select @CurLtdNo,@InNo,1,@DownTime,YDNo,LNo,AttachID,shoulitime,DZCode,DZText,sLtdNo,EndLtdNo," & _
            "tyUnitName,tyUnitTel,shUnitNo,shUnitName,shUnitTel,GoodsName,Jianshu,Package,PackageState,YFYF,YFWay,TFYF,YFWay0,IsZS,ZSF,ZSFWay," & _
            "IsBJ,BJE,BJF,IsBack,BackContent,YDNote,DaishouHK,DSYF,ZYF" & _
            " From dbo.YDT_YDFTable Where sLtdNo=@SendLtdNo And YDNo=@YDNo And LNo=@LNo"
        Using myConn As New SqlConnection(GetConnString())
            myConn.Open()
            Dim myTran As SqlTransaction = myConn.BeginTransaction
            Dim myCommand As New SqlCommand(strSql, myConn, myTran)
            myCommand.Parameters.AddWithValue("@CurLtdNo", If(CurrentLtdNo, ""))
            myCommand.Parameters.AddWithValue("@InNo", cboZcdNo.SelectedValue.ToString)
            ' Now is evaluated once, so every waybill signed in this batch gets the same DownTime.
            myCommand.Parameters.AddWithValue("@DownTime", Now)
            myCommand.Parameters.AddWithValue("@SendLtdNo", CType(cboZcdNo.SelectedItem, DataRowView)("SendLtdNo"))
            myCommand.Parameters.AddWithValue("@YDNo", "")
            myCommand.Parameters.AddWithValue("@LNo", CShort(0))
            Try
                For Each r As DataGridViewRow In rows
                    myCommand.Parameters("@YDNo").Value = r.Cells(1).Value.ToString
                    myCommand.Parameters("@LNo").Value = CShort(r.Cells(2).Value)
                    ' An affected count other than 1 means the source row no longer matches. The
                    ' whole batch is then rolled back and the failing YDNo is shown.
                    If myCommand.ExecuteNonQuery() <> 1 Then
                        myTran.Rollback()
                        MsgBox("签收失败!" & r.Cells(1).Value.ToString, MsgBoxStyle.Information, "提示")
                        Exit Sub
                    End If
                Next
                myTran.Commit()
                MsgBox("签收成功!", MsgBoxStyle.Information, "提示")
            Catch ex As Exception
                myTran.Rollback()
                MsgBox("签收失败:" & ex.Message, MsgBoxStyle.Information, "提示")
            End Try
        End Using
        ' The grid reloads whether or not the save succeeded. After a commit, the Not Exists drops
        ' the waybills just signed.
        getDataBind()
    End Sub
End Class
