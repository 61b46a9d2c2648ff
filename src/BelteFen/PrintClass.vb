' Fills the text objects of Crystal Reports layouts and sends each one straight to a printer.
' PPrint and PPrint2 read the shared fields m_HeadTitle and m_YDDetail, so callers must set both
' before calling either method. PPrint fills a single-copy layout. PPrint2 fills a two-part
' layout, writing every value into a plain object and into a twin whose name ends in "1". PrintBX
' uses only its arguments and ignores the shared fields.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports BelteFen.NetReport


Public Class PrintClass
    ''' <summary>
    ''' Title text for the top of the form. PPrint writes it to YDTitle, and PPrint2 writes it to
    ''' both YDTitle and YDTitle1.
    ''' </summary>
    Public m_HeadTitle As String
    ''' <summary>
    ''' Record that supplies every printed value for PPrint and PPrint2. If it is Nothing, the first
    ''' read of it (SourceLtdNo, inside the getSourceName call) throws before anything prints.
    ''' </summary>
    Public m_YDDetail As YDDetail
    ''' <summary>
    ''' Replaced by a new report on every PPrint call, then disposed at the end of that call.
    ''' </summary>
    Private m_rptYD As CrtYDOne
    Private m_rptYD1 As CrtYDTwo1

    ''' <summary>
    ''' Resolves the name printed in txtFaZhan. When the number equals CurrentLtdNo, it returns the
    ''' CurrentLtdShortName already in memory. Otherwise it asks gethzLtdName on the DBClassOLE
    ''' instance. That instance is created on every call, including calls that never reach the
    ''' lookup.
    ''' </summary>
    Private Function getSourceName(ByVal uLtdNo As String) As String
        Dim FName As String = ""
        Dim m_DBClass As New DBClassOLE

        If uLtdNo = CurrentLtdNo Then
            FName = CurrentLtdShortName
        Else
            FName = m_DBClass.gethzLtdName(uLtdNo)
        End If
        Return FName
    End Function

    ''' <summary>
    ''' Maps the copy code to the label text shown in txtCX. Codes 0, 1 and 2 have their own
    ''' branches. Any other value keeps the starting text, which is the same as code 1, so a code of
    ''' 5 prints the same label as 1.
    ''' </summary>
    Private Function strXPCX(ByVal ucx As Int16) As String
        Dim xpSt As String = "二联 随车同行"

        If ucx = 0 Then
            xpSt = "一联 客户结算凭证"
        ElseIf ucx = 1 Then
            xpSt = "二联 随车同行"
        ElseIf ucx = 2 Then
            xpSt = "三联 客户提货凭证"
        End If

        Return xpSt
    End Function

    ''' <summary>
    ''' Builds a fresh single-copy report from m_YDDetail and prints it. Each object is looked up by
    ''' name, so an object name missing from the layout fails at that lookup, before printing.
    ''' </summary>
    Public Sub PPrint()
        m_rptYD = New CrtYDOne
        Dim aSt As String
        Dim xSum As Single
        Dim strNoYF, strDD, strDSHK, strDSYF As String
        Dim tTextObj As CrystalDecisions.CrystalReports.Engine.TextObject
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("YDTitle")
        tTextObj.Text = m_HeadTitle

        ' The sending-side name may need a database read (see getSourceName), so this step can
        ' fail before any printing.
        aSt = getSourceName(m_YDDetail.SourceLtdNo)
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtFaZhan")
        tTextObj.Text = aSt

        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtDaozhan")
        tTextObj.Text = m_YDDetail.DZText
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtDZ")
        tTextObj.Text = m_YDDetail.DDCity
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtYDNo")
        tTextObj.Text = m_YDDetail.YDNo
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtshUnit")
        tTextObj.Text = m_YDDetail.shUnitName

        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtshTel")
        tTextObj.Text = m_YDDetail.shUnitTel

        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtAttachID")
        tTextObj.Text = m_YDDetail.AttachID
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txttyUnit")
        tTextObj.Text = m_YDDetail.tyUnitName
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txttyUnitTel")
        tTextObj.Text = m_YDDetail.tyUnitTel
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtGName")
        tTextObj.Text = m_YDDetail.GoodsName
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtPackage")
        tTextObj.Text = m_YDDetail.Package
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtJianshu")
        tTextObj.Text = m_YDDetail.Jianshu

        ' Freight shown is the sum of two fields as a Single. It is written as hjNumber(sum, 1)
        ' followed by getDXJE(sum) in parentheses. For example, 100 and 20 give 120, formatted
        ' both ways in one string.
        xSum = m_YDDetail.YFYF + m_YDDetail.TFYF
        strNoYF = hjNumber(xSum, 1)
        strNoYF &= " (" & getDXJE(xSum) & ")"
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtYF")
        tTextObj.Text = strNoYF

        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtSHF")
        tTextObj.Text = hjNumber(m_YDDetail.ZSF)
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtBJF")
        tTextObj.Text = hjNumber(m_YDDetail.BJF)

        ' Left blank unless the amount is above zero, so zero or negative amounts print nothing.
        ' The suffix is added only when DSFType is 1 and the amount is positive.
        strDSYF = ""
        If m_YDDetail.DSYF > 0 Then
            strDSYF = hjNumber(m_YDDetail.DSYF)
            If m_YDDetail.DSFType = 1 Then
                strDSYF &= "  已返"
            End If
        End If
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtDSYF")
        tTextObj.Text = strDSYF

        ' The freight-payment code is turned into text by strYFWay before it is shown.
        strDD = strYFWay(m_YDDetail.YFWay)
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtYFWay")
        tTextObj.Text = strDD

        ' Blank unless the collected amount is above zero. Unlike the freight field, commas are
        ' stripped from the hjNumber output before getDXJE's text is added in parentheses.
        strDSHK = ""
        If m_YDDetail.DaishouHK > 0 Then

            strDSHK = hjNumber(m_YDDetail.DaishouHK).Replace(",", "") & " (" & getDXJE(m_YDDetail.DaishouHK) & ")"
        End If
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtDSHK")
        tTextObj.Text = strDSHK

        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtCard")
        tTextObj.Text = m_YDDetail.CardNo
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtNote")
        tTextObj.Text = m_YDDetail.YDNote
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtCX")
        ' Prints the copy label picked by strXPCX from XPCX. PPrint2 never sets a txtCX object.
        tTextObj.Text = strXPCX(m_YDDetail.XPCX)

        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtUserName")
        ' Combines the signed-in user's name with AddedDate as formatted by getShortTime1.
        tTextObj.Text = CurrentUserName & " " & getShortTime1(m_YDDetail.AddedDate)
        tTextObj = m_rptYD.ReportDefinition.ReportObjects("txtXieyi")
        tTextObj.Text = CurrentXieyi

        ' One copy, collated, pages 1 through 999, which covers every page a single waybill can
        ' produce.
        ' The report is rebuilt on every call. After it is disposed here, printed or not, m_rptYD
        ' still refers to the disposed report and must not be reused.
        Try
            m_rptYD.PrintToPrinter(1, True, 1, 999)
        Finally
            m_rptYD.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the two-part layout from the same record as PPrint. Every value goes into both the
    ''' plain object and its "1" twin, so a field added to one part must be set in both places here.
    ''' </summary>
    Public Sub PPrint2()
        m_rptYD1 = New CrtYDTwo1
        Dim aSt As String
        Dim xSum As Single
        Dim strNoYF, strDD, strDSHK, strDSYF As String
        Dim tTextObj As CrystalDecisions.CrystalReports.Engine.TextObject
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("YDTitle")
        tTextObj.Text = m_HeadTitle
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("YDTitle1")
        tTextObj.Text = m_HeadTitle

        ' Looked up once and reused for both parts, so any database read happens at most once per
        ' call.
        aSt = getSourceName(m_YDDetail.SourceLtdNo)
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtFaZhan")
        tTextObj.Text = aSt
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtFaZhan1")
        tTextObj.Text = aSt

        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtDaozhan")
        tTextObj.Text = m_YDDetail.DZText
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtDZ")
        tTextObj.Text = m_YDDetail.DDCity

        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtDaozhan1")
        tTextObj.Text = m_YDDetail.DZText
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtDZ1")
        tTextObj.Text = m_YDDetail.DDCity
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtYDNo")
        tTextObj.Text = m_YDDetail.YDNo
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtYDNo1")
        tTextObj.Text = m_YDDetail.YDNo

        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtshUnit")
        tTextObj.Text = m_YDDetail.shUnitName
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtshUnit1")
        tTextObj.Text = m_YDDetail.shUnitName
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtshTel")
        tTextObj.Text = m_YDDetail.shUnitTel

        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtshTel1")
        tTextObj.Text = m_YDDetail.shUnitTel
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtAttachID")
        tTextObj.Text = m_YDDetail.AttachID
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtAttachID1")
        tTextObj.Text = m_YDDetail.AttachID


        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txttyUnit")
        tTextObj.Text = m_YDDetail.tyUnitName
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txttyUnit1")
        tTextObj.Text = m_YDDetail.tyUnitName
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txttyUnitTel")
        tTextObj.Text = m_YDDetail.tyUnitTel

        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txttyUnitTel1")
        tTextObj.Text = m_YDDetail.tyUnitTel
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtGName")
        tTextObj.Text = m_YDDetail.GoodsName

        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtGName1")
        tTextObj.Text = m_YDDetail.GoodsName
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtPackage")
        tTextObj.Text = m_YDDetail.Package

        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtPackage1")
        tTextObj.Text = m_YDDetail.Package
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtJianshu")
        tTextObj.Text = m_YDDetail.Jianshu
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtJianshu1")
        tTextObj.Text = m_YDDetail.Jianshu

        ' Same freight sum and two-way formatting as PPrint. The one string feeds both txtYF and
        ' txtYF1.
        xSum = m_YDDetail.YFYF + m_YDDetail.TFYF
        strNoYF = hjNumber(xSum, 1)
        strNoYF &= " (" & getDXJE(xSum) & ")"
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtYF")
        tTextObj.Text = strNoYF

        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtYF1")
        tTextObj.Text = strNoYF

        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtSHF")
        tTextObj.Text = hjNumber(m_YDDetail.ZSF)

        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtSHF1")
        tTextObj.Text = hjNumber(m_YDDetail.ZSF)


        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtBJF")
        tTextObj.Text = hjNumber(m_YDDetail.BJF)

        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtBJF1")
        tTextObj.Text = hjNumber(m_YDDetail.BJF)

        ' Same rule as PPrint: blank unless positive, with the suffix only when DSFType is 1.
        strDSYF = ""
        If m_YDDetail.DSYF > 0 Then
            strDSYF = hjNumber(m_YDDetail.DSYF)
            If m_YDDetail.DSFType = 1 Then
                strDSYF &= "  已返"
            End If
        End If
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtDSYF")
        tTextObj.Text = strDSYF
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtDSYF1")
        tTextObj.Text = strDSYF

        strDD = strYFWay(m_YDDetail.YFWay)
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtYFWay")
        tTextObj.Text = strDD
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtYFWay1")
        tTextObj.Text = strDD

        ' Same comma stripping and positive-only rule as PPrint, shared by both parts.
        strDSHK = ""
        If m_YDDetail.DaishouHK > 0 Then

            strDSHK = hjNumber(m_YDDetail.DaishouHK).Replace(",", "") & " (" & getDXJE(m_YDDetail.DaishouHK) & ")"

        End If
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtDSHK")
        tTextObj.Text = strDSHK
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtDSHK1")
        tTextObj.Text = strDSHK

        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtCard")
        tTextObj.Text = m_YDDetail.CardNo
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtCard1")
        tTextObj.Text = m_YDDetail.CardNo
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtNote")
        tTextObj.Text = m_YDDetail.YDNote
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtNote1")
        tTextObj.Text = m_YDDetail.YDNote

        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtUserName")
        ' getShortTime1 runs once for each part. Both parts get the same user name and AddedDate.
        tTextObj.Text = CurrentUserName & " " & getShortTime1(m_YDDetail.AddedDate)
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtUserName1")
        tTextObj.Text = CurrentUserName & " " & getShortTime1(m_YDDetail.AddedDate)
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtXieyi")
        tTextObj.Text = CurrentXieyi
        tTextObj = m_rptYD1.ReportDefinition.ReportObjects("txtXieyi1")
        tTextObj.Text = CurrentXieyi

        ' The report is rebuilt on every call. After it is disposed here, printed or not, m_rptYD1
        ' still refers to the disposed report and must not be reused.
        Try
            ' Prints one copy, collated, over pages 1 to 999. Both parts come from this single
            ' print job.
            m_rptYD1.PrintToPrinter(1, True, 1, 999)
        Finally
            m_rptYD1.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Prints uCount copies of a label filled only from the arguments. The report is a local
    ''' variable, so this method neither reads nor changes the class fields.
    ''' </summary>
    Public Sub PrintBX(ByVal uTitle As String, ByVal uDaozhan As String, ByVal uAttachID As String, ByVal uShRen As String, ByVal uDate As String, ByVal uCount As Int32)
        Dim m_rptBQ As New CrtBiaoQian
        Dim TextObj As CrystalDecisions.CrystalReports.Engine.TextObject
        TextObj = m_rptBQ.ReportDefinition.ReportObjects("txtTitle")
        TextObj.Text = uTitle
        TextObj = m_rptBQ.ReportDefinition.ReportObjects("txtDaozhan")
        TextObj.Text = uDaozhan
        TextObj = m_rptBQ.ReportDefinition.ReportObjects("txtAttachID")
        TextObj.Text = uAttachID
        TextObj = m_rptBQ.ReportDefinition.ReportObjects("txtSHRen")
        TextObj.Text = uShRen
        TextObj = m_rptBQ.ReportDefinition.ReportObjects("txtDate")
        TextObj.Text = uDate
        ' A fixed printer name replaces the default printer for this report. If no printer by that
        ' name is available, PrintToPrinter fails and the Finally block still disposes the report.
        m_rptBQ.PrintOptions.PrinterName = "TSC TTP-244 Plus"
        Try
            ' uCount goes in as the copy count, with collation and pages 1 to 999 as in the other
            ' methods.
            m_rptBQ.PrintToPrinter(uCount, True, 1, 999)
        Finally
            m_rptBQ.Dispose()
        End Try
    End Sub

End Class
