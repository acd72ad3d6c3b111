' Declares bill-of-materials operations addressed by view name. A quantity is written as an
' Integer through OverrideQuantity but read back as a String from CalculateQuantity.
Option Explicit On

Imports Inventor
Imports System.Windows.Forms

Public Interface ICadBom

	Sub Export(ByVal viewName As String, ByVal fileName As String, _
				ByVal fileFormat As FileFormatEnum, _
				Optional ByVal sheetName As String = "")

	Sub OverrideQuantity(ByVal viewName As String, ByVal partNumber As String, _
				ByVal quantity As Integer)

	Function CalculateQuantity(ByVal viewName As String, ByVal partNumber As String) _
		As String

End Interface
