' Declares component operations keyed by a component name: lookup of the Inventor occurrence,
' state flags, color and visibility, suppression, and file replacement. ReplaceiPart takes the
' same rowSpec plus ParamArray customInput shape as IiPartRowChanger.ChangeRow.
Option Explicit On

Imports Inventor
Imports System.Windows.Forms

''' <summary>
''' Component names are Object, so any value is accepted at the call site.
''' </summary>
Public Interface ICadComponent

	Default ReadOnly Property InventorComponent(ByVal componentName) As ComponentOccurrence

	''' <summary>
	''' IsActive, Activity, iCompoIsActive and iComponentIsActive share one signature, so the
	''' parameter types cannot tell them apart.
	''' </summary>
	Property IsActive(ByVal componentName) As Boolean
	Property Activity(ByVal componentName) As Boolean
	Property iCompoIsActive(ByVal componentName) As Boolean
	Property iComponentIsActive(ByVal componentName) As Boolean
	Property Color(ByVal componentName) As String
	Property Visible(ByVal componentName) As Boolean

	Property SkipDocumentSave() As Boolean

	Sub Suppress(ByVal componentName)
	Sub Unsuppress(ByVal componentName)
	Sub AddDrawingName(ByVal drawingFileName As String)
	''' <summary>
	''' ignoreError is False when omitted.
	''' </summary>
	Sub Replace(ByVal componentName As Object, _
			 ByVal newFileName As String, ByVal replaceAll As Boolean, _
			 Optional ByVal ignoreError As Boolean = False)

	Sub ReplaceiPart(ByVal componentName As Object, ByVal newFileName As String, ByVal replaceAll As Boolean, _
		  ByVal rowSpec As Object, ByVal ParamArray customInput() As Object)

	Sub ReplaceBySuppression(ByVal componentNameA, ByVal componentNameB)

End Interface
