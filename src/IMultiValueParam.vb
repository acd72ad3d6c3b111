' Declares multi-value parameter lists. They are set from ParamArray values or read and written as
' IList, in the rule document or in a named component. FindValue searches a collection with an
' operator and a tolerance.
Option Explicit On
Imports Inventor
Imports System.Windows.Forms

Public Interface IMultiValueParam

	Sub SetList(ByVal paramName As String, ByVal ParamArray args() As Object)
	Sub SetListInCompo(ByVal compoName As Object, ByVal paramName As String, ByVal ParamArray args() As Object)
	Sub SetListInComponent(ByVal compoName As Object, ByVal paramName As String, ByVal ParamArray args() As Object)

	Default Property List(ByVal paramName As String) As IList
	Default Property List(ByVal compoOrDocName As Object, ByVal paramName As String) As IList

	Property ListInCompo(ByVal compoName As Object, ByVal paramName As String) As IList
	Property ListInComponent(ByVal compoName As Object, ByVal paramName As String) As IList
	Function FindValue(ByVal valList As ICollection, ByVal operatorStr As String, ByVal valA As Object, _
			Optional ByVal tolerance As Double = 1.0E-07) As Object

	''' <summary>
	''' These defaults match IiLogicAutomation.MultiValueSetValueOptions: DefaultIndex 0 and
	''' NumericCompare "Close".
	''' </summary>
	Sub SetValueOptions(ByVal doSetValue As Boolean, Optional ByVal DefaultIndex As Integer = 0, _
						Optional ByVal NumericCompare As String = "Close")

	Property Quiet As Boolean

	Property UpdateAfterChange As Boolean

End Interface
