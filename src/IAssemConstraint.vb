Option Explicit On

Imports Inventor
Imports System.Windows.Forms

''' <summary>
''' Turns an assembly constraint on and off, by its name alone or preceded by a component or
''' document name, as ICadFeature.IsActive does for features.
''' </summary>
Public Interface IAssemConstraint

	Property IsActive(ByVal constraintName As String) As Boolean
	Property IsActive(ByVal componentOrDocName As Object, ByVal constraintName As String) As Boolean

End Interface
