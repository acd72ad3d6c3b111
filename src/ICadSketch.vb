' Declares one operation that redefines a sketch from a named plane, origin and axis, with both
' axis options defaulting to True.
Option Explicit On

Imports Inventor
Imports System.Windows.Forms

Public Interface ICadSketch

	Sub Redefine(ByVal sketchName As String, ByVal planeName As String, _
					ByVal originName As String, ByVal axisName As String, _
					Optional ByVal AxisIsX As Boolean = True, _
					Optional ByVal NaturalAxisDirection As Boolean = True)

End Interface
