''' <summary>
''' PrintClass through the Crystal Reports stand-in: each print lands as a text file in the print folder.
''' </summary>
Public Class PrintTests

    ''' <summary>The text of the one file the print makes.</summary>
    Private Shared Function Printed(ByVal print As Action) As String
        ' Single requires the print to write exactly one file.
        Return Prints.Run(print).Values.Single()
    End Function

    ''' <summary>
    ''' Freight of 120 paid plus 30 collect prints as 150.0, and way 031 prints as both. XPCX 0, 1
    ''' and 2 choose the first, second and third copy labels.
    ''' </summary>
    Private Shared Function Waybill(ByVal cod As Single, ByVal copy As Short) As PrintClass
        Dim p As New PrintClass
        p.m_HeadTitle = "托运单"
        p.m_YDDetail = New YDDetail With {.YDNo = "0001000001", .SourceLtdNo = CurrentLtdNo, .DZText = "杭州",
            .YFYF = 120, .TFYF = 30, .DaishouHK = cod, .DSYF = 5, .DSFType = 1, .YFWay = "031", .XPCX = copy, .AddedDate = Now}
        Return p
    End Function

    <Fact>
    Public Sub AWaybillPrintsItsFreightAndCollectionInCapitalsWithItsCopyLabel()
        Dim text As String = Printed(Sub() Waybill(100, 0).PPrint())
        Assert.Contains("txtYF: 150.0 (壹佰伍拾元整)", text)
        Assert.Contains("txtDSHK: 100.0 (壹佰元整)", text)
        Assert.Contains("txtDSYF: 5.0  已返", text)
        Assert.Contains("txtYFWay: 现付+提付", text)
        Assert.Contains("txtCX: 一联 客户结算凭证", text)
        Assert.Contains("txtCX: 二联 随车同行", Printed(Sub() Waybill(100, 1).PPrint()))
        Dim third As String = Printed(Sub() Waybill(0, 2).PPrint())
        Assert.Contains("txtCX: 三联 客户提货凭证", third)
        ' With no collection the field is still printed, but empty: one trimmed line must be the
        ' field name alone.
        Assert.Contains("txtDSHK:", third.Split({vbCr, vbLf}, StringSplitOptions.None).Select(Function(l) l.Trim()))
        Dim two As String = Printed(Sub() Waybill(100, 0).PPrint2())
        Assert.Contains("txtDSHK1: 100.0 (壹佰元整)", two)
    End Sub

    <Fact>
    Public Sub LabelsPrintOnceForEachParcel()
        Dim text As String = Printed(Sub() Call New PrintClass().PrintBX("BelteFen", "杭州", "A-7", "张三", "2026-12-14", 3))
        Assert.StartsWith("TSC TTP-244 Plus", text)
        ' Count 3 prints the label three times. Splitting on the attach-ID line gives one piece
        ' more than the number of labels.
        Assert.Equal(3, text.Split({"txtAttachID: A-7"}, StringSplitOptions.None).Length - 1)
    End Sub

    <Fact>
    Public Sub ANameTheLayoutLacksFails()
        ' Asking the layout for an object it lacks throws.
        Assert.ThrowsAny(Of Exception)(Function() New CrtYDOne().ReportDefinition.ReportObjects("txtNoSuch"))
    End Sub

End Class
