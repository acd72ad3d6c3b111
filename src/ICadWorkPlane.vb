' Declares work-plane operations: flipping a normal against a reference axis, and two Redefine
' overloads.
Option Explicit On

Imports Inventor
Imports System.Windows.Forms

Public Interface ICadWorkPlane

	Sub FlipNormal(ByVal workPlaneName As String, ByVal refAxisName As String)

	Sub Redefine(ByVal workPlaneName As String, ByVal objectA As Object, _
			 Optional ByVal objectB As Object = Nothing, Optional ByVal objectC As Object = Nothing)

	''' <summary>
	''' Ten arguments select this form: the name, then origin, X axis and Y axis as three Doubles
	''' each. Two to four arguments select the Object form.
	''' </summary>
	Sub Redefine(ByVal workPlaneName As String, _
		  ByVal originX As Double, ByVal originY As Double, ByVal originZ As Double, _
		  ByVal xAxisX As Double, ByVal xAxisY As Double, ByVal xAxisZ As Double, _
		  ByVal yAxisX As Double, ByVal yAxisY As Double, ByVal yAxisZ As Double)

End Interface
