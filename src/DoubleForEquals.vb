Option Explicit On

''' <summary>
''' A parameter's value as IParamDynamic.ValueForEquals hands it to a rule: a Double meant for =,
''' which counts two values as equal when they differ by no more than 1.0E-07, so that values
''' that differ by rounding only are equal.
''' </summary>
Public Class DoubleForEquals

	Private Const Tolerance As Double = 1.0E-07

	Public Sub New(ByVal value As Double)
		Me.Value = value
	End Sub

	Public ReadOnly Property Value As Double

	Public Shared Operator =(ByVal left As DoubleForEquals, ByVal right As Double) As Boolean
		Return Math.Abs(left.Value - right) <= Tolerance
	End Operator

	Public Shared Operator <>(ByVal left As DoubleForEquals, ByVal right As Double) As Boolean
		Return Not left = right
	End Operator

End Class
