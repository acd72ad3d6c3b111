' Declares a drawing navigation chain. The default Sheet indexer yields an ICadDrawingSheet, whose
' default View indexer yields an ICadDrawingView, whose Balloons yields an ICadViewBalloons, so
' nested indexing reaches a view in one expression. The drawing, sheet and view levels also expose
' their Inventor objects.
Option Explicit On

Imports Inventor
Imports System.Windows.Forms

Public Interface ICadDrawing

	Default ReadOnly Property Sheet(ByVal sheetName As String) As _
		ICadDrawingSheet

	ReadOnly Property ActiveSheet() As ICadDrawingSheet

	Property ResourceFileName As String
	Property KeepExtraResources As Boolean

	ReadOnly Property Document As DrawingDocument
	ReadOnly Property ModelDocument As Document

End Interface

Public Interface ICadDrawingSheet

	''' <summary>
	''' ChangeSize resolves by argument type: a String picks the named-size form, and two Doubles
	''' pick the custom form, which takes height before width.
	''' </summary>
	Overloads Sub ChangeSize(ByVal size As String, _
		 Optional ByVal MoveBorderItems As Boolean = True)

	Overloads Sub ChangeSize(ByVal customHeight As Double, _
		 ByVal customWidth As Double, _
		 Optional ByVal MoveBorderItems As Boolean = True)

	ReadOnly Property Name() As String
	ReadOnly Property Size() As String
	ReadOnly Property Height() As Double
	ReadOnly Property Width() As Double

	ReadOnly Property Sheet() As Sheet

	Property TitleBlock() As String
	Property Border() As String

	''' <summary>
	''' Prompted entries are a String ParamArray, so they may be passed as separate arguments, as
	''' one array, or left out.
	''' </summary>
	Sub SetTitleBlock(ByVal titleBlockName As String, _
						ByVal ParamArray promptedEntries() As String)

	Sub SetBorder(ByVal borderName As String, _
						ByVal ParamArray promptedEntries() As String)

	Default ReadOnly Property View(ByVal viewName As String) As _
		ICadDrawingView

End Interface

Public Interface ICadDrawingView

	Sub SetCenter(ByVal centerX As Double, ByVal centerY As Double)

	Sub SetSpacingToCorner(ByVal distanceX As Double, _
		  ByVal distanceY As Double, _
		 Optional ByVal corner As SheetCorner = SheetCorner.Automatic)

	''' <summary>
	''' The two default SpacingBetween overloads differ only in parameter type, so a view object and
	''' a view name resolve to different forms.
	''' </summary>
	Default Overloads Property SpacingBetween(ByVal otherView As ICadDrawingView) As Double
	Default Overloads Property SpacingBetween(ByVal otherViewName As String) As Double

	ReadOnly Property Name() As String
	ReadOnly Property Height() As Double
	ReadOnly Property Width() As Double
	Property Scale() As Double
	Property ScaleString() As String

	ReadOnly Property ModelDocument As Document

	ReadOnly Property Balloons() As ICadViewBalloons

	ReadOnly Property View() As DrawingView

End Interface

Public Interface ICadViewBalloons

	Sub Reattach()

	Sub DoNotAttachToComponent(ByVal componentName As String)
	Sub AttachToComponent(ByVal componentName As String)

End Interface

''' <summary>
''' Only Automatic has an explicit value. The others take theirs from declaration order, so
''' reordering the members changes their values.
''' </summary>
Public Enum SheetCorner
	Automatic = 0
	TopLeft   ' = 1
	TopRight  ' = 2
	BottomLeft  ' = 3
	BottomRight  ' = 4
End Enum
