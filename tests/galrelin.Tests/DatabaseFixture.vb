''' <summary>
''' One data file for a test class, made the way frm_dbcreate makes it: CreateLocalDb runs
''' DataSet\script.sql on the SQL Server stand-in that tests/run.sh starts.
''' </summary>
Public Class DatabaseFixture
    Public ReadOnly db As dbConnectionController
    Public ReadOnly name As String = "db_" & Guid.NewGuid().ToString("N").Substring(0, 8)

    Public Sub New()
        Common.user_path_id = IO.Path.Combine(IO.Path.GetTempPath(), "galrelin-tests", name)
        IO.Directory.CreateDirectory(Common.user_path_id)
        Call New dbConnectionController().CreateLocalDb(name)
        db = New dbConnectionController(New DataBaseInfo With {.id = "1", .name = name, .type = "Local", .status = "Active"})
        Common._db = db
    End Sub
End Class
