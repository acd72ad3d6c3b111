Option Explicit On

Imports Inventor
Imports System.Windows.Forms

''' <summary>
''' None is 0, SetExtents 1, FitExtents 2 and NoChangeExtents 3.
''' </summary>
Public Enum ViewCameraOption
	None
	SetExtents
	FitExtents
	NoChangeExtents
End Enum

Public Interface ILowLevelSupport

	'direct access to the root of the Inventor object model here,
	' beware that whatever functionality you get out of here will 
	' not be supported in the managed automation interface
	ReadOnly Property Application() As Inventor.Application
	ReadOnly Property RuleDocument() As Inventor.Document

	ReadOnly Property Automation() As IiLogicAutomation

	ReadOnly Property InventorWindow() As IWin32Window

	Sub DocumentUpdate()
	Sub DocumentUpdate(ByVal updateView As Boolean)
	Property UpdateWhenDone() As Boolean

	Sub CheckParameters(ByVal docName As String)

	''' <summary>
	''' Points, the up vector and extents are all passed as Double arrays.
	''' </summary>
	Sub SetViewCamera(ByVal extentsOption As ViewCameraOption, _
		  ByVal eyePoint() As Double, ByVal targetPoint() As Double, _
		  ByVal upVector() As Double, ByVal extents() As Double)

	''' <summary>
	''' args is a ParamArray, so a macro without arguments needs none. The macro's result comes
	''' back as Object.
	''' </summary>
	Function RunMacro(ByVal projectName As String, ByVal componentName As String, _
					  ByVal macroName As String, ByVal ParamArray args() As Object) _
		As Object

	''' <summary>
	''' RunRule overloads vary by an optional Object compoOrDocName and an optional
	''' NameValueMap of arguments. Every form returns Integer.
	''' </summary>
	Function RunRule(ByVal ruleName As String) As Integer
	Function RunRule(ByVal compoOrDocName As Object, ByVal ruleName As String) As Integer
	Function RunExternalRule(ByVal ruleName As String) As Integer

	Function RunRule(ByVal ruleName As String, ByVal ruleArguments As NameValueMap) As Integer
	Function RunRule(ByVal compoOrDocName As Object, ByVal ruleName As String, _
					 ByVal ruleArguments As NameValueMap) As Integer
	Function RunExternalRule(ByVal ruleName As String, _
				ByVal ruleArguments As NameValueMap) As Integer

	Function GetRuleDllAssemblyName(ByVal ruleName As String) As String

End Interface
