Option Explicit On

Imports Inventor
Imports System.Windows.Forms
Imports System.Diagnostics

''' <summary>
''' Interface for CadDoc methods.
''' </summary>
Public Interface ICadDoc

	ReadOnly Property Path() As String
	''' <summary>
	''' withExtension is False unless it is passed.
	''' </summary>
	ReadOnly Property FileName(Optional ByVal withExtension As Boolean = False) As String

	ReadOnly Property PathAndFileName(Optional ByVal withExtension As Boolean = False) As String

	Property WorkspacePath() As String

	Function ChangeExtension(ByVal extension As String) As String

	''' <summary>
	''' Returns a Process rather than a success flag.
	''' </summary>
	Function Launch(ByVal fileName As String) As Process

	ReadOnly Property Document() As Document
	ReadOnly Property ModelDocument() As Document

	Sub Save()

End Interface
