' Declares named shared values that can be read and written through the default Value indexer,
' tested for existence, removed singly, or cleared.
Option Explicit On
Imports Inventor
Imports System.Windows.Forms

Public Interface ISharedVariable

	Default Property Value(ByVal name As String) As Object
	Function Exists(ByVal name As String) As Boolean

	Sub Remove(ByVal name As String)
	Sub RemoveAll()

End Interface
