' Declares rule entry points: SetHost receives the IRulesHost, and three parameterless subs do the
' work.
Option Explicit On
Option Strict Off

Imports Inventor
Imports System.Windows.Forms

Public Interface IRuleInterface

	Sub SetHost(ByVal host As IRulesHost)
	Sub RuleParametersInit()
	Sub Main()
	Sub RuleParametersOutput()

End Interface
