' Declares property-set values and physical properties, such as material, color, mass, volume,
' center of gravity and area, for the rule document or for a named component or document. For most
' of these, a parameterless form and a form taking an untyped name stand side by side.
Option Explicit On
Imports Inventor
Imports System.Windows.Forms

''' <summary>
''' Doc forms take a String name. Compo, Component and compoOrDocName forms take a name
''' of type Object.
''' </summary>
Public Interface IiProperties

	''' <summary>
	''' The default Value indexer resolves by argument count: two Strings address a set and a
	''' property, and a third, leading argument selects the Object-named form.
	''' </summary>
	Default Property Value(ByVal setName As String, ByVal propName As String) As Object
	Default Property Value(ByVal compoOrDocName As Object, ByVal setName As String, ByVal propName As String) As Object

	Property ValueInDoc(ByVal docName As String, ByVal setName As String, ByVal propName As String) As Object

	Property ValueInCompo(ByVal compoName As Object, ByVal setName As String, ByVal propName As String) As Object
	Property ValueInComponent(ByVal compoName As Object, ByVal setName As String, ByVal propName As String) As Object

	Property Material() As String
	Property Material(ByVal compoOrDocName) As String
	Property PartColor() As String
	Property MaterialOfDoc(ByVal docName As String) As String
	Property MaterialOfCompo(ByVal compoName) As String
	Property MaterialOfComponent(ByVal compoName) As String

	ReadOnly Property Materials() As IEnumerable
	''' <summary>
	''' Mass and Volume are read-write in every form, while CenterOfGravity and Area are read-only
	''' in every form.
	''' </summary>
	Property Mass() As Double
	Property Mass(ByVal compoOrDocName) As Double
	Property Volume() As Double
	Property Volume(ByVal compoOrDocName) As Double
	ReadOnly Property CenterOfGravity() As Point
	ReadOnly Property CenterOfGravity(ByVal compoOrDocName) As Point
	ReadOnly Property Area() As Double
	ReadOnly Property Area(ByVal compoOrDocName) As Double
	Property MassOfDoc(ByVal docName As String) As Double
	Property VolumeOfDoc(ByVal docName As String) As Double
	Property MassOfCompo(ByVal compoName) As Double
	Property MassOfComponent(ByVal compoName) As Double
	Property VolumeOfCompo(ByVal compoName) As Double
	Property VolumeOfComponent(ByVal compoName) As Double
	ReadOnly Property CenterOfGravityOfComponent(ByVal compoName) As Point
	ReadOnly Property AreaOfComponent(ByVal compoName) As Double

	Property StylesInEnglish() As Boolean

End Interface
