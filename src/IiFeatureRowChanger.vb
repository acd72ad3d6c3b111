' Declares table-row selection for features by feature name: changing a row, finding one from size
' arguments, and reading the current row's values as String or Double.
Option Explicit On
Imports Inventor
Imports System.Windows.Forms

Public Interface IiFeatureRowChanger

	Property Tolerance As Double

	Property UseCustomMethod As Boolean

	Sub ChangeRow(ByVal featureName As String, ByVal rowSpec As Object)

	Function FindRow(ByVal featureName As String, _
					 ByVal ParamArray sizeArgs As Object()) As Integer

	Function CurrentRowStringValue(ByVal paramName As String) As String
	Function CurrentRowValue(ByVal paramName As String) As Double

End Interface
