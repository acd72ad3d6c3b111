' Declares the host that a rule receives through IRuleInterface.SetHost. It offers one getter per
' automation interface, plus services for compiling and running rule code: DLL lists, file-name
' resolution, other rules' text, the current assembly bytes, and mapping of execution line and
' column numbers to user numbers.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports Inventor

Public Interface IRulesHost
#Region "Managed Automation Interfaces"

	Function GetParamChanger() As IParamChanger ' Interfaces.IParamChanger
	Function GetParamDynamic() As IParamDynamic ' Interfaces.IParamDynamic
	Function GetMultiValueParam() As IMultiValueParam ' Interfaces.IMultiValueParam

	Function GetCadComponent() As ICadComponent 'Interfaces.ICadComponent
	Function GetAssemConstraint() As IAssemConstraint ' Interfaces.IAssemConstraint
	Function GetCadFeature() As ICadFeature ' Interfaces.ICadFeature
	Function GetWorkPlane() As ICadWorkPlane ' Interfaces.ICadWorkPlane
	Function GetCadSketch() As ICadSketch ' Interfaces.ICadSketch
	Function GetCadBom() As ICadBom ' Interfaces.ICadBom
	Function GetMeasure() As ICadMeasure ' Interfaces.ICadMeasure

	Function GetiProperties() As IiProperties ' Interfaces.IiProperties
	Function GetiPartRowChanger() As IiPartRowChanger ' Interfaces.IiPartRowChanger
	Function GetiFeatureRowChanger() As IiFeatureRowChanger ' Interfaces.IiFeatureRowChanger
	Function GetGoExcel() As IGoExcel ' Interfaces.IGoExcel

	Function GetSharedVariable() As ISharedVariable ' Interfaces.ISharedVariable

	Function GetSheetMetal() As ISheetMetal ' Interfaces.ISheetMetal

	Function GetLowLevelSupport() As ILowLevelSupport ' Interfaces.ILowLevelSupport

	Function GetRuleArguments() As IRuleArguments 'Interfaces.IRuleArguments

	Function GetErrorList() As IErrorList 'Interfaces.IErrorList
#End Region 'Managed Automation Interfaces

	Function UsesInventorDirectly() As Boolean

	Function InventorVersion() As Integer

	Function GetAdditionalName() As String

	Function CompileErrorDialogTitle(ByVal codeName As String) As String

	Function IsStraightVbCode() As Boolean

	''' <summary>
	''' DllsToLoad is the default property, so indexing the host with a Boolean, as in host(True),
	''' reads or sets it.
	''' </summary>
	Default Property DllsToLoad(ByVal forCompile As Boolean) As List(Of String)

	Function ResolveFilename(ByVal fileName As String) As String

	Function GetOtherRuleText(ByVal ruleName As String) As String

	''' <summary>
	''' The assembly is exchanged as a whole Byte array, and it can be set as well as read.
	''' </summary>
	Property CurrentAssemblyBytes() As Byte()

	''' <summary>
	''' GetUserLineNum takes an execution line and GetUserColumnNum an execution column. These are
	''' the same terms IErrorList.AddErrorMessage uses for its userLineNo and execColumnNum
	''' parameters.
	''' </summary>
	Function GetUserLineNum(ByVal execLineNo As Integer) As Integer
	Function GetUserColumnNum(ByVal execColumnNum As Integer) As Integer
	ReadOnly Property ShowCompilerErrors() As Boolean

	Property DoubleForEqualsDisabled() As Boolean

End Interface
