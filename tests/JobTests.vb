Option Explicit On

''' <summary>
''' One test for each job of the library: each calls it as a rule would, through the
''' stand-in host, and checks what the host received.
''' </summary>
Public Class JobTests

	''' <summary>
	''' Each test gets its own list, because xUnit makes a new instance of the class for each
	''' [Fact]. The host proxy records every call into that list as one line, and so does every
	''' helper it hands out.
	''' </summary>
	Private ReadOnly calls As New List(Of String)
	Private ReadOnly host As IRulesHost = HostProxy.Make(Of IRulesHost)(calls)

	''' <summary>
	''' Checks only that each line appears somewhere in calls. Order and extra lines, such as
	''' getters the test made on the way, do not matter.
	''' </summary>
	Private Sub Received(ByVal ParamArray lines() As String)
		For Each line In lines
			Assert.Contains(line, calls)
		Next
	End Sub

	<Fact>
	Public Sub HostRunsARuleThroughItsFourCalls()
		' Program.Run builds its own host and list, so calls here stays empty.
		Dim ran = Program.Run()
		Assert.Equal({"IRulesHost.GetParamDynamic()", "IParamDynamic.Value(length)"}, ran.Take(2))
		Assert.Contains("IGoExcel.Open(sizes.xls, Sheet1)", ran)
		' RuleParametersOutput writes width last. Width came from excel("B2"), and the proxy
		' returns Nothing for a getter whose return type is neither an interface nor a value type.
		Assert.Equal("IParamDynamic.Value(width) = Nothing", ran.Last())
	End Sub

	<Fact>
	Public Sub CompileSupportReadsDllsAndListsErrors()
		' host(True) is the default member DllsToLoad. The proxy returns Nothing for a List.
		Dim dlls As List(Of String) = host(True)
		Dim errors = host.GetErrorList()
		errors.SetSource(RuleSourceType.OtherVbRule, "Other")
		' GetUserLineNum returns a value type, so the proxy answers its default, and 0 reaches
		' AddErrorMessage.
		errors.AddErrorMessage(host.GetUserLineNum(12), 7, True, "BC42024", "unused")
		Received("IRulesHost.DllsToLoad(True)", "IErrorList.SetSource(OtherVbRule, Other)",
			"IRulesHost.GetUserLineNum(12)", "IErrorList.AddErrorMessage(0, 7, True, BC42024, unused)")
	End Sub

	<Fact>
	Public Sub RuleArgumentsAndOtherRules()
		Dim args = host.GetRuleArguments()
		Dim x = args("x")
		Dim low = host.GetLowLevelSupport()
		' args.Arguments returns a proxy. Format prints a proxy through ToString, which gives its
		' interface name, NameValueMap.
		low.RunRule("Other", args.Arguments)
		low.RunRule("Part1:1", "Other")
		Received("IRuleArguments.Value(x)", "ILowLevelSupport.RunRule(Other, NameValueMap)",
			"ILowLevelSupport.RunRule(Part1:1, Other)")
	End Sub

	<Fact>
	Public Sub ParametersByNameAndByDocument()
		Dim params = host.GetParamDynamic()
		' Format uses the invariant culture, so 5.5 prints with a dot whatever the machine's
		' culture.
		params("d0") = 5.5
		Dim inPart = params("Part1:1", "d0")
		Received("IParamDynamic.Value(d0) = 5.5", "IParamDynamic.Value(Part1:1, d0)")
	End Sub

	<Fact>
	Public Sub ParamChangerPicksTheFormByValue()
		Dim changer = host.GetParamChanger()
		' The proxy records only the member name, so all three overloads log as SetVal. Only the
		' printed value tells them apart.
		changer.SetVal(0, 2.5)
		changer.SetVal(1, "steel")
		changer.SetVal(2, True)
		Received("IParamChanger.SetVal(0, 2.5)", "IParamChanger.SetVal(1, steel)", "IParamChanger.SetVal(2, True)")
	End Sub

	<Fact>
	Public Sub MultiValueListsAndTheirDefaults()
		Dim multi = host.GetMultiValueParam()
		multi.SetList("d0", 10, 20, 30)
		' The tolerance argument was not passed here. The line shows the default that the compiler
		' filled in at the call site, 1.0E-07, which Convert prints as 1E-07.
		multi.FindValue({10, 20, 30}, "<=", 25)
		multi.SetValueOptions(True)
		Received("IMultiValueParam.SetList(d0, {10, 20, 30})", "IMultiValueParam.FindValue({10, 20, 30}, <=, 25, 1E-07)",
			"IMultiValueParam.SetValueOptions(True, 0, Close)")
	End Sub

	<Fact>
	Public Sub ComponentsAndTheirReplaceDefaults()
		Dim comp = host.GetCadComponent()
		Dim bolt = comp("Bolt:1")
		comp.Replace("Bolt:1", "M8.ipt", True)
		' An empty ParamArray still arrives as an array and prints as {}.
		comp.ReplaceiPart("Bolt:1", "Bolt.ipt", False, 3)
		Received("ICadComponent.InventorComponent(Bolt:1)", "ICadComponent.Replace(Bolt:1, M8.ipt, True, False)",
			"ICadComponent.ReplaceiPart(Bolt:1, Bolt.ipt, False, 3, {})")
	End Sub

	<Fact>
	Public Sub ConstraintsByNameOrByComponent()
		Dim constraints = host.GetAssemConstraint()
		constraints.IsActive("Mate:1") = False
		Dim active = constraints.IsActive("Part1:1", "Mate:2")
		Received("IAssemConstraint.IsActive(Mate:1) = False", "IAssemConstraint.IsActive(Part1:1, Mate:2)")
	End Sub

	<Fact>
	Public Sub FeaturesInBothForms()
		Dim feature = host.GetCadFeature()
		Dim hole = feature("Hole1")
		Dim holeInPart = feature("Part1:1", "Hole1")
		feature.SetThread("Hole1", "ISO", "M8x1.25", "6H")
		feature.SetThread("Part1:1", "Hole1", "ISO", "M8x1.25", "6H")
		Received("ICadFeature.InventorFeature(Hole1)", "ICadFeature.InventorFeature(Part1:1, Hole1)",
			"ICadFeature.SetThread(Hole1, ISO, M8x1.25, 6H)", "ICadFeature.SetThread(Part1:1, Hole1, ISO, M8x1.25, 6H)")
	End Sub

	<Fact>
	Public Sub WorkPlanesAndSketchesRedefined()
		Dim plane = host.GetWorkPlane()
		plane.Redefine("WP1", "Face1")
		' This is the nine-number overload, which logs no defaults.
		plane.Redefine("WP1", 0, 0, 0, 1, 0, 0, 0, 1, 0)
		host.GetCadSketch().Redefine("Sketch1", "WP1", "Origin", "X Axis")
		Received("ICadWorkPlane.Redefine(WP1, Face1, Nothing, Nothing)", "ICadWorkPlane.Redefine(WP1, 0, 0, 0, 1, 0, 0, 0, 1, 0)",
			"ICadSketch.Redefine(Sketch1, WP1, Origin, X Axis, True, True)")
	End Sub

	<Fact>
	Public Sub BomExportWithoutASheet()
		' The optional fourth argument arrives empty, so nothing follows the last comma.
		host.GetCadBom().Export("Parts Only", "bom.xls", FileFormatEnum.SpreadsheetFormat)
		Received("ICadBom.Export(Parts Only, bom.xls, SpreadsheetFormat, )")
	End Sub

	<Fact>
	Public Sub MeasureAnglesAndDistances()
		Dim measure = host.GetMeasure()
		measure.Angle("Edge1", "Edge2")
		measure.MinimumDistance("A:1", "Face1", "B:1", "Face2")
		Received("ICadMeasure.Angle(Edge1, Edge2, Nothing)", "ICadMeasure.MinimumDistance(A:1, Face1, B:1, Face2)")
	End Sub

	<Fact>
	Public Sub IPropertiesInBothDefaultForms()
		Dim props = host.GetiProperties()
		Dim number = props("Project", "Part Number")
		props("Bolt:1", "Project", "Part Number") = "B-8"
		Received("IiProperties.Value(Project, Part Number)", "IiProperties.Value(Bolt:1, Project, Part Number) = B-8")
	End Sub

	<Fact>
	Public Sub IPartRows()
		Dim rows = host.GetiPartRowChanger()
		rows.ChangeRow("Bolt:1", 2)
		rows.ChangeRowByTwoSizes("Bolt:1", "d0", ">=", 8, "d1", "<", 40)
		Received("IiPartRowChanger.ChangeRow(Bolt:1, 2, {})", "IiPartRowChanger.ChangeRowByTwoSizes(Bolt:1, d0, >=, 8, d1, <, 40)")
	End Sub

	<Fact>
	Public Sub IFeatureRowFoundByInlineConditions()
		' The inline conditions form one ParamArray, logged as a single {…} argument.
		host.GetiFeatureRowChanger().FindRow("Slot1", "w", "=", 10, "l", ">", 20)
		Received("IiFeatureRowChanger.FindRow(Slot1, {w, =, 10, l, >, 20})")
	End Sub

	<Fact>
	Public Sub ExcelOpensSheet1AndReadsCells()
		Dim excel = host.GetGoExcel()
		excel.Open("sizes.xls")
		Dim width = excel("B2")
		' A setter logs every index argument before " = value".
		excel("sizes.xls", "Sheet2", "C3") = 4
		Received("IGoExcel.Open(sizes.xls, Sheet1)", "IGoExcel.CellValue(B2)", "IGoExcel.CellValue(sizes.xls, Sheet2, C3) = 4")
	End Sub

	<Fact>
	Public Sub SharedVariablesKeptAndRemoved()
		Dim variables = host.GetSharedVariable()
		variables("x") = 1
		' The getter returns 1. The setter kept the value under the key "Value(x)", and this
		' getter builds the same key.
		Dim x = variables("x")
		Dim known = variables.Exists("x")
		variables.Remove("x")
		Received("ISharedVariable.Value(x) = 1", "ISharedVariable.Value(x)", "ISharedVariable.Exists(x)", "ISharedVariable.Remove(x)")
	End Sub

	<Fact>
	Public Sub SheetMetalStyleWithoutKFactor()
		host.GetSheetMetal().SetActiveStyle("Steel 2mm")
		Received("ISheetMetal.SetActiveStyle(Steel 2mm, 0)")
	End Sub

	<Fact>
	Public Sub LowLevelCameraAndMacro()
		Dim low = host.GetLowLevelSupport()
		low.SetViewCamera(ViewCameraOption.FitExtents, {0, 0, 1}, {0, 0, 0}, {0, 1, 0}, {2, 2})
		low.RunMacro("Project", "Module1", "Macro1")
		Received("ILowLevelSupport.SetViewCamera(FitExtents, {0, 0, 1}, {0, 0, 0}, {0, 1, 0}, {2, 2})",
			"ILowLevelSupport.RunMacro(Project, Module1, Macro1, {})")
	End Sub

	<Fact>
	Public Sub AutomationThroughLowLevelSupport()
		Dim low = host.GetLowLevelSupport()
		' The property getter loses its get_ prefix and logs as Automation(). It returns a proxy
		' of IiLogicAutomation.
		Dim automation = low.Automation
		' low.RuleDocument returns a proxy, which Format prints as Document.
		Dim d0 = automation(low.RuleDocument, "d0")
		automation.ParametersXmlSave(low.RuleDocument, "params.xml")
		Received("ILowLevelSupport.Automation()", "IiLogicAutomation.ParamValue(Document, d0)",
			"IiLogicAutomation.ParametersXmlSave(Document, params.xml, All)")
	End Sub

	<Fact>
	Public Sub DrawingSheetsAndViews()
		' This is made directly rather than through host, but it records into the same list.
		Dim drawing = HostProxy.Make(Of ICadDrawing)(calls)
		' The first drawing("Sheet:1") keeps the sheet proxy under its key. Each later call logs
		' again but returns that same proxy.
		drawing("Sheet:1")("VIEW1").SetSpacingToCorner(10, 20)
		drawing("Sheet:1").ChangeSize("A3")
		drawing("Sheet:1").ChangeSize(297, 420)
		drawing("Sheet:1").SetTitleBlock("ISO")
		Received("ICadDrawing.Sheet(Sheet:1)", "ICadDrawingSheet.View(VIEW1)",
			"ICadDrawingView.SetSpacingToCorner(10, 20, Automatic)", "ICadDrawingSheet.ChangeSize(A3, True)",
			"ICadDrawingSheet.ChangeSize(297, 420, True)", "ICadDrawingSheet.SetTitleBlock(ISO, {})")
	End Sub

	<Fact>
	Public Sub DocumentFileNameAndLaunch()
		Dim doc = HostProxy.Make(Of ICadDoc)(calls)
		Dim name = doc.FileName
		Dim viewer As Process = doc.Launch("plate.pdf")
		' An exact, ordered comparison, so these two calls must be the only ones. FileName logs
		' its optional default, and Launch yields Nothing because Process is a class.
		Assert.Equal({"ICadDoc.FileName(False)", "ICadDoc.Launch(plate.pdf)"}, calls)
	End Sub

End Class
