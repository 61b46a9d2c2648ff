''' <summary>
''' Text for the printed waybill. hjNumber and strYFWay, which PrintClass also calls, are in
''' YDTCommon.
''' </summary>
Public Module NetReport

    Private ReadOnly DXNum() As String = {"零", "壹", "贰", "叁", "肆", "伍", "陆", "柒", "捌", "玖"}
    Private ReadOnly DXUnit() As String = {"", "拾", "佰", "仟"}

    ''' <summary>
    ''' 大写金额 as written on a cheque, rounded to the fen: 150 gives "壹佰伍拾元整", 1005.5 gives
    ''' "壹仟零伍元伍角", 0.05 gives "伍分" and 0 gives "零元整".
    ''' </summary>
    Public Function getDXJE(ByVal uJE As Single) As String
        Dim fen As Long = CLng(Math.Round(Math.Abs(CDec(uJE)) * 100D, MidpointRounding.AwayFromZero))
        Dim yuan As Long = fen \ 100
        Dim jiao As Integer = CInt((fen \ 10) Mod 10)
        Dim f As Integer = CInt(fen Mod 10)
        Dim s As String = ""

        If uJE < 0 AndAlso fen > 0 Then s = "负"
        If yuan > 0 Then
            s &= dxInt(yuan) & "元"
        End If
        If jiao = 0 AndAlso f = 0 Then
            If yuan = 0 Then s &= "零元"
            Return s & "整"
        End If
        If jiao > 0 Then
            s &= DXNum(jiao) & "角"
        ElseIf yuan > 0 Then
            s &= "零"
        End If
        If f > 0 Then
            s &= DXNum(f) & "分"
        End If
        Return s
    End Function

    Private Function dxInt(ByVal n As Long) As String
        Dim s As String
        Dim r As Long
        If n >= 100000000 Then
            r = n Mod 100000000
            s = dxInt(n \ 100000000) & "亿"
            If r > 0 AndAlso r < 10000000 Then s &= "零"
            If r > 0 Then s &= dxInt(r)
        ElseIf n >= 10000 Then
            r = n Mod 10000
            s = dxGroup(CInt(n \ 10000)) & "万"
            If r > 0 AndAlso r < 1000 Then s &= "零"
            s &= dxGroup(CInt(r))
        Else
            s = dxGroup(CInt(n))
        End If
        Return s
    End Function

    ''' <summary>
    ''' One group of four digits (below 10000); inner zeros give one 零, trailing zeros nothing.
    ''' </summary>
    Private Function dxGroup(ByVal n As Integer) As String
        Dim s As String = ""
        Dim zero As Boolean = False
        Dim d As Integer
        Dim p As Integer = 1000
        For u As Integer = 3 To 0 Step -1
            d = (n \ p) Mod 10
            If d = 0 Then
                If s.Length > 0 Then zero = True
            Else
                If zero Then s &= "零"
                zero = False
                s &= DXNum(d) & DXUnit(u)
            End If
            p = p \ 10
        Next
        Return s
    End Function

    Public Function getShortTime1(ByVal uTime As Date) As String
        Return uTime.ToString("yyyy-MM-dd HH:mm")
    End Function

End Module
