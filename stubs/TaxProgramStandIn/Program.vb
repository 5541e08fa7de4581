' Stand-in for the outside tax programs that the 005 list forms start with Shell (Modify.Exe,
' TDSUtility.exe/TDS.exe, the IntelliTax, MicroVAT and ServiceTax programs). It is not one of
' those programs: it only records how it was called and exits. Copy it under the expected name
' into a product folder; each run appends one line "<own file name><TAB><arguments>" to
' standin.log next to itself.
Imports System
Imports System.IO

Module Program
    Function Main(ByVal args As String()) As Integer
        Dim exePath As String = System.Reflection.Assembly.GetEntryAssembly().Location
        Dim logPath As String = Path.Combine(Path.GetDirectoryName(exePath), "standin.log")
        File.AppendAllText(logPath, Path.GetFileName(exePath) & vbTab & String.Join(" ", args) & Environment.NewLine)
        Return 0
    End Function
End Module
