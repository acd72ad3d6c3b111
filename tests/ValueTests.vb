Option Explicit On

''' <summary>
''' The library's own values: DoubleForEquals and the numbers that the comments give the enums.
''' </summary>
Public Class ValueTests

	<Fact>
	Public Sub DoubleForEqualsIsEqualWithinTheToleranceOnly()
		' 5.00000005 − 5 = 5E-08, which is within 1.0E-07, so the value is equal to 5. Against
		' 5.000001 the gap is 9.5E-07, so it is unequal.
		Dim d0 As New DoubleForEquals(5.00000005)
		Assert.True(d0 = 5)
		Assert.False(d0 <> 5)
		Assert.False(d0 = 5.000001)
		Assert.True(d0 <> 5.000001)
	End Sub

	<Fact>
	Public Sub EnumsHaveTheValuesTheirCommentsGive()
		' CInt turns each member into its number, so reordering or renumbering an enum fails this
		' test.
		Assert.Equal({0, 1, 2, 3, 4}, {SheetCorner.Automatic, SheetCorner.TopLeft, SheetCorner.TopRight, SheetCorner.BottomLeft, SheetCorner.BottomRight}.Select(Function(x) CInt(x)))
		Assert.Equal({0, 1, 2}, {RuleSourceType.Main, RuleSourceType.ExternalFile, RuleSourceType.OtherVbRule}.Select(Function(x) CInt(x)))
		Assert.Equal({0, 1, 2, 3}, {ViewCameraOption.None, ViewCameraOption.SetExtents, ViewCameraOption.FitExtents, ViewCameraOption.NoChangeExtents}.Select(Function(x) CInt(x)))
		Assert.Equal({0, 1, 2}, {XmlSaveOption.None, XmlSaveOption.KeysOnly, XmlSaveOption.All}.Select(Function(x) CInt(x)))
	End Sub

End Class
