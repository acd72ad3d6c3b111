Option Explicit On

''' <summary>
''' Does the host's part, and no more: it runs ExampleRule through the stand-in host and prints
''' the calls that the host received.
''' </summary>
Public Module Program

	''' <summary>
	''' Hands the rule the stand-in host, then calls RuleParametersInit, Main and
	''' RuleParametersOutput as the host does. Returns the calls the host received.
	''' </summary>
	Public Function Run() As List(Of String)
		Dim calls As New List(Of String)
		Dim rule As IRuleInterface = New ExampleRule()
		rule.SetHost(HostProxy.Make(Of IRulesHost)(calls))
		rule.RuleParametersInit()
		rule.Main()
		rule.RuleParametersOutput()
		Return calls
	End Function

	Public Sub Main()
		For Each line In Run()
			Console.WriteLine(line)
		Next
	End Sub

End Module
