Imports System.Data.SqlClient

''' <summary>
''' The program's SQL Server database (GetConnString), with the lists and numbers the forms share.
''' </summary>
Public Class DBClass
    Inherits BelteFen.Data.Core.DbObject

    ''' <summary>
    ''' 省份 and their cities: each entry is the province, ":", then six-digit city code and city name
    ''' pairs separated by ",". The code is what lines and partners store as LineCode and Code.
    ''' </summary>
    Private Shared ReadOnly m_Areas() As String = { _
        "北京:110000北京", _
        "天津:120000天津", _
        "河北:130100石家庄,130200唐山,130300秦皇岛,130400邯郸,130500邢台,130600保定,130700张家口,130800承德,130900沧州,131000廊坊,131100衡水", _
        "山西:140100太原,140200大同,140300阳泉,140400长治,140500晋城,140600朔州,140700晋中,140800运城,140900忻州,141000临汾,141100吕梁", _
        "内蒙古:150100呼和浩特,150200包头,150300乌海,150400赤峰,150500通辽,150600鄂尔多斯,150700呼伦贝尔,150800巴彦淖尔,150900乌兰察布,152200兴安盟,152500锡林郭勒盟,152900阿拉善盟", _
        "辽宁:210100沈阳,210200大连,210300鞍山,210400抚顺,210500本溪,210600丹东,210700锦州,210800营口,210900阜新,211000辽阳,211100盘锦,211200铁岭,211300朝阳,211400葫芦岛", _
        "吉林:220100长春,220200吉林,220300四平,220400辽源,220500通化,220600白山,220700松原,220800白城,222400延边", _
        "黑龙江:230100哈尔滨,230200齐齐哈尔,230300鸡西,230400鹤岗,230500双鸭山,230600大庆,230700伊春,230800佳木斯,230900七台河,231000牡丹江,231100黑河,231200绥化,232700大兴安岭", _
        "上海:310000上海", _
        "江苏:320100南京,320200无锡,320300徐州,320400常州,320500苏州,320600南通,320700连云港,320800淮安,320900盐城,321000扬州,321100镇江,321200泰州,321300宿迁", _
        "浙江:330100杭州,330200宁波,330300温州,330400嘉兴,330500湖州,330600绍兴,330700金华,330800衢州,330900舟山,331000台州,331100丽水", _
        "安徽:340100合肥,340200芜湖,340300蚌埠,340400淮南,340500马鞍山,340600淮北,340700铜陵,340800安庆,341000黄山,341100滁州,341200阜阳,341300宿州,341500六安,341600亳州,341700池州,341800宣城", _
        "福建:350100福州,350200厦门,350300莆田,350400三明,350500泉州,350600漳州,350700南平,350800龙岩,350900宁德", _
        "江西:360100南昌,360200景德镇,360300萍乡,360400九江,360500新余,360600鹰潭,360700赣州,360800吉安,360900宜春,361000抚州,361100上饶", _
        "山东:370100济南,370200青岛,370300淄博,370400枣庄,370500东营,370600烟台,370700潍坊,370800济宁,370900泰安,371000威海,371100日照,371300临沂,371400德州,371500聊城,371600滨州,371700菏泽", _
        "河南:410100郑州,410200开封,410300洛阳,410400平顶山,410500安阳,410600鹤壁,410700新乡,410800焦作,410900濮阳,411000许昌,411100漯河,411200三门峡,411300南阳,411400商丘,411500信阳,411600周口,411700驻马店,419001济源", _
        "湖北:420100武汉,420200黄石,420300十堰,420500宜昌,420600襄阳,420700鄂州,420800荆门,420900孝感,421000荆州,421100黄冈,421200咸宁,421300随州,422800恩施,429004仙桃,429005潜江,429006天门,429021神农架", _
        "湖南:430100长沙,430200株洲,430300湘潭,430400衡阳,430500邵阳,430600岳阳,430700常德,430800张家界,430900益阳,431000郴州,431100永州,431200怀化,431300娄底,433100湘西", _
        "广东:440100广州,440200韶关,440300深圳,440400珠海,440500汕头,440600佛山,440700江门,440800湛江,440900茂名,441200肇庆,441300惠州,441400梅州,441500汕尾,441600河源,441700阳江,441800清远,441900东莞,442000中山,445100潮州,445200揭阳,445300云浮", _
        "广西:450100南宁,450200柳州,450300桂林,450400梧州,450500北海,450600防城港,450700钦州,450800贵港,450900玉林,451000百色,451100贺州,451200河池,451300来宾,451400崇左", _
        "海南:460100海口,460200三亚,460300三沙,460400儋州,469001五指山,469002琼海,469005文昌,469006万宁,469007东方", _
        "重庆:500000重庆", _
        "四川:510100成都,510300自贡,510400攀枝花,510500泸州,510600德阳,510700绵阳,510800广元,510900遂宁,511000内江,511100乐山,511300南充,511400眉山,511500宜宾,511600广安,511700达州,511800雅安,511900巴中,512000资阳,513200阿坝,513300甘孜,513400凉山", _
        "贵州:520100贵阳,520200六盘水,520300遵义,520400安顺,520500毕节,520600铜仁,522300黔西南,522600黔东南,522700黔南", _
        "云南:530100昆明,530300曲靖,530400玉溪,530500保山,530600昭通,530700丽江,530800普洱,530900临沧,532300楚雄,532500红河,532600文山,532800西双版纳,532900大理,533100德宏,533300怒江,533400迪庆", _
        "西藏:540100拉萨,540200日喀则,540300昌都,540400林芝,540500山南,540600那曲,542500阿里", _
        "陕西:610100西安,610200铜川,610300宝鸡,610400咸阳,610500渭南,610600延安,610700汉中,610800榆林,610900安康,611000商洛", _
        "甘肃:620100兰州,620200嘉峪关,620300金昌,620400白银,620500天水,620600武威,620700张掖,620800平凉,620900酒泉,621000庆阳,621100定西,621200陇南,622900临夏,623000甘南", _
        "青海:630100西宁,630200海东,632200海北,632300黄南,632500海南州,632600果洛,632700玉树,632800海西", _
        "宁夏:640100银川,640200石嘴山,640300吴忠,640400固原,640500中卫", _
        "新疆:650100乌鲁木齐,650200克拉玛依,650400吐鲁番,650500哈密,652300昌吉,652700博尔塔拉,652800巴音郭楞,652900阿克苏,653000克孜勒苏,653100喀什,653200和田,654000伊犁,654200塔城,654300阿勒泰,659001石河子"}

    Public Sub New()
        MyBase.New(GetConnString())
    End Sub

    Public Function getTable(ByVal mySql As String, ByVal ParamArray paras() As SqlParameter) As DataTable
        Dim dt As New DataTable
        Using myCommand As New SqlCommand(mySql, myConnection)
            myCommand.Parameters.AddRange(paras)
            Using myAdapter As New SqlDataAdapter(myCommand)
                myAdapter.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Runs a statement (or a batch) with its parameters; the rows it touched.
    ''' </summary>
    Public Overloads Function ExecuteSql(ByVal mySql As String, ByVal ParamArray paras() As SqlParameter) As Integer
        Using myCommand As New SqlCommand(mySql, myConnection)
            myCommand.Parameters.AddRange(paras)
            myConnection.Open()
            Try
                Return myCommand.ExecuteNonQuery()
            Finally
                myConnection.Close()
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Next number for "prefix + digits" given the highest such number in the table: the digits are
    ''' its tail plus one, e.g. prefix "0001" and top "0001000041" give "0001000042".
    ''' </summary>
    Friend Shared Function getNextNo(ByVal uPrefix As String, ByVal uTopNo As Object, ByVal uLen As Integer) As String
        Dim n As Long = 0
        Dim s As String
        If Not IsDBNull(uTopNo) AndAlso Not uTopNo Is Nothing Then
            s = CStr(uTopNo).Substring(uPrefix.Length)
            If IsNumeric(s) Then n = CLng(s)
        End If
        Return uPrefix & Format(n + 1, New String("0"c, uLen))
    End Function

    '加载包装
    Public Sub chPackages(ByVal uCbo As ComboBox)
        Dim dt As New DataTable
        dt.Columns.Add("No", GetType(String))
        dt.Columns.Add("Name", GetType(String))
        For Each s As String In New String() {"纸箱", "木箱", "木架", "编织袋", "袋装", "桶装", "捆扎", "托盘", "散装", "其他"}
            dt.Rows.Add(s, s)
        Next
        With uCbo
            .DataSource = dt
            .DisplayMember = "Name"
            .ValueMember = "No"
        End With
    End Sub

    ''' <summary>
    ''' 运费付款方式, with a blank row "0" first. Version 0 (frmTuoyun0, no payer choice) leaves out
    ''' "03" 提付: there only "031" opens the collect freight box.
    ''' </summary>
    Public Sub chYFWay(ByVal uLtdNo As String, ByVal uVersion As Short, ByVal uCbo As ComboBox)
        Dim dt As New DataTable
        dt.Columns.Add("No", GetType(String))
        dt.Columns.Add("Name", GetType(String))
        dt.Rows.Add("0", "")
        For Each s As String In New String() {"01", "011", "02", "03", "031", "05"}
            If Not (uVersion = 0 AndAlso s = "03") Then
                dt.Rows.Add(s, strYFWay(s))
            End If
        Next
        With uCbo
            .DataSource = dt
            .DisplayMember = "Name"
            .ValueMember = "No"
            .SelectedIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' Partners of the branch that are not stopped, by short name, after a blank row "0".
    ''' </summary>
    Public Sub chhzGroups(ByVal uLtdNo As String, ByVal uCbo As ComboBox)
        Dim dt As New DataTable
        Dim dtg As DataTable
        dt.Columns.Add("No", GetType(String))
        dt.Columns.Add("Name", GetType(String))
        dt.Rows.Add("0", "")
        dtg = getTable("Select LtdNo,LtdShortName From dbo.YDT_hzGroups Where sLtdNo=@sLtdNo And IsStop=0 Order By LtdNo", _
                       New SqlParameter("@sLtdNo", If(uLtdNo, "")))
        For i As Integer = 0 To dtg.Rows.Count - 1
            dt.Rows.Add(dtg.Rows(i)("LtdNo"), dtg.Rows(i)("LtdShortName"))
        Next
        With uCbo
            .DataSource = dt
            .DisplayMember = "Name"
            .ValueMember = "No"
            .SelectedIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' All partners of the branch: LtdNo, LtdShortName.
    ''' </summary>
    Public Function gethzGroups(ByVal uLtdNo As String) As DataTable
        Return getTable("Select LtdNo,LtdShortName From dbo.YDT_hzGroups Where sLtdNo=@sLtdNo Order By LtdNo", _
                        New SqlParameter("@sLtdNo", If(uLtdNo, "")))
    End Function

    ''' <summary>
    ''' One column of the partner's row in YDT_hzGroups; Nothing when it is not a partner.
    ''' </summary>
    Private Function gethzGroupField(ByVal uColumn As String, ByVal uLtdNo As String, ByVal uCurLtdNo As String) As Object
        Dim dt As DataTable
        dt = getTable("Select " & uColumn & " From dbo.YDT_hzGroups Where LtdNo=@LtdNo And sLtdNo=@sLtdNo", _
                      New SqlParameter("@LtdNo", If(uLtdNo, "")), New SqlParameter("@sLtdNo", If(uCurLtdNo, "")))
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)(0)
    End Function

    Public Function gethzGroupShortName(ByVal uLtdNo As String, ByVal uCurLtdNo As String) As String
        Return CStr(If(gethzGroupField("LtdShortName", uLtdNo, uCurLtdNo), ""))
    End Function

    ''' <summary>
    ''' 到达运费提成比例 (percent) agreed with the partner; 0 when it is not a partner.
    ''' </summary>
    Public Function gethzGroupYFBlin(ByVal uLtdNo As String, ByVal uCurLtdNo As String) As Single
        Return CSng(If(gethzGroupField("YFBlin", uLtdNo, uCurLtdNo), 0))
    End Function

    ''' <summary>
    ''' 发货运费提成比例 (percent) agreed with the partner; 0 when it is not a partner.
    ''' </summary>
    Public Function gethzGroupYFBlout(ByVal uLtdNo As String, ByVal uCurLtdNo As String) As Single
        Return CSng(If(gethzGroupField("YFBlout", uLtdNo, uCurLtdNo), 0))
    End Function

    ''' <summary>
    ''' Lines of the branch that are not stopped, every YDT_Lines column, highest PX first.
    ''' </summary>
    Public Function getLines(ByVal uLtdNo As String) As DataTable
        Return getTable("Select * From dbo.YDT_Lines Where sLtdNo=@sLtdNo And IsStop=0 Order By PX Desc,LineID Asc", _
                        New SqlParameter("@sLtdNo", If(uLtdNo, "")))
    End Function

    ''' <summary>
    ''' IsFee, FeeType and dsFee of the line. The reader holds the connection until it is closed.
    ''' </summary>
    Public Function getLineFee(ByVal uLtdNo As String, ByVal uLineCode As String) As SqlDataReader
        Dim myCommand As New SqlCommand("Select IsFee,FeeType,dsFee From dbo.YDT_Lines Where sLtdNo=@sLtdNo And LineCode=@LineCode", myConnection)
        myCommand.Parameters.AddWithValue("@sLtdNo", If(uLtdNo, ""))
        myCommand.Parameters.AddWithValue("@LineCode", If(uLineCode, ""))
        myConnection.Open()
        Return myCommand.ExecuteReader(CommandBehavior.CloseConnection)
    End Function

    ''' <summary>
    ''' Customers of the branch, every YDT_Guests column.
    ''' </summary>
    Public Function getGuests(ByVal uLtdNo As String) As DataTable
        Return getTable("Select * From dbo.YDT_Guests Where sLtdNo=@sLtdNo Order By GuestNo", _
                        New SqlParameter("@sLtdNo", If(uLtdNo, "")))
    End Function

    Public Function getGuestName(ByVal uGuestNo As String, ByVal uLtdNo As String) As String
        Dim dt As DataTable
        dt = getTable("Select GuestName From dbo.YDT_Guests Where GuestNo=@GuestNo And sLtdNo=@sLtdNo", _
                      New SqlParameter("@GuestNo", If(uGuestNo, "")), New SqlParameter("@sLtdNo", If(uLtdNo, "")))
        If dt.Rows.Count = 0 Then Return ""
        Return CStr(dt.Rows(0)(0))
    End Function

    ''' <summary>
    ''' True when the customer is a free-freight customer (state 1) and uYF is within his limit PFJE.
    ''' </summary>
    Public Function getIsPF(ByVal uLtdNo As String, ByVal uGuestNo As String, ByVal uYF As Single) As Boolean
        Dim dt As DataTable
        dt = getTable("Select state,PFJE From dbo.YDT_Guests Where GuestNo=@GuestNo And sLtdNo=@sLtdNo", _
                      New SqlParameter("@GuestNo", If(uGuestNo, "")), New SqlParameter("@sLtdNo", If(uLtdNo, "")))
        If dt.Rows.Count = 0 Then Return False
        Return CShort(dt.Rows(0)("state")) = 1 AndAlso uYF <= CSng(dt.Rows(0)("PFJE"))
    End Function

    ''' <summary>
    ''' 省份 names, in column 0.
    ''' </summary>
    Public Function getSheng() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("State", GetType(String))
        For Each s As String In m_Areas
            dt.Rows.Add(s.Split(":"c)(0))
        Next
        Return dt
    End Function

    ''' <summary>
    ''' Cities of the province: code in column 0, name in column 1; Nothing for an unknown province.
    ''' </summary>
    Public Function getShi(ByVal uState As String) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Code", GetType(String))
        dt.Columns.Add("City", GetType(String))
        For Each s As String In m_Areas
            If s.Split(":"c)(0) = uState Then
                For Each c As String In s.Split(":"c)(1).Split(","c)
                    dt.Rows.Add(c.Substring(0, 6), c.Substring(6))
                Next
                Return dt
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Next waybill number of the branch: the branch number and six digits, e.g. "0001000042".
    ''' </summary>
    Public Function getTopYDNo(ByVal uLtdNo As String, ByVal uUserNo As String) As String
        Dim dt As DataTable
        dt = getTable("Select Max(YDNo) From dbo.YDT_YDFTable Where sLtdNo=@sLtdNo And YDNo Like @YDNo", _
                      New SqlParameter("@sLtdNo", If(uLtdNo, "")), New SqlParameter("@YDNo", If(uLtdNo, "") & "______"))
        Return getNextNo(If(uLtdNo, ""), dt.Rows(0)(0), 6)
    End Function

    ''' <summary>
    ''' Next arrival manifest number from the source partner, "source-branch-six digits" like the
    ''' departure manifests, e.g. "0002-0001-000001".
    ''' </summary>
    Public Function getTopDHNo(ByVal uLtdNo As String, ByVal uSourceLtdNo As String) As String
        Dim dt As DataTable
        Dim sPrefix As String = uSourceLtdNo & "-" & uLtdNo & "-"
        dt = getTable("Select Max(ZcdNo) From dbo.YDT_DHZDTable Where sLtdNo=@sLtdNo And ZcdNo Like @ZcdNo", _
                      New SqlParameter("@sLtdNo", If(uLtdNo, "")), New SqlParameter("@ZcdNo", sPrefix & "______"))
        Return getNextNo(sPrefix, dt.Rows(0)(0), 6)
    End Function

    ''' <summary>
    ''' Next departure manifest number to the partner, "branch-partner-six digits", e.g.
    ''' "0001-0002-000001".
    ''' </summary>
    Public Function getTopFCNo(ByVal uLtdNo As String, ByVal uEndLtdNo As String) As String
        Dim dt As DataTable
        Dim sPrefix As String = uLtdNo & "-" & uEndLtdNo & "-"
        dt = getTable("Select Max(ZcdNo) From dbo.YDT_FCTable Where sLtdNo=@sLtdNo And ZcdNo Like @ZcdNo", _
                      New SqlParameter("@sLtdNo", If(uLtdNo, "")), New SqlParameter("@ZcdNo", sPrefix & "______"))
        Return getNextNo(sPrefix, dt.Rows(0)(0), 6)
    End Function

    ''' <summary>
    ''' Arrival manifests of the branch not yet settled, newest first (ZcdNo, SendLtdNo).
    ''' </summary>
    Public Sub chDHZcd(ByVal uLtdNo As String, ByVal uCbo As ComboBox)
        With uCbo
            .DisplayMember = "ZcdNo"
            .ValueMember = "ZcdNo"
            .DataSource = getTable("Select ZcdNo,SendLtdNo From dbo.YDT_DHZDTable Where sLtdNo=@sLtdNo And IsYFJS=0 Order By Qstime Desc,ZcdNo Desc", _
                                   New SqlParameter("@sLtdNo", If(uLtdNo, "")))
        End With
    End Sub

    ''' <summary>
    ''' Next bank payout list number: the user number, the date as yyMMdd and three digits, e.g.
    ''' "admin250301001".
    ''' </summary>
    Public Function getTopHKBankNo(ByVal uUserNo As String, ByVal uGuestNo As String, ByVal uLtdNo As String) As String
        Dim dt As DataTable
        Dim sPrefix As String = uUserNo & Format(Today, "yyMMdd")
        dt = getTable("Select Max(ZcdNo) From dbo.YDT_HKFFZDTable Where sLtdNo=@sLtdNo And ZcdNo Like @ZcdNo", _
                      New SqlParameter("@sLtdNo", If(uLtdNo, "")), New SqlParameter("@ZcdNo", sPrefix & "___"))
        Return getNextNo(sPrefix, dt.Rows(0)(0), 3)
    End Function

    ''' <summary>
    ''' Next transfer collection number: the branch number, the date as yyMMdd and three digits, e.g.
    ''' "0001250301001".
    ''' </summary>
    Public Function getTopZYHKNo(ByVal uLtdNo As String) As String
        Dim dt As DataTable
        Dim sPrefix As String = If(uLtdNo, "") & Format(Today, "yyMMdd")
        dt = getTable("Select Max(HKNo) From dbo.YDT_ZYHKHTable Where sLtdNo=@sLtdNo And HKNo Like @HKNo", _
                      New SqlParameter("@sLtdNo", If(uLtdNo, "")), New SqlParameter("@HKNo", sPrefix & "___"))
        Return getNextNo(sPrefix, dt.Rows(0)(0), 3)
    End Function

End Class
