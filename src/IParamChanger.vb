' Declares index-based parameter access with typed setters and getters, plus an output step to the
' model.
Option Explicit On
Imports Inventor
Imports System.Windows.Forms

Public Interface IParamChanger

	''' <summary>
	''' An Integer argument, as in SetVal(2, 5), binds to the Double overload, since among these
	''' overloads Integer widens only to Double.
	''' </summary>
	Sub SetVal(ByVal index As Integer, ByVal rv As Double)
	Sub SetVal(ByVal index As Integer, ByVal s As String)
	Sub SetVal(ByVal index As Integer, ByVal b As Boolean)
	Sub SetLmiVal(ByVal index As Integer, ByVal obj As Object)

	Function Value(ByVal index As Integer) As Double
	Function StringValue(ByVal index As Integer) As String
	Function BooleanValue(ByVal index As Integer) As Boolean
	Function LmiValue(ByVal index As Integer) As Object

	Sub OutputToCadModel()

End Interface
