' Declares an error list that records a source by kind and name and collects entries flagged as
' error or warning, with their line and column.
Option Explicit On

Imports Inventor
Imports System.Windows.Forms

Public Interface IErrorList

	Sub SetSource(ByVal sourceType As RuleSourceType, ByVal sourceName As String)

	Sub AddErrorMessage(ByVal userLineNo As Integer, ByVal execColumnNum As Integer, _
	  ByVal isWarning As Boolean, _
	  ByVal errorNum As String, ByVal message As String)

End Interface

''' <summary>
''' None of these members has an explicit value, so by declaration order Main is 0 and OtherVbRule
''' is 2.
''' </summary>
Public Enum RuleSourceType
	Main
	ExternalFile
	OtherVbRule
End Enum
