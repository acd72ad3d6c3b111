' Declares table-row selection for components: changing a row by rowSpec or by two parameter
' conditions, finding a row from size arguments, listing members, and reading the row name, number
' and current values.
Option Explicit On
Imports Inventor
Imports System.Windows.Forms

Public Interface IiPartRowChanger

	Property Tolerance As Double

	''' <summary>
	''' rowSpec is Object. customInput is a ParamArray and may be empty.
	''' </summary>
	Sub ChangeRow(ByVal componentName As Object, ByVal rowSpec As Object, ByVal ParamArray customInput() As Object)

	''' <summary>
	''' Each condition is a parameter name, an operator string and a Double, in that order, given
	''' twice.
	''' </summary>
	Sub ChangeRowByTwoSizes(ByVal componentName As Object, _
						 ByVal paramName1 As String, ByVal op1 As String, ByVal paramVal1 As Double, _
						 ByVal paramName2 As String, ByVal op2 As String, ByVal paramVal2 As Double)
	Function FindRow(ByVal componentName As Object, _
					 ByVal ParamArray sizeArgs As Object()) As Integer

	Function Members(ByVal componentName) As IEnumerable

	Function RowName(ByVal componentName) As String
	Function RowNumber(ByVal componentName) As Integer

	Function CurrentRowStringValue(ByVal paramName As String) As String
	Function CurrentRowValue(ByVal paramName As String) As Double

End Interface
