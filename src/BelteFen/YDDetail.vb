''' <summary>
''' Holds one record as public fields with no constructor, methods or checks, so callers read and
''' write every value directly, and any field left unset keeps its Visual Basic default: Nothing for
''' each String, zero for each Short, Integer and Single, and DateTime.MinValue for ShouliTime,
''' AddedDate, THDate and HKFFDate.
''' </summary>
Public Class YDDetail

	Public YDNo As String
	Public LNo As Short
	Public ShouliTime As DateTime
	Public AttachID As String
	Public SourceLtdNo As String
	Public QyCity As String
	Public DDCity As String
	Public DZCode As String
	Public DZText As String
	Public EndLtdNo As String
	Public tyUnitNo As String
	Public tyUnitName As String
	Public tyUnitTel As String
	Public shUnitNo As String
	Public shUnitName As String
	Public shUnitTel As String
	Public GoodsName As String
	Public Jianshu As Integer
	Public Package As String
	Public PackageState As String
	Public YFWay0 As Short
	Public YFYF As Single
	Public YFWay As String
	Public TFYF As Single
	Public DSYF As Single
	Public DSFType As Short
	Public YFDaozhan As String
	Public DaishouHK As Single
	Public HKState As Short
	Public HKFState As Short
	Public HKInNo As String
	Public IsZS As Short
	Public ZSF As Single
	Public ZSFWay As Short
	Public IsBJ As Short
	Public BJF As Single
	Public BJE As Single
	Public IsBack As Short
	Public BackContent As String
	Public IsZZ As Short
	Public CardNo As String
	Public Tel As String
	Public UserNo As String
	Public YDNote As String
	Public IsZD As Short
	Public outNo As String
	Public HKJState As Short
	Public GSState As Short
	Public HWState As Short
	Public AddedDate As DateTime
	Public THDate As DateTime
	Public HKFFDate As DateTime
	Public JSEndLtd As String
	Public newAttachID As String
	Public ZYNote As String
	Public IsUpload As Short
	Public XPCX As Short

End Class
