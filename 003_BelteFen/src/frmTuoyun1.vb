Imports BelteFen.Data




Partial Public Class frmTuoyun1
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblYDNo As System.Windows.Forms.Label
    Friend WithEvents dgView As System.Windows.Forms.DataGridView


#Region " 窗体级函数定义 "
    ''' <summary>
    ''' Every row added here takes the bill number currently shown in lblYDNo, trimmed, and its flag
    ''' column always starts as "0".
    ''' </summary>
    Private Sub AppendDgview(ByVal uAttachID As String, ByVal uShouliTime As String, ByVal uDDText As String, _
                             ByVal utyUnit As String, ByVal utyTel As String, ByVal ushUnit As String, _
                             ByVal ushTel As String, ByVal uGoodsName As String, ByVal uJianshu As Integer, _
                             ByVal uYFYF As String, ByVal uYFWay As String, _
                             ByVal uTFYF As String, ByVal uDaishouYF As String, ByVal uDaishouHK As String, _
                             ByVal uZSF As String, ByVal uBJF As String, ByVal uNote As String)
        ' Values bind by position, so this order must match the grid's column order listed below;
        ' adding or moving a column means changing this call too.
        dgView.Rows.Add(lblYDNo.Text.Trim(), "0", uAttachID, uShouliTime, uDDText, _
            utyUnit, utyTel, ushUnit, ushTel, uGoodsName, uJianshu, uYFYF, uYFWay, _
            uTFYF, uDaishouYF, uDaishouHK, uZSF, uBJF, uNote)
        '"提单号", "标记", "附件ID", _
        '"受理时间", "多地托运单号", _
        '"托运单位", "托运单位电话", "收货单位", "收货单位电话", "货物名称", "件数", "送货运费", "送货运费支付方式",
        '"托付运费支付方式", "代收货款运费", "代收货款", "装卸费", "报价费", _
        '"备注"
    End Sub



#End Region

#Region " 窗体按钮处理函数定义 "
    '关闭并返回窗体
    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

#End Region

    



#Region " 窗体事件处理函数定义 "
    Private Sub frmTuoyun1_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        InitFrm()
        InitControl()
    End Sub

#End Region
  
End Class
