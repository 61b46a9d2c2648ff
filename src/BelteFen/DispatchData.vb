''' <summary>
''' Both classes are plain containers of public fields with no methods, defaults or validation, so
''' whatever code fills or reads them shares and changes their state directly. FCDetail groups
''' counts, Single amounts and a Date, while DHDetail holds one entry's text, Short flags and Single
''' amounts.
''' </summary>
Public Class FCDetail
    Public ZcdNo As String
    Public ZDTime As String
    Public EndLtdNo As String
    Public DZCity As String
    Public Piaoshu As Integer
    Public Jianshu As Integer
    ''' <summary>
    ''' Single keeps about seven significant digits, so an amount of 123456.78 is stored as
    ''' 123456.78125.
    ''' </summary>
    Public YFYF As Single
    Public KFYF As Single
    Public TFYF As Single
    Public DSYF As Single
    Public DSHK As Single
    Public ZSF As Single
    Public BJF As Single
    Public AllJE As Single
    Public TruckNo As String
    Public CYRen As String
    Public YYRen As String
    Public TruckFee As Single
    Public Tianqi As String
    ''' <summary>
    ''' FCTime is a Date that stays at 1/1/0001 until assigned, whereas ZDTime is a String with no
    ''' date checking.
    ''' </summary>
    Public FCTime As Date
    Public FCNote As String
    ''' <summary>
    ''' These flags are Short, not Boolean, so any integer value is accepted.
    ''' </summary>
    Public IsSave As Short
    Public IsDown As Short
End Class

Public Class DHDetail
    Public YDNo As String
    Public LNo As Short
    Public AttachID As String
    ''' <summary>
    ''' Unassigned, shoulitime is 1/1/0001, while HKUPTime and DownTime are Strings that start as
    ''' Nothing.
    ''' </summary>
    Public shoulitime As Date
    Public DZCode As String
    Public DZText As String
    Public SourceLtdNo As String
    Public EndLtdNo As String
    Public tyUnitName As String
    Public tyTel As String
    Public shUnitNo As String
    Public shUnitName As String
    Public shTel As String
    Public GoodsName As String
    Public Jianshu As Integer
    Public Package As String
    Public PackageState As String
    Public YFYF As Single
    Public YFWay As String
    Public TFYF As Single
    Public YFWay0 As Short
    Public IsZS As Short
    Public ZSF As Single
    Public ZSFWay As Short
    Public IsBJ As Short
    Public BJE As Single
    Public BJF As Single
    Public IsBack As Short
    Public BackContent As String
    Public YDNote As String
    Public FWState As Short
    Public IsZY As Short
    Public HKState As Short
    Public HKIsZD As Short
    Public HKUPNo As String
    Public HKUPTime As String
    Public IsDown As Short
    Public DownTime As String
    Public DaishouHK As Single
    Public DSYF As Single
End Class
