' Recalculates every account's balance and stores it in tblaccounts.obalance, logging progress and
' timings to log.log in the application folder. Stored NULL debits and credits are first set to 0.
' Per-account sums of debit minus credit are then read through the shared _db helper, and each
' account is updated with its own command on a private SqlConnection built from the shared
' connection string. The connection is opened and closed around each statement, and errors are
' logged without stopping the run.
Imports System.Threading
Imports System.Data.SqlClient
Public Class updateAccountBalance
    Public status As Boolean = True
    ''' <summary>
    ''' Private connection used only by start_upadte; it is opened and closed around each statement,
    ''' not held open.
    ''' </summary>
    Private newDB = New SqlConnection
    Private dbConString As String
    Sub New()
        ' The connection string is copied once when the object is created and assigned to newDB
        ' when start_upadte begins.
        dbConString = _db.getConnection().ConnectionString
    End Sub
    Public Sub start_upadte()
        Dim dt1 As Date = Date.Now
        msglog("start thread 1: ", "")

        newDB.ConnectionString = dbConString
        Dim sql As String
        ' These two statements rewrite NULL Credit and Debit values as 0 across the whole table,
        ' each allowed up to 480 seconds.
        sql = "update tbltransactionac SET Credit=0 WHERE Credit IS NULL;"
        Dim sql2 As String = "update tbltransactionac SET Debit=0 WHERE Debit IS NULL;"
        Dim cmd1 As New SqlCommand(sql, newDB)
        Dim cmd2 As New SqlCommand(sql2, newDB)

        cmd1.CommandTimeout = 480
        cmd2.CommandTimeout = 480
        Try
            newDB.open()
            cmd1.ExecuteNonQuery()
            cmd1.Dispose()
            cmd2.ExecuteNonQuery()
            cmd2.Dispose()


            newDB.close()
        Catch ex As Exception
            msglog(ex.Message, "Threed tbl Update Error ")
        Finally
            newDB.close()
        End Try
        Dim dv As New DataView
        ' The LEFT JOIN keeps accounts that have no transactions, and ISNULL gives them a balance
        ' of 0.
        Dim sql1 As String = "SELECT tblAccounts.ID, Sum(ISNULL(tblTransactionAC.Debit,0))-Sum(ISNULL(tblTransactionAC.Credit,0)) AS cBalance FROM tblAccounts LEFT JOIN tblTransactionAC ON tblAccounts.ID = tblTransactionAC.AccID GROUP BY tblAccounts.ID;"
        dv = _db.SQLtoDataView(sql1)
        Dim dt2 As Date = Date.Now

        ' Each account gets its own command and open/close, so a failed update is logged and the
        ' loop moves on to the next account.
        If dv.Count > 0 Then
            For i = 0 To dv.Count - 1
                Dim ssql = "UPDATE tblaccounts SET obalance=@1 WHERE ID=@2"
                Dim cmd As New SqlCommand(ssql, newDB)
                cmd.CommandTimeout = 480
                cmd.Parameters.AddWithValue("@1", dv(i).Item("cBalance").ToString)
                cmd.Parameters.AddWithValue("@2", dv(i).Item("id").ToString)
                Try
                    newDB.open()
                    cmd.ExecuteNonQuery()
                    cmd.Dispose()
                    newDB.close()
                Catch ex As Exception
                    msglog(ex.Message, "Threed tbl Update Error ")
                Finally
                    newDB.close()
                End Try
            Next
        End If
        ' Total covers the whole run, Load covers the NULL rewrite plus the balance query, and
        ' update covers only the per-account loop.
        Dim dt3 As Date = Date.Now
        Dim tDiff As TimeSpan = dt3.Subtract(dt1)
        Dim tDiff1 As TimeSpan = dt3.Subtract(dt2)
        Dim tDiff2 As TimeSpan = dt2.Subtract(dt1)

        msglog("Total: " + tDiff.TotalSeconds.ToString, "")
        msglog("Load: " + tDiff2.TotalSeconds.ToString, "")
        msglog("update: " + tDiff1.TotalSeconds.ToString, "")
    End Sub
    ''' <summary>
    ''' Appends one line with the current database user name, the upper-cased title and the message;
    ''' AppendText creates log.log if it does not exist.
    ''' </summary>
    Private Sub msglog(ByVal stringMsg As String, ByVal msgTitle As String)
        Dim maillog As System.IO.StreamWriter
        maillog = System.IO.File.AppendText(Application.StartupPath + "\log.log")
        maillog.WriteLine(helper.common.Common._selected_db_user.username + " " + UCase(msgTitle) + ":" + stringMsg)
        maillog.Close()
    End Sub
End Class
