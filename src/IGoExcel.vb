' Declares spreadsheet access: opening a file and sheet, locating rows and columns, reading and
' writing single cells, ranges and named ranges, then saving, closing and clearing a cache. Cell
' and range members come in a full form that names the file and sheet and in a short form that
' takes only addresses.
Option Explicit On
Imports Inventor
Imports System.Windows.Forms

Public Interface IGoExcel
	''' <summary>
	''' Application is typed Object, so calls made on it are late bound.
	''' </summary>
	ReadOnly Property Application() As Object


	Property DisplayAlerts() As Boolean
	Property Tolerance() As Double


	Sub Open(ByVal fileName As String, Optional ByVal SheetName As String = "Sheet1")
	Function SetCurrentSheet(ByVal fileName As String, ByVal sheetName As String) As Integer

	Function FindColumn(ByVal columnName As String) As Integer

	Function FindRow(ByVal fileName As String, ByVal sheetName As String, _
					 ByVal ParamArray sizeArgs As Object()) As Integer
	Property TitleRow() As Integer
	Property FindRowStart() As Integer

	Function CurrentRowValue(ByVal columnName As String) As Object

	''' <summary>
	''' Both default CellValue overloads resolve by argument count: three Strings give file, sheet
	''' and address, and one String gives an address alone.
	''' </summary>
	Default Property CellValue(ByVal fileName As String, ByVal sheetName As String, ByVal cellAddress As String) As Object
	Default Property CellValue(ByVal cellAddress As String) As Object
	Property CurrentCellValue(ByVal cellAddress As String) As Object

	Property CellValues(ByVal fileName As String, ByVal sheetName As String, _
						ByVal startCellAddress As String, _
						ByVal endCellAddress As String) As IList

	Property CellValues(ByVal startCellAddress As String, _
						ByVal endCellAddress As String) As IList

	Property NamedRangeValue(ByVal name As String) As Object

	Sub Save()
	Sub Close()

	Sub ClearCache()

	Function ChangeSourceOfLinked(ByVal oldName As String, ByVal newName As String) As Boolean

End Interface
