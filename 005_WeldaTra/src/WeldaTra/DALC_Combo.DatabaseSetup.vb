Imports System.Xml
Imports Support

Namespace RemoteClass

    Partial Public Class DALC_Combo

        Partial Public Class Database_Setup

            ''' <summary>
            ''' One setting of the database server from the program's Config.xml (the file
            ''' ReadServerName reads: machineName, and userName / password for the login); "" when
            ''' the file or the setting is missing.
            ''' </summary>
            Private Function ReadConfigValue(ByVal tag As String) As String
                Try
                    Dim xmlDocument As XmlDocument = New XmlDocument()
                    xmlDocument.Load(Left(AppState.AppPath & "Brasatia", 3) & "Brasatia\Config.xml")
                    Return xmlDocument.GetElementsByTagName(tag).Item(0).InnerText
                Catch exp As Exception
                    Return ""
                End Try
            End Function

            ''' <summary>The database server: the machine named in Config.xml.</summary>
            Public Function GetMachineName() As String
                Return ReadServerName()
            End Function

            ''' <summary>The login for the server kind the callers name ("Microsoft.SqlServer.Smo.Server").</summary>
            Public Function GetUsername(ByVal serverKind As String) As String
                Return ReadConfigValue("userName")
            End Function

            ''' <summary>The server's data folder; MySQL keeps its own, so there is none to give.</summary>
            Public Function GetDatabasePath(ByVal serverKind As String) As String
                Return ""
            End Function

            ''' <summary>
            ''' Opens DatabaseName on the configured server for the calls that follow (DBService's
            ''' connection list). False when the server or the database does not answer. x is unused.
            ''' </summary>
            Public Function CreateDatabase(ByVal DatabaseName As String, ByVal x As String) As Boolean
                Return trans.CreateConnection(DatabaseName, GetUsername(""), ReadConfigValue("password"), GetMachineName())
            End Function

            Public Function IsDatabaseExist(ByVal DatabaseName As String, ByVal x As String) As Boolean
                Return TryCheckDatabaseExists(GetDatabasePath(""), GetUsername(""), GetMachineName(), DatabaseName)
            End Function

            Public Function ReadDatabaseFrom(ByVal sInputFilename As String, ByVal sKey As String) As String
                Return DecryptFile(sInputFilename, sKey)
            End Function

            ''' <summary>Disk-id text without blanks.</summary>
            Public Function TrimText(ByVal strText As String) As String
                Return Replace(Trim(strText), " ", "")
            End Function

            ' The key makers are the program's hidden key algorithm (AppState.activaKeyFunc): they
            ' give no key, so no stored key matches.
            Public Function makeKeyString2011(ByVal strID As String, ByVal strCmp As String, ByVal strDate As String) As String
                Return AppState.activaKeyFunc(strID, strCmp, strDate)
            End Function

            Public Function makeKeyStringComboMulti(ByVal strCmp As String, ByVal strDate As String, ByVal strUsers As String) As String
                Return AppState.activaKeyFunc(strCmp, strDate, strUsers)
            End Function

            ''' <summary>Modulus for the third key slice; its value is not in the project.</summary>
            Public Function modu() As Integer
                Return 0
            End Function
        End Class

        Partial Public Class Organization_DALC
            Private Sub FillEntity(ByVal Organisation As Entity.Organisation, ByVal dr As DataRow)
                Organisation.DataSetToEntity(dr)
            End Sub
        End Class

    End Class

End Namespace
