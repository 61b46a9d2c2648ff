''' <summary>
''' Dialog that lists the caller's rows in a grid and returns the one the user picks. The caller
''' must set myDTList before the form loads, since the Load handler copies its rows into dgView. The
''' OK button, a double-click or Enter all run the same selection: it stores the current grid row in
''' myXH and closes with OK only when that row's column 11 is 0. Otherwise a message keeps the
''' dialog open.
''' </summary>
Public Class frmDHZYHKAddDialog
   Public myDTList As DataTable
   ''' <summary>
   ''' Holds the chosen row index into myDTList, and is meaningful only after the dialog returns OK.
   ''' </summary>
   Public myXH As Integer
   '*************************************************
   '函数过程:Private Sub chDgview()
   '功能:将父窗体的数据加入网格中来
   '*************************************************
   Private Sub chDgview()
      If Not myDTList Is Nothing Then
         Dim a, b As Integer
         For a = 0 To myDTList.Rows.Count - 1
            ' Columns are read by position. Items 1 and 12 are joined with a hyphen, so "A" and
            ' "B" show as "A-B", and items 10 and 9 are added in swapped order.
            dgView.Rows.Add( _
                            myDTList.Rows(a).Item(0), _
                            myDTList.Rows(a).Item(1) & "-" & myDTList.Rows(a).Item(12), _
                                                        ToShortDate(myDTList.Rows(a).Item(2)), _
                            myDTList.Rows(a).Item(3), _
                            myDTList.Rows(a).Item(4), _
                            myDTList.Rows(a).Item(5), _
                            myDTList.Rows(a).Item(6), _
                            myDTList.Rows(a).Item(7), _
                            strYFWay(myDTList.Rows(a).Item(8)), _
                            myDTList.Rows(a).Item(10), _
                         myDTList.Rows(a).Item(9))

         Next
      End If
   End Sub
   '*************************************************
   '函数过程:Private Sub SetSelect()
   '功能:确认选中的运单
   '*************************************************
   Private Sub SetSelect()
      If dgView.Rows.Count > 0 Then
         ' The grid index is reused as a table index, which relies on chDgview adding rows in
         ' table order.
         myXH = dgView.CurrentCell.RowIndex
      Else
         Exit Sub
      End If
      '根据运单的运费付款方式返回不同的结算信息
      If Int16.Parse(myDTList.Rows(myXH).Item(11)) = 0 Then
         ' Setting DialogResult on a modal form closes it and reports OK to the caller.
         Me.DialogResult = Windows.Forms.DialogResult.OK
      Else
         MsgBox("此运单代收款及费用已经结清!", MsgBoxStyle.Information, "提示")
      End If
   End Sub
   Private Sub frmDHZYHKAddDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      chDgview()
   End Sub
   Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
      SetSelect()
   End Sub

   Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
      Me.Close()
   End Sub

   Private Sub dgView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgView.DoubleClick
      SetSelect()
   End Sub

   Private Sub dgView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgView.KeyDown
      If e.KeyCode = Keys.Enter Then
         SetSelect()
      End If
   End Sub
End Class
