' Declares parameter access either by one combined document-and-parameter string or by a
' component-or-document Object plus a parameter name. It returns values, DoubleForEquals wrappers,
' Inventor Parameter objects or iLogicParameter objects.
Option Explicit On
Imports Inventor
Imports System.Windows.Forms

Public Interface IParamDynamic

	''' <summary>
	''' A one-argument call takes the combined-name form, and a two-argument call takes the Object
	''' form.
	''' </summary>
	Default Property Value(ByVal docAndParamName As String) As Object
	Default Property Value(ByVal compoOrDocName As Object, ByVal paramName As String) As Object

	ReadOnly Property ValueForEquals(ByVal docAndParamName As String) As DoubleForEquals
	ReadOnly Property ValueForEquals(ByVal compoOrDocName As Object, ByVal paramName As String) As DoubleForEquals

	ReadOnly Property Param(ByVal docAndParamName As String) As Parameter
	ReadOnly Property Param(ByVal compoOrDocName As Object, ByVal paramName As String) As Parameter

	ReadOnly Property iLogicParam(ByVal docAndParamName As String) As iLogicParameter
	ReadOnly Property iLogicParam(ByVal compoOrDocName As Object, ByVal paramName As String) As iLogicParameter

	Property Quiet As Boolean

	Property UpdateAfterChange As Boolean

End Interface
