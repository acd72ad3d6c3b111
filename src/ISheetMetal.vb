Option Explicit On

Imports Inventor
Imports System.Windows.Forms

''' <summary>
''' Contract for choosing the active sheet-metal style and K-factor and for reading flat-pattern
''' extents; implementations supply all behaviour.
''' </summary>
Public Interface ISheetMetal

	''' <summary>
	''' Omitting kFactor passes zero.
	''' </summary>
	Sub SetActiveStyle(ByVal styleName As String, _
					   Optional ByVal kFactor As Double = 0)

	Function GetActiveStyle() As String

	''' <summary>
	''' Readable and writable, unlike the three read-only extent properties below.
	''' </summary>
	Property ActiveKFactor() As Double

	ReadOnly Property FlatExtentsLength As Double
	ReadOnly Property FlatExtentsWidth As Double
	ReadOnly Property FlatExtentsArea() As Double

End Interface
