' Stand-in for the FVIL image library, which can't be had here: only what src/ calls.

''' <summary>
''' Every error code that the stand-in raises, kept in one place.
''' </summary>
Friend Enum ErrorCodes
	NotInitialized = 1
	ImageNotAllocated = 2
	ImageNotBound = 3
	InvalidParameter = 4
	FileNotFound = 5
	FileUnreadable = 6
	UnsupportedFileType = 7
End Enum

''' <summary>
''' Thrown by the library: ErrorCode tells what went wrong, Function names the library function.
''' </summary>
Public Class CFviException
	Inherits Exception

	Public ReadOnly Property ErrorCode As Integer
	Public ReadOnly Property [Function] As String

	Friend Sub New(ByVal code As ErrorCodes, ByVal func As String)
		MyBase.New(String.Format("{0} failed: ErrorCode={1} ({2})", func, CInt(code), code))
		ErrorCode = code
		[Function] = func
	End Sub
End Class

''' <summary>
''' Library set-up: InitVisionLibrary must be called before any processing runs.
''' </summary>
Public Class _SetUp
	Friend Shared Property Initialized As Boolean

	Public Shared Sub InitVisionLibrary()
		Initialized = True
	End Sub
End Class

Public Enum PixelMode
	Pixel8Bit
End Enum
