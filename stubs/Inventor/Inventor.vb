Option Explicit On

''' <summary>
''' Stand-in for the object model of the CAD program that hosts the rules, which is not part of
''' this project and is not rebuilt. It holds only the types that the library names, empty, since
''' no file of the library calls a member of them.
''' </summary>

Public Interface Application
End Interface

Public Interface Document
End Interface

Public Interface DrawingDocument
End Interface

Public Interface ComponentOccurrence
End Interface

Public Interface PartFeature
End Interface

Public Interface Parameter
End Interface

Public Interface NameValueMap
End Interface

Public Interface Point
End Interface

Public Interface Sheet
End Interface

Public Interface DrawingView
End Interface

Public Enum FileFormatEnum
	SpreadsheetFormat
End Enum
