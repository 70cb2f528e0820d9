''' <summary>
''' The program's own dbConnectionController against the SQL Server stand-in: what every job's
''' data goes through.
''' </summary>
Public Class DatabaseTests
    Implements IClassFixture(Of DatabaseFixture)
    ''' <summary>
    ''' Every test in this class shares the one database the fixture created, so rows written by one
    ''' test stay for the others. The tests keep apart by using distinct marker values such as
    ''' 'rollback_test', 'T1' and 'batch%'.
    ''' </summary>
    Private ReadOnly db As dbConnectionController

    Public Sub New(fixture As DatabaseFixture)
        db = fixture.db
    End Sub

    ''' <summary>
    ''' Returns how many rows the query yields, not the value of a SQL COUNT, so callers select
    ''' plain columns.
    ''' </summary>
    Private Function Count(sql As String) As Integer
        Return db.SQLtoDataTables(sql).Rows.Count
    End Function

    <Fact>
    Public Sub CreateLocalDbBuildsTheSchemaAndSeedRows()
        Assert.True(db.SelectedDataDBTest())
        Dim users = db.SQLtoDataTables("SELECT id, username, password FROM users")
        Assert.Equal("admin", users.Rows(0)("username"))
        ' The seeded admin password is stored encrypted, so the test compares it against
        ' Encrypt("admin") rather than the plain word.
        Assert.Equal(Common.EncryptDecrypt.Encrypt("admin"), users.Rows(0)("password"))
        Assert.Equal(1, Count("SELECT id FROM tblaccounts WHERE id=10001"))
    End Sub

    <Fact>
    Public Sub CommandListRollsBackWholeOnError()
        Dim good = db.getConnectionCommand("INSERT INTO tblDefaultValue(ref, value) VALUES(@1, @2)")
        good.Parameters.AddWithValue("@1", "rollback_test")
        good.Parameters.AddWithValue("@2", "1")
        Dim bad = db.getConnectionCommand("INSERT INTO no_such_table(x) VALUES(1)")
        ' Both commands run as one unit. The second fails on a missing table, so the call returns
        ' False, and the check below proves the first insert was undone too.
        Assert.False(db.ExecuteConnectionCommand(New List(Of SqlCommand) From {good, bad}))
        Assert.Equal(0, Count("SELECT id FROM tblDefaultValue WHERE ref='rollback_test'"))

        Dim single_cmd = db.getConnectionCommand("INSERT INTO tblDefaultValue(ref, value) VALUES(@1, @2); SELECT SCOPE_IDENTITY()")
        single_cmd.Parameters.AddWithValue("@1", "identity_test")
        single_cmd.Parameters.AddWithValue("@2", "2")
        ' Passing True returns the SELECT SCOPE_IDENTITY() result, which is checked against the id
        ' read back by its ref.
        Dim new_id = db.ExecuteConnectionCommand(single_cmd, True)
        Assert.Equal(CLng(db.SQLtoDataTables("SELECT id FROM tblDefaultValue WHERE ref='identity_test'").Rows(0)("id")), new_id)
    End Sub

    <Fact>
    Public Sub VoucherPairsTwoLedgerRowsAndSoftDeletesThem()
        Dim first_id = db.TransactionNewId()
        Dim id = db.Voucher("new", New Date(2026, 1, 5), "وصولی", "T1", New VoucherEntry(0, 10001, "cash in", 500, 0), New VoucherEntry(0, 80601, "cash in", 0, 500))
        Assert.Equal(first_id, id)
        ' A paired voucher uses two transaction ids. If first_id is 7, the voucher gets 7 and the
        ' next free id is 9.
        Assert.Equal(first_id + 2, db.TransactionNewId())
        Dim rows = db.SQLtoDataTables("SELECT id, DocNo, accID, Debit, Credit, eDate FROM tblTransactionAC WHERE EntryGroup='T1' ORDER BY id")
        ' The DocNo values cross over: the earlier row carries id+1 and the later one carries id.
        Assert.Equal(CDbl(id + 1), CDbl(rows.Rows(0)("DocNo")))
        Assert.Equal(CDbl(id), CDbl(rows.Rows(1)("DocNo")))
        Assert.Equal(500.0, CDbl(rows.Rows(0)("Debit")))
        Assert.Equal(New Date(2026, 1, 5), CDate(rows.Rows(0)("eDate")))
        ' The ODBC date literal finds both rows, which shows eDate was stored as the bare date.
        Assert.Equal(2, Count("SELECT id FROM tblTransactionAC WHERE eDate={d'2026-01-05'}"))

        db.Voucher("delete", Now, "", "", New VoucherEntry(id, 10001, "", 0, 0), New VoucherEntry(id + 1, 80601, "", 0, 0))
        ' Deleted rows stay in the table. Coalesce counts a NULL IsDeleted as not deleted, so zero
        ' here means both rows were flagged.
        Assert.Equal(0, Count("SELECT id FROM tblTransactionAC WHERE EntryGroup='T1' AND Coalesce(IsDeleted,0)=0"))

        Dim single_id = db.VoucherSingelEntry("new", New Date(2026, 1, 6), "خرچہ", "T2", New VoucherEntry(0, 10001, "one side", 0, 75))
        Assert.Equal(1, Count("SELECT id FROM tblTransactionAC WHERE id=" & single_id & " AND Credit=75"))
    End Sub

    <Fact>
    Public Sub RawCommandsAndBatchFilesRun()
        Assert.True(db.RawExecuteCommand("INSERT INTO tblsalesummery(AccID1) VALUES(1)", False))
        Assert.True(db.RawExecuteCommand("TRUNCATE TABLE tblsalesummery;", False))
        Assert.Equal(0, Count("SELECT * FROM tblsalesummery"))
        ' With the second argument left out, a failing statement makes the call return False.
        Assert.False(db.RawExecuteCommand("UPDATE no_such_table SET x=1"))

        Dim batch = IO.Path.Combine("DataSet", "batch_test.sql")
        IO.File.WriteAllText(batch, "INSERT INTO tblDefaultValue(ref, value) VALUES('batch1', '1')" & vbCrLf & "GO" & vbCrLf & "INSERT INTO tblDefaultValue(ref, value) VALUES('batch2', '2')")
        Try
            ' The name is resolved inside the DataSet folder, and the GO line splits the file into
            ' two batches. The Finally block removes the file even if execution throws.
            db.BatchExecution("batch_test.sql")
        Finally
            IO.File.Delete(batch)
        End Try
        ' Both batch rows must exist, and their values come back joined with a comma in ref order.
        Assert.Equal("1,2", Common.DefaultRefValue("batch%"))
    End Sub

    <Fact>
    Public Sub BackupFileIsRestoredUnderNewName()
        Dim backup = Common.user_path_id & "\backup.bak"
        Dim master = New SqlConnection("Data Source=" & db.dbLocalConnectionDataSource & ";Initial Catalog=master;Integrated Security=True;")
        master.Open()
        ' The backup is taken over a separate connection to master, writing a .bak file into the
        ' fixture's folder.
        Call New SqlCommand("BACKUP DATABASE [" & db.CurrentDataSource().name & "] TO DISK='" & backup & "'", master).ExecuteNonQuery()
        master.Close()
        Assert.Equal("done", db.RestoredFile("restored_copy", Common.user_path_id & "\", backup))
        ' A second controller on the restored name proves the seeded admin user came through the
        ' restore.
        Dim copy As New dbConnectionController(New DataBaseInfo With {.name = "restored_copy", .type = "Local"})
        Assert.Equal(1, copy.SQLtoDataTables("SELECT id FROM users WHERE username='admin'").Rows.Count)
    End Sub
End Class
