Imports Npgsql
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test writes rows to the database named by the app's connection string, checks them through
''' AddressBook code, then deletes them by their test names; the assembly-wide attribute keeps tests
''' from running at once on that shared data.
''' </summary>
Public Class AddressBookDataTests

    Private Shared Sub Execute(sql As String, ParamArray values() As Object)
        Using conn As New NpgsqlConnection(Global.AddressBook.My.Settings.AddressBookConnectionString), cmd As New NpgsqlCommand(sql, conn)
            For i = 0 To values.Length - 1
                ' Values bind by position as @p0, @p1 and so on; a Nothing becomes DBNull so a
                ' column can be set to NULL.
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            conn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub MainFormShowsTheStatesRows()
        Execute("insert into States (Id, Name) values (@p0, @p1), (@p2, @p3)", 30S, "test-a", 12S, "test-b")
        Try
            Using form As New Global.AddressBook.MainForm
                form.Show()
                Dim names = form.dgData.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Name").Value)).ToList()
                Assert.Contains("test-a", names)
                Assert.Contains("test-b", names)
            End Using
        Finally
            ' Cleanup keys on the inserted names, so the rows go even when an assertion fails.
            Execute("delete from States where Name in (@p0, @p1)", "test-a", "test-b")
        End Try
    End Sub

    <Fact>
    Public Sub GetPersonsReadsTheNameAndTheAgeOr99ForANullId()
        ' The Id for test-null is Nothing, stored as NULL, which GetPersons is expected to report
        ' as age 99.
        Execute("insert into States (Id, Name) values (@p0, @p1), (@p2, @p3)", 30S, "test-age", Nothing, "test-null")
        Try
            Using data As New Global.AddressBook.AddressBookData
                Dim persons = data.GetPersons()
                Assert.Equal(30, persons.Single(Function(p) p.Name = "test-age").GetAge())
                Assert.Equal(99, persons.Single(Function(p) p.Name = "test-null").GetAge())
            End Using
        Finally
            Execute("delete from States where Name in (@p0, @p1)", "test-age", "test-null")
        End Try
    End Sub

    <Fact>
    Public Sub GetAddressesMapsContactsInTheQuerysOrderAfterAnotherQuery()
        ' @p1 is reused, so Zed and Amy share lastName TestB and are inserted before Bob TestA.
        Execute("insert into Contacts (firstName, lastName) values (@p0, @p1), (@p2, @p1), (@p3, @p4)", "Zed", "TestB", "Amy", "Bob", "TestA")
        Try
            Using data As New Global.AddressBook.AddressBookData
                data.GetPersons()
                Dim found = data.GetAddresses().Where(Function(a) a.GetCity().StartsWith("Test")).Select(Function(a) a.GetStreet() & " " & a.GetCity())
                ' The expected list puts TestA before TestB and Amy before Zed, unlike the insert
                ' order, with firstName read back as street and lastName as city.
                Assert.Equal({"Bob TestA", "Amy TestB", "Zed TestB"}, found)
            End Using
        Finally
            Execute("delete from Contacts where lastName in (@p0, @p1)", "TestA", "TestB")
        End Try
    End Sub

End Class
