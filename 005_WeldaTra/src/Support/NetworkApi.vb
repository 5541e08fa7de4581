' Declares the Netapi32 entry points for enumerating network servers and for releasing the buffer
' that enumeration returns, plus a structure to read each entry into. The bufptr filled by
' NetServerEnum points to memory owned by the system.
Imports System.Runtime.InteropServices

Namespace Support
Partial Module NetworkApi
	Private lastResult As Integer

	<DllImport("Netapi32.dll",
EntryPoint:="NetServerEnum", ExactSpelling:=True, SetLastError:=True,
CharSet:=CharSet.Unicode)>
	Public Function NetServerEnum(ByVal servername As Integer,
	ByVal level As Integer, ByRef bufptr As IntPtr,
	ByVal prefmaxlen As Integer, ByRef entriesread As Integer,
	ByRef totalentries As Integer, ByVal servertype As Integer,
	<MarshalAs(UnmanagedType.VBByRefStr)>
ByRef domain As String, ByRef resume_handle As Integer) As Integer
	End Function

	''' <summary>
	''' Releases the buffer that NetServerEnum hands back through bufptr; each filled buffer needs
	''' one call here.
	''' </summary>
	<DllImport("Netapi32.dll",
EntryPoint:="NetApiBufferFree", ExactSpelling:=True,
SetLastError:=True, CharSet:=CharSet.Ansi)>
	Public Function NetApiBufferFree(ByVal bufptr As IntPtr) As Integer
	End Function

	''' <summary>
	''' The field order matches the level-101 server record, so entries read as this structure need
	''' level 101.
	''' </summary>
	Public Structure ServerInfo
		Public PlatformId As Integer
		<MarshalAs(UnmanagedType.LPWStr)>
		Public ServerName As String
		Public VersionMajor As Integer
		Public VersionMinor As Integer
		Public ServerType As Integer
		<MarshalAs(UnmanagedType.LPWStr)>
		Public Comment As String
	End Structure

End Module
End Namespace
