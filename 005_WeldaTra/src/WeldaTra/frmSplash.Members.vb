Imports Support

Namespace WeldaTra
' Members the splash files use and no file holds. The licence decoders and file names of the
' product are not in the project: the decoders give no key (Nothing), so no licence comparison
' can match, and the unknown names stay empty.
Partial Public Class frmSplash

#Region "State of the licence-file readers (frmSplash.ProductKey, .LicenceFiles)"
    Private strLicenseText As String
    Private strkeymadd As String
    Private strDateStr As String
    ''' <summary>Folder the product-key readers start from; an existing folder, so GetFolder succeeds.</summary>
    Private CurrentFolder As String = Application.StartupPath
    Private ExchangeMail As Boolean = False
    Private fzs As String
    Private fxv As String
    Private fxu As String
    Private fzu As String
    Private fzq As Boolean
    Private fzv, fzw, fzx, fzy, fzz, gaa, gab, gac, gad, gae, gaf As Boolean
    Private str_Translate_Refnames As String
#End Region

#Region "Start-up helpers (frmSplash.LicenceFiles OnFormLoad)"
    Private Sub InitializeControlArrays(ByVal frm As Form)
    End Sub

    ''' <summary>True when the licence files are kept under &lt;drive&gt;:\AR_RATES.</summary>
    Private ReadOnly Property StartWithFiles As Boolean
        Get
            Return IO.Directory.Exists(Strings.Left(gaw, 1) & ":\AR_RATES")
        End Get
    End Property

    ''' <summary>Which system files a broken install lacks is not in the project: nothing is reported missing.</summary>
    Private Function TestIfSystemFilesBeforeStart() As Boolean
        Return False
    End Function
#End Region

#Region "Licence-file loaders and decoders (the algorithms are not in the project: no key)"
    Private Function LanguageString(ByVal id As Integer) As String
        ' Hidden lookup (per-index strings of the licence readers): the values are not in the project.
        Return Nothing
    End Function

    Private Function ReadProductKey() As String
        Return Nothing
    End Function
    Private Function LoadProductKey() As String
        Return Nothing
    End Function
    Private Function LoadProductKeyAlt() As String
        Return Nothing
    End Function
    Private Function LoadProductKeyLegacy() As String
        Return Nothing
    End Function
    Private Function LoadLocalRegistrationFile() As String
        Return Nothing
    End Function

    Private Function gbj(ByVal s As String, ByVal a As Integer, ByVal b As Integer) As String
        Return Nothing
    End Function
    Private Function gbk(ByVal s As String, ByVal a As Integer, ByVal b As Integer) As String
        Return Nothing
    End Function
    Private Function gbf(ByVal ardate As String, ByVal d As String, ByVal sn As String) As String
        Return Nothing
    End Function
    Private Function gbg(ByVal ardate As String, ByVal d As String, ByVal sn As String) As String
        Return Nothing
    End Function
    Private Function pgh() As String
        Return Nothing
    End Function
    Private Sub pgt(ByVal text As String)
        AppState.WriteLog(text)
    End Sub
#End Region

#Region "Installation registry entry (frmSplash.Installation); the product's names are not in the project"
    Private Const CUSTOMER_LIST_ITEM As String = ""
    Private Const TITLE As String = "TITLE"
    Private Const CUSTNO As String = "CUSTNO"
    Private Const REG_KEY_VALUE As String = ""
    Private Const REG_KEY_PATH As String = ""
    Private Const BACKGROUND_PATH As String = ""
    Private Const BACKUP_REG_KEY As String = ""
#End Region

#Region "Uncalled multi-user key readers (frmSplash.MultiUserSettings, .ComboSettings, .ActivationKeys, .Scramble)"
    Private strSettings2013SMulti, strSettings2011_ComboMulti, strSettings2012_ComboMulti, strSettings2013_ComboMulti As String
    Private strGenSett2008Multi, strGenSett2009Multi, strGenSett2010Multi As String
    Private strEncrActKeySetup2008Multi, strEncrActKeySetup2009Multi, strEncrActKeySetup2010Multi As String
    Private gblnInboundStat, gblnOutboundStat, gblnReportStat, gblnConfigStat, gblnModuleStat, gblnTABStat As Boolean
    Private gCDriveProgFolderPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
    Private BenQubony2, CursedKeyBo, RexyNunForu, RaquineDeDostBoun, ExtendedKantoor, BinkleBink, cybIt As String
    Private strHash As String = ""
    Private strHashEX As String = ""
    Private blnFrmSplash_getHScramble2 As Boolean
    Private Const twelve As Integer = 12
    Private Const five As Integer = 5

    Private NotInheritable Class Wizard
        Public Shared YuaneNotePad As String
    End Class

    Private Function GetChar(ByVal s As String, ByVal a As Integer, ByVal b As Integer) As String
        Return Nothing
    End Function
    Private Function GetKeyVal(ByVal checkSum As String, ByVal ascCode As String, ByVal getChar As String) As String
        Return Nothing
    End Function
    Private Function sendScriptHashType() As String
        Return Nothing
    End Function
    Private Function getHashEng(ByVal s As String) As String
        Return Nothing
    End Function
    Private Function getKeyDecode(ByVal s As String) As String
        Return Nothing
    End Function
    Private Function getHexDecode(ByVal s As String, ByVal a As Integer, ByVal b As Integer) As String
        Return Nothing
    End Function
    Private Function giverscdEncrypt(ByVal key As String, ByVal scdKey As String) As String
        Return Nothing
    End Function

    Private Function CvtHexToDec(ByVal hex As String) As String
        Return CStr(Val("&H" & hex))
    End Function

    ''' <summary>RC4 of text with key, one character per byte.</summary>
    Private Function RC4(ByVal text As String, ByVal key As String) As String
        If String.IsNullOrEmpty(key) Then Return text
        Dim s(255) As Integer, i, j As Integer, t As Integer
        For i = 0 To 255 : s(i) = i : Next
        For i = 0 To 255
            j = (j + s(i) + AscW(key(i Mod key.Length))) Mod 256
            t = s(i) : s(i) = s(j) : s(j) = t
        Next
        Dim sb As New System.Text.StringBuilder
        i = 0 : j = 0
        For Each c As Char In If(text, "")
            i = (i + 1) Mod 256
            j = (j + s(i)) Mod 256
            t = s(i) : s(i) = s(j) : s(j) = t
            sb.Append(ChrW(AscW(c) Xor s((s(i) + s(j)) Mod 256)))
        Next
        Return sb.ToString()
    End Function
#End Region

End Class
End Namespace
