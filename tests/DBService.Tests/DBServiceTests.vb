Imports System.Windows.Forms
Imports DBService
Imports MySql.Data.MySqlClient

''' <summary>A throwaway database on the MariaDB of 127.0.0.1 (user wtest/wtest), dropped at the end.</summary>
Public Class ThrowawayDatabase
    Implements IDisposable
    Public ReadOnly Name As String = "dbs_test_" & Process.GetCurrentProcess().Id

    Public Sub New()
        Run("DROP DATABASE IF EXISTS " & Name & "; CREATE DATABASE " & Name & ";")
        Run("CREATE TABLE " & Name & ".item (ID INT AUTO_INCREMENT PRIMARY KEY, Name VARCHAR(50), Qty INT) ENGINE=InnoDB;" &
            "INSERT INTO " & Name & ".item (Name, Qty) VALUES ('pen', 3), ('ink', 7);" &
            "CREATE TABLE " & Name & ".doclog (Doc TEXT) ENGINE=MyISAM;" &
            "CREATE PROCEDURE " & Name & ".SaveDoc(IN doc TEXT) INSERT INTO doclog (Doc) VALUES (doc);")
        Assert.True(New DBTransactions().CreateConnection(Name, "wtest", "wtest", "127.0.0.1"))
    End Sub

    Public Shared Sub Run(ByVal sql As String)
        Using con As New MySqlConnection("Server=127.0.0.1;Port=3306;User ID=wtest;Password=wtest")
            con.Open()
            Using cmd As New MySqlCommand(sql, con)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Run("DROP DATABASE IF EXISTS " & Name)
    End Sub
End Class

Public Class DBServiceTests
    Implements IClassFixture(Of ThrowawayDatabase)

    Private ReadOnly db As String
    Private ReadOnly trans As New DBTransactions()

    Public Sub New(ByVal fixture As ThrowawayDatabase)
        db = fixture.Name
    End Sub

    <Fact>
    Public Sub CreateConnection_WrongPassword_IsRefusedAndLogged()
        Dim log As String = Path.Combine(Application.StartupPath, "Web-e-TaxLog.txt")
        Dim before As Long = If(File.Exists(log), New FileInfo(log).Length, 0)
        Assert.False(trans.CreateConnection(db & "_x", "wtest", "wrong", "127.0.0.1"))
        Dim added As String = File.ReadAllText(log).Substring(CInt(before))
        Assert.Contains("SetGlobalConnection", added)
        Assert.Contains("Access denied", added)
    End Sub

    <Fact>
    Public Sub CreateConnection_TakesThePortFromPortSetting()
        Dim config As String = Path.Combine(Application.StartupPath, "Config")
        Dim made As Boolean = Not Directory.Exists(config)
        Directory.CreateDirectory(config)
        Try
            File.WriteAllText(Path.Combine(config, "PortSetting.xml"), "<root><port>9</port></root>")
            Assert.False(trans.CreateConnection("information_schema", "wtest", "wtest", "127.0.0.1"))
            File.WriteAllText(Path.Combine(config, "PortSetting.xml"), "<root><port>3306</port></root>")
            Assert.True(trans.CreateConnection("information_schema", "wtest", "wtest", "127.0.0.1"))
        Finally
            File.Delete(Path.Combine(config, "PortSetting.xml"))
            If made Then Directory.Delete(config)
        End Try
    End Sub

    <Fact>
    Public Sub GetData_And_GetDataset_TakeParameters()
        Dim req As New DataRequest("SELECT Qty FROM item WHERE Name = @n", CommandType.Text)
        req.AddParamter("@n", "ink", DbType.String, 50)
        Assert.Equal(7, trans.GetData(req, db).Tables(0).Rows(0)(0))
        Assert.Equal(7, trans.GetDataset(req, db).Tables(0).Rows(0)(0))
    End Sub

    <Fact>
    Public Sub ExecuteNonQuery_WritesARowThatGetDataReads()
        Dim req As New DataRequest("INSERT INTO item (Name, Qty) VALUES (@n, @q)", CommandType.Text)
        req.AddParamter("@n", "nib", DbType.String, 50)
        req.AddParamter("@q", 11, DbType.Int32, 4)
        Assert.Equal(1S, trans.ExecuteNonQuery(req, db))
        Dim check As New DataRequest("SELECT Qty FROM item WHERE Name = 'nib'", CommandType.Text)
        Assert.Equal(11, trans.GetData(check, db).Tables(0).Rows(0)(0))
    End Sub

    <Fact>
    Public Sub ExecuteNonQuerySpecial_BadSql_GivesMinusOne()
        Assert.Equal(-1S, trans.ExecuteNonQuerySpecial(New DataRequest("UPDATE nosuchtable SET x = 1", CommandType.Text), db))
    End Sub

    <Fact>
    Public Sub ExecuteScalar_ReturnsTheValue()
        Dim req As New DataRequest("SELECT Qty FROM item WHERE Name = @n", CommandType.Text)
        req.AddParamter("@n", "pen", DbType.String, 50)
        Assert.Equal(3, trans.ExecuteScalar(req, db))
    End Sub

    <Fact>
    Public Sub ExecuteProcedure_RunsPlainSql()
        Assert.Equal(1S, trans.ExecuteProcedure("INSERT INTO item (Name, Qty) VALUES ('cap', 1)", db))
    End Sub

    <Fact>
    Public Sub ExecuteProcedureXml_PassesTheWholeTextToTheProcedure()
        Dim doc As New StringBuilder("<root><a>1</a>")
        doc.Append("<a>2</a></root>")
        trans.ExecuteProcedureXml("SaveDoc", doc, db)
        Dim req As New DataRequest("SELECT Doc FROM doclog", CommandType.Text)
        Assert.Equal("<root><a>1</a><a>2</a></root>", trans.ExecuteScalar(req, db))
    End Sub
End Class
