Imports System.IO

Namespace WeldaTra
''' <summary>
''' The VAT packages in the order of frm_VAT_Setting's buttons (the numbers 0, 1, 2 it registers).
''' </summary>
Public Enum StoreKind
    BrasaTiaBillVat
    MicroVat
    DailyPocketVat
End Enum

''' <summary>
''' What frm_VAT_Setting records: the current VAT package and the file chosen for each package, kept
''' in the plain text file VATSetting.txt in the program folder (line 1: the current package number
''' or empty; lines 2-4: the file of package 0, 1 and 2). The file names and filter below are this
''' store's own choice; the first commit does not hold them.
''' </summary>
Public Module VatSettingStore
    Public Const VATTitle As String = "VAT Setting"
    Public Const VATType_FileName As String = "\VATType.txt"
    Public Const VatUploadFolderName As String = "\VATUpload"
    Public Const MicroVatFileName As String = "MicroVAT.xls"
    Public Const DailyPocketFileName As String = "DailyPocketVAT.xls"
    Public Const VATSelectmsg As String = "VAT file (*.xls)|*.xls"

    ''' <summary>The current package name, as gDailyVATAvailable last read it ("" for none).</summary>
    Public gCurrentAvail As String = ""

    Private ReadOnly PackageNames() As String = {"BrasatiaBillVAT", "MicroVAT", "DailyPocketVAT"}

    Private Function StorePath() As String
        Return Path.Combine(Application.StartupPath, "VATSetting.txt")
    End Function

    Private Function ReadStore() As String()
        Dim lines(3) As String
        For i As Integer = 0 To 3
            lines(i) = ""
        Next
        If File.Exists(StorePath()) Then
            Dim stored() As String = File.ReadAllLines(StorePath())
            For i As Integer = 0 To Math.Min(3, stored.Length - 1)
                lines(i) = stored(i)
            Next
        End If
        Return lines
    End Function

    ''' <summary>
    ''' Records package idx (0, 1, 2) as current with its file (the path in that package's slot)
    ''' and copies the file into the program folder. A blank idx only creates an empty store when
    ''' there is none.
    ''' </summary>
    Public Sub RegisterUnRegisterCopyToSyatemCurrentVat(ByVal s1 As String, ByVal s2 As String, ByVal dvatPath As String, ByVal mvatPath As String, ByVal wbPath As String, ByVal s6 As String, ByVal idx As Object, Optional ByVal s8 As String = "")
        Dim lines() As String = ReadStore()
        If Trim(CStr(idx)) = "" Then
            If Not File.Exists(StorePath()) Then File.WriteAllLines(StorePath(), lines)
            Exit Sub
        End If
        Dim kind As Integer = CInt(Val(idx))
        Dim filePath As String = {wbPath, mvatPath, dvatPath}(kind)
        lines(0) = kind.ToString()
        lines(kind + 1) = filePath
        File.WriteAllLines(StorePath(), lines)
        If filePath <> "" AndAlso File.Exists(filePath) Then
            Dim target As String = Path.Combine(Application.StartupPath, Path.GetFileName(filePath))
            If Path.GetFullPath(target) <> Path.GetFullPath(filePath) Then File.Copy(filePath, target, True)
        End If
    End Sub

    ''' <summary>Reads the current package into gCurrentAvail.</summary>
    Public Sub gDailyVATAvailable()
        Dim current As String = ReadStore()(0)
        gCurrentAvail = If(current = "", "", PackageNames(CInt(Val(current))))
    End Sub

    Public Sub gRefreshVATSetting()
        gDailyVATAvailable()
    End Sub

    ''' <summary>The file stored for a package ("" when none).</summary>
    Public Function AdminVATFilePath(ByVal kind As StoreKind) As String
        Return ReadStore()(CInt(kind) + 1)
    End Function

    ''' <summary>
    ''' Copies the file into the folder (made when missing); a failure is shown under the title.
    ''' </summary>
    Public Sub CopyFilefromSource_DestDirectory(ByVal source As String, ByVal destDirectory As String, ByVal title As String)
        Try
            Directory.CreateDirectory(destDirectory)
            Dim name As String = source.Substring(source.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
            File.Copy(source, destDirectory & "\" & name, True)
        Catch ex As Exception
            MessageBox.Show(ex.Message, title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Module
End Namespace
