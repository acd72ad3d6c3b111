Option Explicit On

''' <summary>
''' Stand-in for the rule host of the CAD program, which is not part of this project and is not
''' rebuilt. It answers any interface of the library, IRulesHost first, and of the namespace
''' Inventor: it records every call made through it, keeps what a property setter is given, and
''' where a member returns such an interface, hands out a stand-in of it that records into the
''' same list. It computes no CAD result: every other member returns its type's default.
''' </summary>
Public Class HostProxy
	Inherits RealProxy

	Private ReadOnly interfaceName As String
	Private ReadOnly calls As List(Of String)
	Private ReadOnly kept As New Dictionary(Of String, Object)

	Private Sub New(ByVal type As Type, ByVal calls As List(Of String))
		MyBase.New(type)
		interfaceName = type.Name
		Me.calls = calls
	End Sub

	''' <summary>
	''' Makes a stand-in of the interface T that records each call made through it, or through a
	''' helper it hands out, as one line in calls, such as "IGoExcel.Open(sizes.xls, Sheet1)".
	''' </summary>
	Public Shared Function Make(Of T)(ByVal calls As List(Of String)) As T
		Return CType(New HostProxy(GetType(T), calls).GetTransparentProxy(), T)
	End Function

	Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
		Dim callMessage = CType(msg, IMethodCallMessage)
		Dim result = Answer(CType(callMessage.MethodBase, MethodInfo), callMessage.Args)
		Return New ReturnMessage(result, Nothing, 0, callMessage.LogicalCallContext, callMessage)
	End Function

	''' <summary>
	''' Object's own members are answered without a record. A setter is recorded as
	''' "Member(arguments) = value" and its value kept for the getter with the same arguments.
	''' </summary>
	Private Function Answer(ByVal method As MethodInfo, ByVal args() As Object) As Object
		If method.DeclaringType Is GetType(Object) Then
			Select Case method.Name
				Case "Equals" : Return args(0) Is GetTransparentProxy()
				Case "GetHashCode" : Return GetHashCode()
				Case "GetType" : Return GetProxiedType()
				Case Else : Return interfaceName
			End Select
		End If
		Dim name = method.Name
		Dim isSetter = method.IsSpecialName AndAlso name.StartsWith("set_")
		If method.IsSpecialName Then name = name.Substring(4)
		Dim keyArgs = If(isSetter, args.Take(args.Length - 1), args)
		Dim key = name & "(" & String.Join(", ", keyArgs.Select(AddressOf Format)) & ")"
		If isSetter Then
			calls.Add(interfaceName & "." & key & " = " & Format(args.Last()))
			kept(key) = args.Last()
			Return Nothing
		End If
		calls.Add(interfaceName & "." & key)
		Dim value As Object = Nothing
		If kept.TryGetValue(key, value) Then Return value
		Dim type = method.ReturnType
		If type.IsInterface AndAlso (type.Assembly Is GetType(IRulesHost).Assembly OrElse type.Namespace = "Inventor") Then
			value = New HostProxy(type, calls).GetTransparentProxy()
			kept(key) = value
		ElseIf type.IsValueType AndAlso type IsNot GetType(Void) Then
			value = Activator.CreateInstance(type)
		End If
		Return value
	End Function

	''' <summary>
	''' An argument as it arrived: an array, such as a ParamArray, as "{a, b}", Nothing as
	''' "Nothing", a stand-in by its interface's name.
	''' </summary>
	Private Shared Function Format(ByVal arg As Object) As String
		If arg Is Nothing Then Return "Nothing"
		Dim items = TryCast(arg, Array)
		If items IsNot Nothing Then Return "{" & String.Join(", ", items.Cast(Of Object).Select(AddressOf Format)) & "}"
		Return Convert.ToString(arg, CultureInfo.InvariantCulture)
	End Function

End Class
