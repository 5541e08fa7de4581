Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Activation
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp
Imports MySql.Data.MySqlClient
Imports RemoteClass
Imports Support

''' <summary>
''' A throwaway database on 127.0.0.1 loaded with the shipped schema, and the program's Config.xml
''' (Left(AppPath, 3) &amp; "Brasatia\Config.xml") naming that server and the wtest login.
''' </summary>
Public Class DataDatabase
    Implements IDisposable
    Public ReadOnly Name As String = "wtd_test_" & Process.GetCurrentProcess().Id
    Private ReadOnly oldAppPath As String = AppState.AppPath
    Private ReadOnly configDir As String

    Public Sub New()
        AppState.AppPath = "X:\"
        configDir = Path.Combine("X:", "Brasatia")
        Directory.CreateDirectory(configDir)
        File.WriteAllText(Path.Combine(configDir, "Config.xml"), "<config><machineName>127.0.0.1</machineName><userName>wtest</userName><password>wtest</password></config>")
        Dim schema As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(GetType(DataDatabase).Assembly.Location), "Database", "schema.sql"))
        Run("DROP DATABASE IF EXISTS " & Name & "; CREATE DATABASE " & Name & "; USE " & Name & "; " & schema)
    End Sub

    Public Shared Function Run(ByVal sql As String) As Object
        Using con As New MySqlConnection("Server=127.0.0.1;Port=3306;User ID=wtest;Password=wtest")
            con.Open()
            Using cmd As New MySqlCommand(sql, con)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Run("DROP DATABASE IF EXISTS " & Name)
        Directory.Delete("X:", True)
        AppState.AppPath = oldAppPath
    End Sub
End Class

