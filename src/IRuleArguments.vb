' Declares read-only access to named rule arguments, backed by the same NameValueMap type that the
' RunRule overloads accept.
Option Explicit On

Imports Inventor
Imports System.Windows.Forms

Public Interface IRuleArguments

	Default ReadOnly Property Value(ByVal name As String) As Object
	Function Exists(ByVal name As String) As Boolean

	ReadOnly Property Arguments() As NameValueMap

End Interface
