' Declares the iLogic automation model: rule and parameter objects, and an automation interface
' over a Document. That interface adds, deletes, runs, lists and looks up rules and parameters,
' sets values, and saves or loads parameters as XML. Rules run by document and name, by external
' name, or by rule object, each with a variant that takes a NameValueMap of arguments, and every
' run returns Integer.
Option Explicit On

Imports Inventor
Imports System.Windows.Forms

Public Interface iLogicParameter

	Property Name() As String
	ReadOnly Property IsBoolean() As Boolean

	''' <summary>
	''' The read/write counterpart is IiLogicAutomation.ParamValueDirect, which takes this parameter
	''' object.
	''' </summary>
	ReadOnly Property Value As Object

	Property Comment As String

	Property MultiValues() As String()

	Property IsKey() As Boolean

End Interface

Public Interface iLogicRule

	Property Name() As String
	Property IsActive() As Boolean
	Property FireDependentImmediately() As Boolean
	Property AutomaticOnParamChange() As Boolean
	Property SilentOperation() As Boolean

	Property Text() As String

End Interface

''' <summary>
''' These members take the values 0, 1 and 2 in declaration order, and ParametersXmlSave defaults to
''' All.
''' </summary>
Public Enum XmlSaveOption
	None
	KeysOnly
	All
End Enum

Public Interface IiLogicAutomation

	ReadOnly Property InternalVersionMajor() As Integer
	ReadOnly Property InternalVersionMinor() As Integer

	Property CallingFromOutside() As Boolean

	Property RulesEnabled() As Boolean
	Property RulesOnEventsEnabled() As Boolean

	Function AddRule(ByVal doc As Document, _
					 ByVal ruleName As String, ByVal ruleText As String) As iLogicRule

	Function DeleteRule(ByVal doc As Document, _
						ByVal ruleName As String) As Integer

	Function RunRule(ByVal doc As Document, _
					 ByVal ruleName As String) As Integer
	Function RunExternalRule(ByVal doc As Document, _
					 ByVal ruleName As String) As Integer

	Function RunRuleDirect(ByVal rule As iLogicRule) As Integer

	Function RunRuleWithArguments(ByVal doc As Document, _
		ByVal ruleName As String, ByVal ruleArguments As NameValueMap) As Integer
	Function RunExternalRuleWithArguments(ByVal doc As Document, _
		ByVal ruleName As String, ByVal ruleArguments As NameValueMap) As Integer
	Function RunRuleDirectWithArguments(ByVal rule As iLogicRule, _
		ByVal ruleArguments As NameValueMap) As Integer

	Default Property ParamValue(ByVal doc As Document, _
						   ByVal paramName As String) _
			As Object
	''' <summary>
	''' Unlike the Object-typed component names in the other interfaces, componentOrDocName here is
	''' a String.
	''' </summary>
	Property ParamValueInComponent(ByVal doc As Document, _
								   ByVal componentOrDocName As String, _
								   ByVal paramName As String) _
				As Object

	Property ParamValueDirect(ByVal param As iLogicParameter) As Object

	''' <summary>
	''' Rules and Params return non-generic IEnumerable, so each element is typed Object when
	''' enumerated. GetRule and GetParam return typed objects for a single name.
	''' </summary>
	ReadOnly Property Rules(ByVal doc As Document) As IEnumerable
	Function GetRule(ByVal doc As Document, _
					 ByVal ruleName As String) As iLogicRule
	ReadOnly Property Params(ByVal doc As Document) As IEnumerable
	Function GetParam(ByVal doc As Document, _
					 ByVal paramName As String) As iLogicParameter

	Sub MultiValueSetValueOptions(ByVal doSetValue As Boolean, _
		   Optional ByVal DefaultIndex As Integer = 0, _
		   Optional ByVal NumericCompare As String = "Close")

	Property ParamMultiValues(ByVal doc As Document, _
		ByVal paramName As String) As String()

	Property InventorParamMultiValues(ByVal param As Parameter) As String()

	Sub DeleteAllRules(ByVal doc As Document)

	Sub DeleteAlliLogicObjects(ByVal doc As Document)

	Function ParametersXmlSave(ByVal doc As Document, ByVal xmlFileName As String, _
			 Optional ByVal saveOption As XmlSaveOption = XmlSaveOption.All) As Integer

	Function ParametersXmlLoad(ByVal doc As Document, _
									  ByVal xmlFileName As String) As Integer

End Interface