Public Class DataTests
    Implements IClassFixture(Of DataDatabase)

    Private ReadOnly db As String
    Private ReadOnly orgs As New DALC_Combo.Organization_DALC()
    Private ReadOnly setup As New DALC_Combo.Database_Setup()

    Public Sub New(ByVal fixture As DataDatabase)
        db = fixture.Name
        Assert.True(setup.CreateDatabase(db, ""))
    End Sub

    Private Function OrgList() As List(Of Entity.Organisation)
        Return CType(orgs.Getdata(db)(0), ArrayList).Cast(Of Entity.Organisation)().ToList()
    End Function

    <Fact>
    Public Sub Getdata_ReadsTheOrganisationList()
        Dim org As Entity.Organisation = OrgList().Single(Function(o) o.ID = 3)
        Assert.Equal("Iyer Consultants", org.OrgName)
        Assert.Equal("5 Residency Rd, Bengaluru", org.Address)
    End Sub

    <Fact>
    Public Sub Insert_AddsTheOrganisation()
        Dim org As New Entity.Organisation With {.No = 7, .Name = "Kapoor Steels"}
        Assert.True(orgs.Insert(New ArrayList From {org}, db))
        Assert.Equal(1L, DataDatabase.Run("SELECT COUNT(*) FROM " & db & ".tbl_Organisation WHERE Name = 'Kapoor Steels' AND No = 7"))
    End Sub

    <Fact>
    Public Sub Update_ChangesTheRowWithThatID()
        Dim org As New Entity.Organisation With {.ID = 2, .No = 2, .Name = "Rao Silks"}
        orgs.Update(New ArrayList From {org}, db)
        Assert.Equal("Rao Silks", DataDatabase.Run("SELECT Name FROM " & db & ".tbl_Organisation WHERE ID = 2"))
    End Sub

    <Fact>
    Public Sub CheckDuplicateOrganisation_FindsAnExistingName()
        Assert.True(orgs.CheckDuplicateOrganisation("Mehta Pharma", db))
        Assert.False(orgs.CheckDuplicateOrganisation("Nobody Ltd", db))
    End Sub

    <Fact>
    Public Sub Delete_TakesTheOrganisationOffTheList()
        DataDatabase.Run("INSERT INTO " & db & ".tbl_Organisation (ID, Name, Deleted_Flag) VALUES (40, 'Gone Ltd', 0)")
        orgs.Delete(40, db)
        Assert.DoesNotContain(OrgList(), Function(o) o.ID = 40)
    End Sub

    <Fact>
    Public Sub GetdataTDS_ListsTheCompanyOfThisApplication()
        Dim appName As String = If(AppDomain.CurrentDomain.SetupInformation.ApplicationName, "")
        DataDatabase.Run("INSERT INTO " & db & ".tbl_Organisation (Name, TaxAgentNo, Address3, Address4, Deleted_Flag) VALUES ('" & appName & "', 'TA-9', 'Salt Lake', 'Sector V', 0)")
        Dim row As DataRow = orgs.GetdataTDS(db).Tables(0).Rows(0)
        Assert.Equal("TA-9", row("TaxAgentNo"))
        Assert.Equal({"Salt Lake", "Sector V"}, {row("Address3"), row("Address4")})
        Assert.Equal("3.1.1.0.1", row("ITEDS_LatestVersion"))
    End Sub

    <Fact>
    Public Sub GetdataTDSForCompany_CountsTheYearsSalesBesidesSO()
        Assert.Equal(2.0, orgs.GetdataTDSForCompany("Mehta Pharma", 2024, db))
    End Sub

    <Fact>
    Public Sub GetIDForTDSCompany_GivesTheLatestDownload()
        Assert.Equal(2.0, orgs.GetIDForTDSCompany("Mehta Pharma", db))
    End Sub

    <Fact>
    Public Sub CheckDatabase_AnswersWhetherTheDatabaseExists()
        Assert.True(setup.CheckDatabase(db))
        Assert.True(setup.CheckCompanyDatabase(db))
        Assert.False(setup.CheckCompanyDatabase(db & "_none"))
    End Sub

    <Fact>
    Public Sub CreateNumberOfUsers_AddsUserRowsUpToTheNumber()
        Assert.True(setup.CreateNumberOfUsers(4, db))
        Assert.Equal(4L, DataDatabase.Run("SELECT COUNT(*) FROM " & db & ".tbl_user"))
    End Sub

    ' The server side of network mode, in its own AppDomain: a TCP channel on 127.0.0.1 serving
    ' GetRemotClassObject, with the Config.xml of the fixture.
    Public Shared Sub StartServer()
        AppState.AppPath = "X:\"
        Dim port As Integer = CInt(AppDomain.CurrentDomain.GetData("port"))
        Dim props As New Hashtable From {{"name", "data-server"}, {"port", port}, {"bindTo", "127.0.0.1"}, {"machineName", "127.0.0.1"}}
        ChannelServices.RegisterChannel(New TcpChannel(props, Nothing, Nothing), False)
        RemotingConfiguration.RegisterActivatedServiceType(GetType(DALC_Combo.GetRemotClassObject))
    End Sub

    <Fact>
    Public Sub GetRemotClassObject_AnswersOverTcpOn127001()
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim server As AppDomain = AppDomain.CreateDomain("data-server", Nothing, AppDomain.CurrentDomain.SetupInformation)
        server.SetData("port", port)
        server.DoCallBack(AddressOf StartServer)
        Dim client As New TcpClientChannel("data-client", Nothing)
        ChannelServices.RegisterChannel(client, False)
        Try
            Dim remote As DALC_Combo.GetRemotClassObject = CType(Activator.CreateInstance(GetType(DALC_Combo.GetRemotClassObject), Nothing,
                New Object() {New UrlAttribute("tcp://127.0.0.1:" & port)}), DALC_Combo.GetRemotClassObject)
            Assert.True(RemotingServices.IsTransparentProxy(remote))
            Assert.True(remote.DatabaseSetup_DALC_Object().CreateDatabase(db, ""))
            Assert.True(remote.Organization_DALC_Object().CheckDuplicateOrganisation("Mehta Pharma", db))
        Finally
            ChannelServices.UnregisterChannel(client)
            AppDomain.Unload(server)
        End Try
    End Sub
End Class
