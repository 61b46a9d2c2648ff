''' <summary>
''' A Windows form for listing, adding, editing and deleting goods names held in the YDT_GoodsName
''' table. Loading fills the grid from the table. New generates a code and puts OK into add mode,
''' while double-clicking a row copies it into the text boxes and puts OK into edit mode. OK runs
''' SaveED, which branches on mAction and then updates the grid in place instead of reloading it.
''' The edited row's grid index travels from the double-click to the update through lblNN.
''' </summary>
Public Class frmGoodsNameLocal
   ''' <summary>
   ''' Mode read by SaveED: 1 inserts, 2 updates, and any other value makes OK do nothing after
   ''' validation. It returns to 0 after each successful save or delete.
   ''' </summary>
   Dim mAction As Int16
#Region "DGView"
   Private Sub getDataBind()
      Dim DBC As New DBClassOLE
      Dim dt As DataTable
      Dim TiaoCount As Integer = 0
      Dim mSql As String = ""

      ' Clearing first keeps a rebind from duplicating rows; if the query throws, the grid stays
      ' empty.
      dgView.Rows.Clear()

      Try
         mSql = "Select GNo,GName,GNote From YDT_GoodsName"
         dt = DBC.ExecuteSqlDt(mSql)
         If (dt IsNot Nothing) Then
            For TiaoCount = 0 To dt.Rows.Count - 1
               ' Cells are added by position as GNo, GName, GNote, an order that UpdateDgview and
               ' the double-click handler also rely on.
               dgView.Rows.Add(dt.Rows(TiaoCount)(0), dt.Rows(TiaoCount)(1), dt.Rows(TiaoCount)(2))
            Next
         End If

      Catch ex As Exception
         MsgBox("绑定数据出错!" & ex.Message, MsgBoxStyle.Information, "提示")
      End Try

   End Sub
   ''' <summary>
   ''' Builds the next code from the current user's number and the highest stored XuHao plus one.
   ''' For example, with CurrentUserNo "07" and a maximum of 4 it returns "0705". With an empty
   ''' table or a failed query, TopNo stays 0 and the result is "0701". The maximum is taken over
   ''' the whole table, not per user.
   ''' </summary>
   Private Function getTopNo() As String
      Dim TopNo As Integer = 0
      Dim DBC As New DBClassOLE
      Dim dt As DataTable
      Dim mSql As String

      Try
         mSql = "Select Max(Xuhao) as num From YDT_GoodsName  "
         dt = DBC.ExecuteSqlDt(mSql)
         If (dt IsNot Nothing) Then
            If Not IsDBNull(dt.Rows(0)(0)) Then
               TopNo = Integer.Parse(CStr(dt.Rows(0)(0)))
            End If
         End If
      Catch ex As Exception
         MsgBox("错误:" & ex.Message, MsgBoxStyle.Information, "提示")
      End Try
      TopNo += 1
      ' "00" pads to at least two digits only, so 100 gives "07100" and the number part has no
      ' fixed width.
      Return (CurrentUserNo & Format(TopNo, "00"))
   End Function
   Private Sub NewEDNo()
      Try
         txtEDNo.Text = getTopNo()
         txtEDName.Text = ""
         txtNote.Text = ""
         btnOK.Enabled = True
         btnOK.Text = "确定添加"
         ' txtEDNo is read-only, so the generated code is the one that gets inserted.
         mAction = 1
      Catch ex As Exception
         MsgBox("错误:" & ex.Message, MsgBoxStyle.Information, "提示")
      End Try

   End Sub
   Private Sub InitControl()
      txtEDNo.ReadOnly = True
      btnOK.Enabled = True
      mAction = 0
   End Sub
   ''' <summary>
   ''' Leaves mAction alone; callers reset it themselves.
   ''' </summary>
   Private Sub ResetControl()
      lblNN.Text = "0"
      txtEDNo.Text = ""
      txtEDName.Text = ""
      txtNote.Text = ""
      btnOK.Enabled = False
   End Sub
   Private Sub SaveED()
      Dim EDNo As String = ""
      Dim EDName As String = ""

      EDNo = txtEDNo.Text.Trim
      EDName = txtEDName.Text.Trim

      ' In add mode, the insert then parses the digits after the user prefix, so a code that is
      ' too short or not numeric throws and is reported by the catch.
      If EDNo.Length = 0 Then
         MsgBox("编号不能为空!", MsgBoxStyle.Information, "提示")
         txtEDNo.Focus()
         Exit Sub
      End If
      If EDName.Length = 0 Then
         MsgBox("请输入名称!", MsgBoxStyle.Information, "提示")
         txtEDName.Focus()
         Exit Sub
      End If
      Dim Note As String = ""
      If txtNote.Text.Trim.Length > 0 Then Note = txtNote.Text.Trim

      If mAction = 1 Then
         Dim DBC As New DBClassOLE
         Dim msql As String = ""
         Dim rowIns As Integer = 0
         Try

            msql = "Insert Into YDT_GoodsName(GNo,GName,GNote,XuHao) values('"
            ' XuHao is the number after the user prefix, read back from the code. For example,
            ' user number "07" and "0705" give 5, "07100" gives 100.
            msql &= EDNo.Replace("'", "''") & "','" & EDName.Replace("'", "''") & "','" & Note.Replace("'", "''") & "'," & CStr(Integer.Parse(EDNo.Substring(CurrentUserNo.Length))) & ")"

            rowIns = DBC.ExecuteSql(msql)
            ' Only exactly one affected row counts as success. The new row is appended to the grid
            ' locally rather than by re-querying.
            If rowIns = 1 Then
               AdddgView(EDNo, EDName, Note)
               ResetControl()
               mAction = 0
               MsgBox("添加成功!", MsgBoxStyle.Information, "提示")
            Else
               MsgBox("添加失败!", MsgBoxStyle.Information, "提示")
            End If
         Catch ex As Exception
            MsgBox("添加失败:" & ex.Message, MsgBoxStyle.Information, "提示")
         End Try

      ElseIf mAction = 2 Then
         Dim DBC As New DBClassOLE
         Dim UpSql As String = ""
         Dim rowUpdated As Integer = 0

         Try
            UpSql = "Update YDT_GoodsName Set " & "GName='" & EDName.Replace("'", "''") & "',GNote='" & Note.Replace("'", "''") & "'"
            UpSql &= " Where GNo='" & EDNo.Replace("'", "''") & "'"
            rowUpdated = DBC.ExecuteSql(UpSql)
            If rowUpdated = 1 Then
               ' lblNN holds the grid index saved by the double-click, and the row is re-read from
               ' the table so the grid shows the stored values.
               UpdateDgview(Integer.Parse(lblNN.Text.Trim), EDNo)
               ResetControl()
               mAction = 0
               MsgBox("修改成功!", MsgBoxStyle.Information, "提示")
            Else
               MsgBox("修改失败!", MsgBoxStyle.Information, "提示")
            End If
         Catch ex As Exception
            MsgBox("修改失败:" & ex.Message, MsgBoxStyle.Information, "提示")
         End Try

      End If

   End Sub
   Private Sub UpdateDgview(ByVal unn As Integer, ByVal udNo As String)
      Dim DBC As New DBClassOLE
      Dim msql As String = ""
      Dim rDt As DataTable

      Try
         msql = "Select GNo,GName,GNote From YDT_GoodsName where GNo='" & udNo.Replace("'", "''") & "'"
         rDt = DBC.ExecuteSqlDt(msql)
         If rDt IsNot Nothing Then
            ' Rows(0) is read directly, so an empty result throws into the catch below.
            dgView.Rows(unn).Cells(0).Value = rDt.Rows(0)(0)
            dgView.Rows(unn).Cells(1).Value = rDt.Rows(0)(1)
            dgView.Rows(unn).Cells(2).Value = rDt.Rows(0)(2)
         End If
      Catch ex As Exception
         MsgBox("更新数据失败:" & ex.Message, MsgBoxStyle.Information, "提示")
      End Try

   End Sub
   Private Sub AdddgView(ByVal uDNo As String, ByVal uDName As String, ByVal uDNote As String)
      dgView.Rows.Add(uDNo, uDName, uDNote)
   End Sub

