' Declares measurements between named entities, of sketch area and perimeter, and of model
' extents. Parameters without an As clause take Object.
Option Explicit On

Imports Inventor
Imports System.Windows.Forms

Public Interface ICadMeasure

	Function MinimumDistance(ByVal entityName1, ByVal entityName2) As Double

	Function MinimumDistance(ByVal componentName1, ByVal entityName1, _
							 ByVal componentName2, ByVal entityName2) As Double

	''' <summary>
	''' A three-argument Angle call binds to this overload, because the component form needs at
	''' least four arguments.
	''' </summary>
	Function Angle(ByVal entityName1, ByVal entityName2, _
				   Optional ByVal entityName3 = Nothing) As Double

	Function Angle(ByVal componentName1, ByVal entityName1, _
	 ByVal componentName2, ByVal entityName2, Optional ByVal componentName3 = Nothing, _
	 Optional ByVal entityName3 = Nothing) As Double

	Function Area(ByVal sketchName As String) As Double
	Function Perimeter(ByVal sketchName As String) As Double

	ReadOnly Property ExtentsLength As Double
	ReadOnly Property ExtentsWidth As Double
	ReadOnly Property ExtentsHeight As Double

End Interface
