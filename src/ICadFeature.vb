' Declares feature operations that return Inventor PartFeature objects and read or set activity,
' sketch, color and thread data. Overloads are told apart by argument count: a single String
' reaches the document-level form, while a leading Object plus the feature name reaches the
' component-or-document form.
Option Explicit On

Imports Inventor
Imports System.Windows.Forms

''' <summary>
''' Most members come in two forms: the feature name alone, or preceded by a
''' componentOrDocName of type Object.
''' </summary>
Public Interface ICadFeature

	Default ReadOnly Property InventorFeature(ByVal featureName As String) As PartFeature

	Default ReadOnly Property InventorFeature(ByVal componentOrDocName As Object, ByVal featureName As String) As PartFeature

	Property IsActive(ByVal componentOrDocName As Object, ByVal featureName As String) As Boolean
	Property IsActive(ByVal featureName As String) As Boolean

	''' <summary>
	''' Activity, Sketch, Suppress and Unsuppress exist only in the two-argument form.
	''' </summary>
	Property Activity(ByVal componentOrDocName As Object, ByVal featureName As String) As Boolean
	Property Sketch(ByVal componentOrDocName As Object, ByVal featureName As String) As String
	Property Color(ByVal componentOrDocName As Object, ByVal featureName As String) As String
	Property Color(ByVal featureName As String) As String

	''' <summary>
	''' ThreadType is read-only, so SetThread, which takes type, designation and class together, is
	''' the only member here that changes the thread type.
	''' </summary>
	ReadOnly Property ThreadType(ByVal featureName As String) As String
	ReadOnly Property ThreadType(ByVal componentOrDocName As Object, ByVal featureName As String) As String

	Property ThreadDesignation(ByVal featureName As String) As String
	Property ThreadDesignation(ByVal componentOrDocName As Object, ByVal featureName As String) As String

	Property ThreadClass(ByVal featureName As String) As String
	Property ThreadClass(ByVal componentOrDocName As Object, ByVal featureName As String) As String

	Sub SetThread(ByVal featureName As String, ByVal threadType As String, _
				  ByVal threadDesignation As String, ByVal threadClass As String)

	Sub SetThread(ByVal componentOrDocName As Object, ByVal featureName As String, _
				  ByVal threadType As String, ByVal threadDesignation As String, _
				  ByVal threadClass As String)

	Sub Suppress(ByVal componentOrDocName As Object, ByVal featureName As String)
	Sub Unsuppress(ByVal componentOrDocName As Object, ByVal featureName As String)

End Interface