#End Region

   ''' <summary>
   ''' InitControl runs before binding so the form starts in mode 0 with the code box read-only.
   ''' </summary>
   Private Sub frmGoodsNameLocal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      InitControl()
      getDataBind()
   End Sub

   Private Sub dgView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgView.DoubleClick
      If dgView.Rows.Count = 0 Then Exit Sub

      Dim rowIndex As Integer = -1
      rowIndex = dgView.CurrentCell.RowIndex
      If rowIndex < 0 Then Exit Sub
      ' Kept as text so SaveED can pass the index on to UpdateDgview.
      lblNN.Text = rowIndex.ToString
      txtEDNo.Text = dgView.Rows(rowIndex).Cells(0).Value.ToString
      txtEDName.Text = dgView.Rows(rowIndex).Cells(1).Value.ToString
      txtNote.Text = dgView.Rows(rowIndex).Cells(2).Value.ToString
      btnOK.Enabled = True
      btnOK.Text = "确定修改"
      mAction = 2
   End Sub

   Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
      NewEDNo()
   End Sub

   Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
      SaveED()
   End Sub

   Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
      If dgView.CurrentCell Is Nothing Then Exit Sub
      Dim rowIndex As Integer = dgView.CurrentCell.RowIndex
      If MsgBox("确实要删除该货物名称吗?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "提示") <> MsgBoxResult.Yes Then Exit Sub
      Try
         ' The delete is parameterized with the row's GNo. The grid row is removed whenever
         ' ExecuteSql returns without throwing, whatever the affected count.
         Call New DBClassOLE().ExecuteSql("Delete From YDT_GoodsName Where GNo=?", dgView.Rows(rowIndex).Cells(0).Value)
         dgView.Rows.RemoveAt(rowIndex)
         ResetControl()
         mAction = 0
         MsgBox("删除成功!", MsgBoxStyle.Information, "提示")
      Catch ex As Exception
         MsgBox("删除失败:" + ex.Message, MsgBoxStyle.Information, "提示")
      End Try
   End Sub

   Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
      Close()
   End Sub
End Class
