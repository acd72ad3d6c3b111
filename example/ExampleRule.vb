Option Explicit On

''' <summary>
''' A rule as the host loads it: it reads a parameter in RuleParametersInit, works through the
''' host's helpers in Main and writes its result out in RuleParametersOutput.
''' </summary>
Public Class ExampleRule
	Implements IRuleInterface

	Private host As IRulesHost
	Private params As IParamDynamic
	Private length As Object
	Private width As Object

	Public Sub SetHost(ByVal host As IRulesHost) Implements IRuleInterface.SetHost
		Me.host = host
	End Sub

	Public Sub RuleParametersInit() Implements IRuleInterface.RuleParametersInit
		params = host.GetParamDynamic()
		length = params("length")
	End Sub

	Public Sub Main() Implements IRuleInterface.Main
		Dim excel = host.GetGoExcel()
		excel.Open("sizes.xls")
		width = excel("B2")
		host.GetMultiValueParam().SetList("thickness", 2, 3, 5)
		host.GetCadFeature().IsActive("Fillet1") = width Is Nothing
		host.GetCadComponent().IsActive("Bolt:1") = False
		host.GetiProperties()("Project", "Description") = "Plate " & length & " x " & width
		host.GetSharedVariable()("width") = width
		excel.Close()
	End Sub

	Public Sub RuleParametersOutput() Implements IRuleInterface.RuleParametersOutput
		params("width") = width
	End Sub

End Class
