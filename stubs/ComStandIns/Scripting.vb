' Stand-in for the COM file-system object (scrrun.dll, "Scripting.FileSystemObject"), which does not
' exist outside Windows. Only the members 005 calls, doing the work with System.IO. Folders are never
' Nothing; ShortPath is the full path (there are no 8.3 names here).
Imports System.IO

Namespace Scripting

    Public Enum IOMode
        ForReading = 1
        ForWriting = 2
        ForAppending = 8
    End Enum

    Public Enum SpecialFolderConst
        WindowsFolder = 0
        SystemFolder = 1
        TemporaryFolder = 2
    End Enum

    Public Enum Tristate
        TristateUseDefault = -2
        TristateTrue = -1
        TristateFalse = 0
    End Enum

    Public Class FileSystemObject

        Public Function FileExists(ByVal FileSpec As String) As Boolean
            Return IO.File.Exists(FileSpec)
        End Function

        Public Function GetFolder(ByVal FolderPath As String) As Folder
            If Not Directory.Exists(FolderPath) Then Throw New DirectoryNotFoundException(FolderPath)
            Return New Folder(FolderPath)
        End Function

        Public Function GetFile(ByVal FilePath As String) As File
            If Not IO.File.Exists(FilePath) Then Throw New FileNotFoundException(FilePath)
            Return New File(FilePath)
        End Function

        ''' <summary>Windows and System folders are the system's where it has them, else a folder of the user's
        ''' application data (created); any other value is refused, as by the COM object.</summary>
        Public Function GetSpecialFolder(ByVal SpecialFolder As SpecialFolderConst) As Folder
            Dim p As String
            Select Case SpecialFolder
                Case SpecialFolderConst.WindowsFolder
                    p = Environment.GetFolderPath(Environment.SpecialFolder.Windows)
                    If p = "" Then p = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Windows")
                Case SpecialFolderConst.SystemFolder
                    p = Environment.SystemDirectory
                    If p = "" Then p = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Windows", "System")
                Case SpecialFolderConst.TemporaryFolder
                    p = Path.GetTempPath()
                Case Else
                    Throw New ArgumentException("Invalid procedure call or argument", "SpecialFolder")
            End Select
            Directory.CreateDirectory(p)
            Return New Folder(p)
        End Function

        Public Function OpenTextFile(ByVal FileName As String, Optional ByVal IOMode As IOMode = IOMode.ForReading,
                                     Optional ByVal Create As Boolean = False, Optional ByVal Format As Tristate = Tristate.TristateFalse) As TextStream
            If Not IO.File.Exists(FileName) AndAlso Not Create Then Throw New FileNotFoundException(FileName)
            Dim mode As FileMode = If(IOMode = IOMode.ForWriting, FileMode.Create, If(IOMode = IOMode.ForAppending, FileMode.Append, FileMode.OpenOrCreate))
            Dim access As FileAccess = If(IOMode = IOMode.ForReading, FileAccess.Read, FileAccess.Write)
            If IOMode = IOMode.ForReading AndAlso Not IO.File.Exists(FileName) Then IO.File.WriteAllText(FileName, "")
            Return New TextStream(New FileStream(FileName, mode, access, FileShare.ReadWrite Or FileShare.Delete), Format = Tristate.TristateTrue)
        End Function

        Public Function CreateTextFile(ByVal FileName As String, Optional ByVal Overwrite As Boolean = True, Optional ByVal Unicode As Boolean = False) As TextStream
            Return New TextStream(New FileStream(FileName, If(Overwrite, FileMode.Create, FileMode.CreateNew), FileAccess.Write, FileShare.ReadWrite), Unicode)
        End Function

        Public Sub DeleteFile(ByVal FileSpec As String, Optional ByVal Force As Boolean = False)
            If Not IO.File.Exists(FileSpec) Then Throw New FileNotFoundException(FileSpec)
            If Force Then IO.File.SetAttributes(FileSpec, FileAttributes.Normal)
            IO.File.Delete(FileSpec)
        End Sub
    End Class

    ''' <summary>The COM library's creatable class; the same object.</summary>
    Public Class FileSystemObjectClass
        Inherits FileSystemObject
    End Class

    Public Class Folder
        Private ReadOnly _path As String
        Friend Sub New(ByVal p As String)
            _path = IO.Path.GetFullPath(p).TrimEnd(IO.Path.DirectorySeparatorChar)
        End Sub
        Public ReadOnly Property Path As String
            Get
                Return _path
            End Get
        End Property
        Public ReadOnly Property ShortPath As String
            Get
                Return _path
            End Get
        End Property
    End Class

    Public Class File
        Private ReadOnly _path As String
        Friend Sub New(ByVal p As String)
            _path = IO.Path.GetFullPath(p)
        End Sub
        Public ReadOnly Property ShortPath As String
            Get
                Return _path
            End Get
        End Property
    End Class

    Public Class TextStream
        Private ReadOnly _stream As FileStream
        Private _writer As StreamWriter
        Private ReadOnly _unicode As Boolean
        Friend Sub New(ByVal s As FileStream, ByVal unicode As Boolean)
            _stream = s
            _unicode = unicode
        End Sub
        Public Sub WriteLine(Optional ByVal Text As String = "")
            If _writer Is Nothing Then _writer = New StreamWriter(_stream, If(_unicode, System.Text.Encoding.Unicode, System.Text.Encoding.Default))
            _writer.WriteLine(Text)
        End Sub
        Public Sub Close()
            If _writer IsNot Nothing Then _writer.Flush()
            _stream.Close()
        End Sub
    End Class

End Namespace
