' Wraps one shared SqlConnection to a SQL Server database with helpers for queries, commands,
' transactions, restores and database creation. The parameterless constructor reads the localdb
' and server data sources from ConnectionString.dat. The DataBaseInfo constructor then builds the
' connection for a "Local" dataset by attaching name.mdf under user_path_id. The query and command
' helpers open that connection themselves and close it in a Finally, so callers must not leave it
' open between calls. Voucher and VoucherSingelEntry take ids from TransactionNewId, write
' tblTransactionAC rows in a transaction, then rebuild balances with UpdateAccountClosingBalnce.
' Caught failures are logged through WriteError and reported as False, 0, an empty table or
' "error".
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text.RegularExpressions
Imports galrelin.helper.common
Imports galrelin.helper.log
Imports galrelin.helper.Objects

Namespace dbcontroller
Public Class dbConnectionController
#Region "Variable"
    ''' <summary>
    ''' Data Source text from the row named localdb. The Local constructor, RestoredFile and
    ''' CreateLocalDb all put it into their connection strings. It stays Nothing when no such row
    ''' exists.
    ''' </summary>
    Public dbLocalConnectionDataSource As String
    ''' <summary>
    ''' Data Source text from the row named server. The DataBaseInfo constructor only checks its
    ''' length and builds no connection from it.
    ''' </summary>
    Private dbServerConnectionDataSource As String
    ''' <summary>
    ''' Stores the current working dataset
    ''' </summary>
    Private SelectedDataDB As SqlConnection

    ''' <summary>
    ''' Set only by the DataBaseInfo constructor and handed back by CurrentDataSource. It stays
    ''' Nothing after the parameterless constructor.
    ''' </summary>
    Public CurrentWorkingDataset As DataBaseInfo = Nothing
    ''' <summary>
    ''' Starts as the working directory, but the constructor replaces it with user_path_id plus a
    ''' backslash, so the Local .mdf sits directly under user_path_id.
    ''' </summary>
    Dim path As String = IO.Directory.GetCurrentDirectory
    ''' <summary>
    ''' Becomes True only when the Local branch has built SelectedDataDB. SelectedDataDBTest checks
    ''' it so that it never opens a connection that was not created.
    ''' </summary>
    Private ConnectionStringStatus As Boolean = False
    Public selected_firm As New Firm
#End Region

#Region "Initialzations"
    ''' <summary>
    ''' Loads ConnectionString.dat and scans its row nodes. Each row named server or localdb sets
    ''' the matching data source, and a later row with the same name overwrites an earlier one. Rows
    ''' with other names are ignored.
    ''' </summary>
    Sub New()
        path = user_path_id & "\"
        Dim xml_connection As New Xml.XmlDocument()
        xml_connection = loadXML("ConnectionString.dat")
        ' The XPath network/row picks only row elements directly under a root network element, so
        ' rows nested anywhere else are not read.
        Dim dbServerConnectionList As Xml.XmlNodeList = xml_connection.SelectNodes("network/row")

        For i As Integer = 0 To dbServerConnectionList.Count - 1 Step +1
            Dim xNode As Xml.XmlNode
            xNode = dbServerConnectionList.Item(i)
            If Not xNode.Attributes Is Nothing And Not xNode.Attributes("name") Is Nothing Then
                If xNode.Attributes("name").Value = "server" Then
                    ' InnerText is taken whole, so any spaces or line breaks around the value in
                    ' the XML end up in the connection string.
                    dbServerConnectionDataSource = xNode.InnerText
                End If
                If xNode.Attributes("name").Value = "localdb" Then
                    dbLocalConnectionDataSource = xNode.InnerText
                End If
            End If
        Next
    End Sub

    Sub New(ByVal slected_db_connection As DataBaseInfo)
        ' Calling Me.New first fills both data sources before the dataset type is checked; the
        ' Length checks below read those fields.
        Me.New()
        CurrentWorkingDataset = slected_db_connection

        If CurrentWorkingDataset.type = "Server" Then
            If dbServerConnectionDataSource.Length > 0 Then
            End If
        End If
        ' A type other than Local, or an empty local source, leaves SelectedDataDB Nothing and
        ' ConnectionStringStatus False, so SelectedDataDBTest returns False.
        If CurrentWorkingDataset.type = "Local" Then
            If dbLocalConnectionDataSource.Length > 0 Then
                ConnectionStringStatus = True
                SelectedDataDB = New SqlConnection("Data Source=" & dbLocalConnectionDataSource & ";AttachDBFileName=" & path & CurrentWorkingDataset.name & ".mdf;Initial Catalog=" & CurrentWorkingDataset.name & ";Integrated Security=True;Connect Timeout=300;")
            End If
        End If
    End Sub

#End Region

#Region "Backup"
    Function BackupDataBaseFile(ByVal output_file_name As String) As String
        Return "" 'not used
    End Function

    ''' <summary>
    ''' Quotes an identifier for T-SQL by wrapping it in brackets and doubling any closing bracket.
    ''' For example, a]b becomes [a]]b], and Nothing becomes [].
    ''' </summary>
    Private Shared Function EscapeSqlName(ByVal name As String) As String
        Return "[" & If(name, "").Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Doubles single quotes for use inside a quoted T-SQL literal, so O'Neil becomes O''Neil. It
    ''' adds no surrounding quotes; callers write those themselves.
    ''' </summary>
    Private Shared Function EscapeSqlText(ByVal value As String) As String
        Return If(value, "").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Restores the backup in file over database dbname in one batch on master. Single-user mode
    ''' with ROLLBACK IMMEDIATE drops other sessions, RESTORE WITH REPLACE overwrites the database
    ''' and moves the logical files dbname and dbname_Log into path, then multi-user mode comes
    ''' back. Returns "done" on success or "error" after logging.
    ''' </summary>
    Function RestoredFile(ByVal dbname As String, ByVal path As String, ByVal file As String) As String
        Dim Result As String = "done"

        ' Connects to master rather than the target database, since a database cannot be restored
        ' while this connection is using it.
        Dim DataBaseConnection = New SqlConnection("Data Source=" & dbLocalConnectionDataSource & ";Initial Catalog=master;Integrated Security=True;Connect Timeout=300;")
        Dim scriptRestore As String = "ALTER DATABASE " & EscapeSqlName(Trim(dbname)) & " SET Single_User WITH ROLLBACK IMMEDIATE;" &
                                      "RESTORE DATABASE " & EscapeSqlName(Trim(dbname)) & " FROM DISK = '" & EscapeSqlText(file) & "' WITH REPLACE, MOVE '" & EscapeSqlText(Trim(dbname)) & "' TO '" & EscapeSqlText(path & Trim(dbname)) & ".mdf', MOVE '" & EscapeSqlText(Trim(dbname)) & "_Log' TO '" & EscapeSqlText(path & Trim(dbname)) & "_Log.ldf';" &
                                      "ALTER DATABASE " & EscapeSqlName(Trim(dbname)) & " SET Multi_User;"
        Dim command = New SqlCommand(scriptRestore, DataBaseConnection)
        Try
            DataBaseConnection.Open()
            ' Allows up to 300 seconds for the restore, the same limit as the connection's Connect
            ' Timeout.
            command.CommandTimeout = 300
            command.ExecuteNonQuery()
            Result = "done"
        Catch ex As Exception
            WriteError("RestoredFile:" & ex.Message)
            Result = ex.Message
            Result = "error"
        Finally
            command.Dispose()
            DataBaseConnection.Close()
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Runs the script DataSet\file_name, under the working directory, on SelectedDataDB batch by
    ''' batch with no transaction, so batches before a failing one stay applied. The result is True;
    ''' failures appear only in the log.
    ''' </summary>
    Function BatchExecution(file_name As String) As Boolean
        Dim script As String
        If IO.File.Exists("DataSet/" & Trim(file_name)) Then
            script = IO.File.ReadAllText(Directory.GetCurrentDirectory + "\DataSet\" & Trim(file_name))
        End If

        Dim cmd_string As String
        Dim cmd As New SqlCommand
        Try
            SelectedDataDB.Open()
            ' Splits on GO as a whole word, case-sensitively. For example, "CREATE TABLE a(x
            ' int)", a line GO, then "INSERT ..." gives two batches, while lowercase go or GOTO
            ' does not split.
            Dim regex As Regex = New Regex("\bGO\b")
            For Each cmd_string In regex.Split(script)
                cmd_string = cmd_string.Trim()
                ' Skips empty fragments, such as the text after a final GO.
                If Not String.IsNullOrWhiteSpace(cmd_string) Then
                    cmd = New SqlCommand(cmd_string, SelectedDataDB)
                    cmd.ExecuteNonQuery()
                    cmd.Dispose()
                End If
            Next
        Catch ex As Exception
            WriteError(" BatchExecution: " & ex.Message)
        Finally
            cmd.Dispose()
            SelectedDataDB.Close()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Creates database file_name, with its files under user_path_id, through master. It then
    ''' points SelectedDataDB at the new .mdf and runs DataSet\script.sql on it batch by batch. The
    ''' two steps have separate Try blocks, so the script still runs when CREATE DATABASE fails, for
    ''' example because the database already exists. Its result is True, and failures show only in
    ''' the log.
    ''' </summary>
    Function CreateLocalDb(file_name As String) As Boolean
        Dim attach_file_name As String = user_path_id & "\" & file_name
        Dim conn_master = New SqlConnection("Data Source=" & dbLocalConnectionDataSource & ";Initial Catalog=master;Integrated Security=True;Connect Timeout=300;")
        ' Replaces the shared connection, so after this call the other helpers work on the new
        ' database. ConnectionStringStatus is not changed here.
        SelectedDataDB = New SqlConnection("Data Source=" & dbLocalConnectionDataSource & ";AttachDBFileName=" & attach_file_name & ".mdf;Initial Catalog=" & file_name & ";Integrated Security=True;Connect Timeout=300;")

        ' The logical names are file_name and file_name_Log, the names RestoredFile moves. For
        ' example, Shop gets Shop.mdf at 2 MB and Shop_Log.ldf at 1 MB, each growing by 5%.
        Dim create_db_script As String = "CREATE DATABASE " & EscapeSqlName(file_name) & " ON PRIMARY (NAME = " & EscapeSqlName(file_name) & ",  FILENAME = '" & EscapeSqlText(attach_file_name) & ".mdf',  SIZE = 2MB,  FILEGROWTH = 5%) LOG ON (NAME = " & EscapeSqlName(file_name & "_Log") & ",  FILENAME = '" & EscapeSqlText(attach_file_name) & "_Log.ldf',  SIZE = 1MB,  FILEGROWTH = 5%)"

        Dim script As String
        If IO.File.Exists("DataSet/" & "script.sql") Then
            script = IO.File.ReadAllText(Directory.GetCurrentDirectory + "\DataSet\" & "script.sql")
        End If

        Dim cmd_readsql_file_string As String



        Dim cmd = New SqlCommand(create_db_script, conn_master)
        Dim cmd_readsql_file = New SqlCommand()

        Try
            conn_master.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            WriteError(" Create DB1: = " & ex.Message)
        Finally
            cmd.Dispose()
            conn_master.Close()
        End Try
        Try
            SelectedDataDB.Open()
            Dim regex As Regex = New Regex("\bGO\b")
            For Each cmd_readsql_file_string In regex.Split(script)
                cmd_readsql_file_string = cmd_readsql_file_string.Trim()
                If Not String.IsNullOrWhiteSpace(cmd_readsql_file_string) Then
                    cmd_readsql_file = New SqlCommand(cmd_readsql_file_string, SelectedDataDB)
                    cmd_readsql_file.ExecuteNonQuery()
                    cmd_readsql_file.Dispose()
                End If
            Next
        Catch ex As Exception
            WriteError(" Create DB2: = " & ex.Message)
            ' Logs the batch text that was running when the error occurred, after the message
            ' itself.
            WriteError(" Create DB2: = " & cmd_readsql_file_string)
        Finally
            cmd_readsql_file.Dispose()
            SelectedDataDB.Close()
        End Try
        Return True
    End Function
#End Region

#Region "Public Functions for Quick execution"

    ''' <summary>
    ''' Opens and closes SelectedDataDB to prove it can connect. When ConnectionStringStatus is
    ''' False, it returns False without touching the connection. Only SqlException is caught.
    ''' </summary>
    Public Function SelectedDataDBTest() As Boolean
        Dim result_status As Boolean = False
        If ConnectionStringStatus Then
            Try
                SelectedDataDB.Open()
                result_status = True
            Catch ex As SqlException
                WriteError(ex.ToString())
            Finally
                SelectedDataDB.Close()
            End Try
        End If
        Return result_status
    End Function

    'SQLtoDataTables
    Public Function SQLtoDataTables(ByVal sql As String, Optional ByVal schema_name As String = Nothing) As DataTable
        ' Runs sql on SelectedDataDB and returns its first result set; any further result sets are
        ' dropped. A SqlException is logged together with the query, and an empty DataTable comes
        ' back, as it also does when the query returns no result set.
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter()
        da.SelectCommand = New SqlCommand(sql, SelectedDataDB)
        Try
            SelectedDataDB.Open()
            ' Fill finds the connection already open, so it leaves it open; the Finally block
            ' closes it.
            da.Fill(ds)
            ' In VB an empty string equals Nothing, so a schema_name of "" skips the schema export
            ' just as an omitted one does.
            If Not schema_name = Nothing Then 'for schema
                If Not Directory.Exists("DataSet") Then
                    Directory.CreateDirectory("DataSet")
                End If
                ' Renaming the table names the schema element. For example, schema_name Accounts
                ' writes AppData\Accounts.xml describing a table named Accounts.
                ds.Tables(0).TableName = schema_name
                ds.WriteXmlSchema(Common.AppData & "\" & schema_name & ".xml")
            End If
        Catch ex As SqlException
            WriteError(sql)
            WriteError(ex.ToString())
        Finally
            da.Dispose()
            SelectedDataDB.Close()
        End Try
        If ds.Tables.Count > 0 Then
            Return ds.Tables(0)
        Else
            Return New DataTable
        End If

    End Function
    Public Function SQLtoDataView(ByVal sql As String, Optional ByVal schema_name As String = Nothing) As DataView
        ' Wraps SQLtoDataTables, so errors give an empty view instead of an exception.
        Return New DataView(SQLtoDataTables(sql, schema_name))
    End Function

    ''' <summary>
    ''' The same for a SELECT from getConnectionCommand whose values are its parameters.
    ''' </summary>
    Public Function SQLtoDataView(ByVal cmd As SqlCommand, Optional ByVal schema_name As String = Nothing) As DataView
        Dim ds As New DataSet
        ' cmd must be bound to SelectedDataDB, as getConnectionCommand does, because only that
        ' connection is opened and closed here.
        Dim da As New SqlDataAdapter(cmd)
        Try
            SelectedDataDB.Open()
            da.Fill(ds)
            If Not schema_name = Nothing Then 'for schema
                If Not Directory.Exists("DataSet") Then
                    Directory.CreateDirectory("DataSet")
                End If
                ds.Tables(0).TableName = schema_name
                ds.WriteXmlSchema(Common.AppData & "\" & schema_name & ".xml")
            End If
        Catch ex As SqlException
            WriteError(cmd.CommandText)
            WriteError(ex.ToString())
        Finally
            da.Dispose()
            SelectedDataDB.Close()
        End Try
        If ds.Tables.Count > 0 Then
            Return New DataView(ds.Tables(0))
        Else
            Return New DataView(New DataTable)
        End If
    End Function
#End Region

#Region "Command transactions"

    'getConnectionCommand
    Public Function getConnectionCommand(ByVal Sql As String) As SqlCommand
        ' Binds a command to the shared connection without opening it. Pass it to
        ' ExecuteConnectionCommand or SQLtoDataView, which open and close the connection around
        ' it.
        Return New SqlCommand(Sql, SelectedDataDB)
    End Function


    Public Function ExecuteConnectionCommand(ByVal command_list As List(Of SqlCommand)) As Boolean
        ' Runs every command in command_list inside one transaction and commits after the last
        ' one, so a SqlException rolls back all of them and the result is False. Each command must
        ' use SelectedDataDB and is disposed once run. An empty list commits nothing and returns
        ' True.
        Dim result As Boolean = False
        Dim transaction As SqlTransaction
        Dim latestSql As String = ""
        Try
            SelectedDataDB.Open()
            transaction = SelectedDataDB.BeginTransaction()

            For Each cmd As SqlCommand In command_list
                cmd.Transaction = transaction
                ' Remembers the current statement so the log shows which one failed.
                latestSql = cmd.CommandText
                cmd.ExecuteNonQuery()
                cmd.Dispose()
            Next
            transaction.Commit()
            result = True
        Catch ex As SqlException
            WriteError(latestSql)
            WriteError(ex.ToString())
            If transaction IsNot Nothing Then transaction.Rollback()
        Finally
            SelectedDataDB.Close()
        End Try
        Return result
    End Function

    ' Executes Connected command
    ' return 0 on error
    ' return > 0 if id was true
    ' return 1 if rowaffected
    Public Function ExecuteConnectionCommand(ByVal cmd As SqlCommand, Optional id As Boolean = False) As Long
        ' With id True, the first column of the first row from ExecuteScalar is converted to Long,
        ' so a trailing SELECT returning 57 gives 57. Otherwise the result is 1 once
        ' ExecuteNonQuery completes, even when no row matched. A SqlException rolls back and
        ' leaves 0.
        Dim return_value As Long = 0
        Dim transaction As SqlTransaction
        Try
            SelectedDataDB.Open()
            transaction = SelectedDataDB.BeginTransaction()
            cmd.Transaction = transaction
            If id Then
                return_value = CLng(cmd.ExecuteScalar())
            Else
                cmd.ExecuteNonQuery()
                return_value = 1
            End If

            cmd.Dispose()
            transaction.Commit()
        Catch ex As SqlException
            If transaction IsNot Nothing Then transaction.Rollback()
            WriteError(ex.ToString())
        Finally
            cmd.Dispose()
            SelectedDataDB.Close()
        End Try
        Return return_value
    End Function

    'Execute command only returning boolean
    Public Function ExecuteConnectionCommand(ByVal cmd As SqlCommand) As Boolean
        ' A call with only cmd resolves to this overload, because VB prefers the overload without
        ' optional parameters. Passing False explicitly selects the Long overload. True means the
        ' command ran and committed.
        Return ExecuteConnectionCommand(cmd, False) <> 0
    End Function

    ''' <summary>
    ''' Runs raw sql with a 180-second timeout and returns True if it completes. With
    ''' SqlTransactionRollback False no transaction is used, so statements in a multi-statement
    ''' batch that ran before an error stay applied.
    ''' </summary>
    Public Function RawExecuteCommand(ByVal sql As String, Optional ByVal SqlTransactionRollback As Boolean = True) As Boolean
        Dim result As Boolean = False
        Dim cmd = New SqlCommand(sql, SelectedDataDB)
        Dim transaction As SqlTransaction
        Try
            SelectedDataDB.Open()
            If SqlTransactionRollback Then
                transaction = SelectedDataDB.BeginTransaction()
            End If
            If SqlTransactionRollback Then
                cmd.Transaction = transaction
            End If
            cmd.CommandTimeout = 180
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            'Below code will not run if executenonquery failes
            If SqlTransactionRollback Then
                transaction.Commit()
            End If
            result = True
        Catch ex As SqlException
            WriteError(ex.ToString())
            If SqlTransactionRollback AndAlso transaction IsNot Nothing Then
                transaction.Rollback()
            End If
        Finally
            SelectedDataDB.Close()
        End Try
        Return result
    End Function

#End Region

    ''' <summary>
    ''' Hands out the shared connection, which is Nothing when no Local connection was built. A
    ''' caller that opens it and leaves it open makes the next helper's Open throw
    ''' InvalidOperationException.
    ''' </summary>
    Public Function getConnection() As SqlConnection
        Return SelectedDataDB
    End Function


    Public Function CurrentDataSource() As DataBaseInfo
        Return CurrentWorkingDataset
    End Function

    ''' <summary>
    ''' Logs and returns Nothing instead of throwing when the connection string cannot be parsed.
    ''' </summary>
    Private Function GenerateConnection(ByVal cstring As String) As SqlConnection
        Try
            Return New SqlConnection(cstring)
        Catch ex As Exception
            WriteError(ex.ToString)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' The next id is the highest id in tblTransactionAC plus one, counting soft-deleted rows. A
    ''' top id of 41 gives 42, while an empty table or a failed query gives 1. With TOP 1 the view
    ''' holds at most one row, and Val turns a non-numeric id into 0.
    ''' </summary>
    Public Function TransactionNewId() As Long
        Dim dv_new_voucher_number As DataView = SQLtoDataView("SELECT TOP 1 id FROM tblTransactionAC" & " ORDER BY id DESC")
        If dv_new_voucher_number.Count > 0 Then
            Return Val(dv_new_voucher_number(dv_new_voucher_number.Count - 1).Item("id").ToString) + 1
        End If
        Return 1
    End Function

    Public Function PurchaseReturnNewID() As Long
        ' Same rule as TransactionNewId, applied to tblpurchasecomm_r; the methods below repeat it
        ' for their own tables.
        Dim res As DataView = SQLtoDataView("SELECT TOP 1 id FROM tblpurchasecomm_r ORDER BY id DESC")
        If res.Count > 0 Then
            Return Val(res(res.Count - 1).Item("id").ToString) + 1
        End If
        Return 1
    End Function

    Public Function SalePurchaseTranNewID() As Long
        Dim res As DataView = SQLtoDataView("SELECT TOP 1 id FROM tblSalePurchaseTran ORDER BY id DESC")
        If res.Count > 0 Then
            Return Val(res(res.Count - 1).Item("id").ToString) + 1
        End If
        Return 1
    End Function

    Function SaleDetailsNewId() As Long
        Dim res As DataView = SQLtoDataView("SELECT TOP 1 id FROM tblsaledetails ORDER BY id DESC")
        If res.Count > 0 Then
            Return Val(res(res.Count - 1).Item("id").ToString) + 1
        End If
        Return 1
    End Function

    Function PurchasDetailsNewId() As Long
        Dim res As DataView = SQLtoDataView("SELECT TOP 1 id FROM tblpurchasedetails ORDER BY id DESC")
        If res.Count > 0 Then
            Return Val(res(res.Count - 1).Item("id").ToString) + 1
        End If
        Return 1
    End Function
    Function PurchaseexpenceNewId() As Long
        Dim res As DataView = SQLtoDataView("SELECT TOP 1 id FROM tblpurchaseexpence ORDER BY id DESC")
        If res.Count > 0 Then
            Return Val(res(res.Count - 1).Item("id").ToString) + 1
        End If
        Return 1
    End Function

    '0 done
    '1 new
    '2 update
    '3 delete
    Public Function UpdateAccountClosingBalnce(ByVal Account_id As Double) As Integer
        Dim final_result As Integer = 0
        ' obalance, the balance the chart of accounts shows, is the live ledger rows' debits less credits.
        Dim cmd As SqlCommand = getConnectionCommand("UPDATE tblaccounts SET obalance=(SELECT Coalesce(Sum(Debit),0)-Coalesce(Sum(Credit),0) FROM tblTransactionAC WHERE AccID=@1 AND Coalesce(IsDeleted,0)=0) WHERE ID=@1")
        ' The single @1 parameter fills both occurrences in the SQL. For example, live rows with
        ' debit 100 and credit 30, plus a deleted debit of 50, give obalance 70. An account with
        ' no rows gets 0 through Coalesce.
        cmd.Parameters.AddWithValue("@1", Account_id)
        ' Runs in its own transaction through the Boolean overload, and a failure is only logged.
        ' The method returns final_result, which stays 0.
        ExecuteConnectionCommand(cmd)
        Return final_result

    End Function

    ''' <summary>
    ''' "new" inserts two rows with consecutive ids, and each row's DocNo holds the other row's id.
    ''' For example, with next id 42 the first row gets id 42 and DocNo 43, and the second gets id
    ''' 43 and DocNo 42. Both inserts share one transaction, so either both rows are written or
    ''' neither is; a failed insert returns 0.
    ''' </summary>
    Public Function Voucher(ByVal Type As String, ByVal EntryDate As DateTime, ByVal VoucherType As String, ByVal Reference As String, first As VoucherEntry, second As VoucherEntry) As Long
        Dim Invoice_Transaction As SqlTransaction
        Dim Invoice_Cmd_First = New SqlCommand
        Dim Invoice_Cmd_Second = New SqlCommand
        Dim TransactionID As Long = TransactionNewId()
        ' A Type other than new, update or delete writes nothing, yet the balances below are still
        ' rebuilt and the next free id is returned.
        If Type = "new" Then
            TransactionID = TransactionNewId()
            Dim InsertInvoice As String = "INSERT INTO tblTransactionAC(id,eDate,Type,DocNo,accID,payDesc,Debit,Credit,EntryGroup) VALUES(@1,@2,@3,@4,@5,@6,@7,@8,@9)"
            Try
                SelectedDataDB.Open()
                Invoice_Transaction = SelectedDataDB.BeginTransaction()
                ' Both commands take the transaction at construction, because SqlClient requires
                ' it for commands on a connection that has a pending local transaction.
                Invoice_Cmd_First = New SqlCommand(InsertInvoice, SelectedDataDB, Invoice_Transaction)
                Invoice_Cmd_Second = New SqlCommand(InsertInvoice, SelectedDataDB, Invoice_Transaction)

                Invoice_Cmd_First.Parameters.AddWithValue("@1", TransactionID)
                Invoice_Cmd_First.Parameters.AddWithValue("@2", EntryDate)
                Invoice_Cmd_First.Parameters.AddWithValue("@3", VoucherType)
                Invoice_Cmd_First.Parameters.AddWithValue("@4", TransactionID + 1)
                Invoice_Cmd_First.Parameters.AddWithValue("@5", first.Account_id)
                Invoice_Cmd_First.Parameters.AddWithValue("@6", first.Description)
                Invoice_Cmd_First.Parameters.AddWithValue("@7", first.Debit)
                Invoice_Cmd_First.Parameters.AddWithValue("@8", first.Credit)
                Invoice_Cmd_First.Parameters.AddWithValue("@9", Reference)

                Invoice_Cmd_Second.Parameters.AddWithValue("@1", TransactionID + 1)
                Invoice_Cmd_Second.Parameters.AddWithValue("@2", EntryDate)
                Invoice_Cmd_Second.Parameters.AddWithValue("@3", VoucherType)
                Invoice_Cmd_Second.Parameters.AddWithValue("@4", TransactionID)
                Invoice_Cmd_Second.Parameters.AddWithValue("@5", second.Account_id)
                Invoice_Cmd_Second.Parameters.AddWithValue("@6", second.Description)
                Invoice_Cmd_Second.Parameters.AddWithValue("@7", second.Debit)
                Invoice_Cmd_Second.Parameters.AddWithValue("@8", second.Credit)
                Invoice_Cmd_Second.Parameters.AddWithValue("@9", Reference)
                Invoice_Cmd_First.ExecuteNonQuery()
                Invoice_Cmd_Second.ExecuteNonQuery()
                Invoice_Transaction.Commit()
            Catch ex As Exception
                If Invoice_Transaction IsNot Nothing Then Invoice_Transaction.Rollback()
                TransactionID = 0
                WriteError("Error Voucher INSERT INTO : " & ex.Message)
            Finally
                Invoice_Cmd_First.Dispose()
                Invoice_Cmd_Second.Dispose()
                SelectedDataDB.Close()
            End Try
        End If
        If Type = "update" Then
            ' The row id is appended as text, so a VoucherEntry Id of 42 gives WHERE ID=42. Update
            ' rewrites the rows named by first.Id and second.Id and returns first.Id.
            Dim update_string As String = "UPDATE tblTransactionAC SET accID=@1, payDesc=@2, Debit=@3, Credit=@4 WHERE ID="
            TransactionID = first.Id
            Try
                SelectedDataDB.Open()
                Invoice_Transaction = SelectedDataDB.BeginTransaction()
                Invoice_Cmd_First = New SqlCommand(update_string & first.Id, SelectedDataDB, Invoice_Transaction)
                Invoice_Cmd_Second = New SqlCommand(update_string & second.Id, SelectedDataDB, Invoice_Transaction)

                Invoice_Cmd_First.Parameters.AddWithValue("@1", first.Account_id)
                Invoice_Cmd_First.Parameters.AddWithValue("@2", first.Description)
                Invoice_Cmd_First.Parameters.AddWithValue("@3", first.Debit)
                Invoice_Cmd_First.Parameters.AddWithValue("@4", first.Credit)

                Invoice_Cmd_Second.Parameters.AddWithValue("@1", second.Account_id)
                Invoice_Cmd_Second.Parameters.AddWithValue("@2", second.Description)
                Invoice_Cmd_Second.Parameters.AddWithValue("@3", second.Debit)
                Invoice_Cmd_Second.Parameters.AddWithValue("@4", second.Credit)

                Invoice_Cmd_First.ExecuteNonQuery()
                Invoice_Cmd_Second.ExecuteNonQuery()
                Invoice_Transaction.Commit()
            Catch ex As Exception
                If Invoice_Transaction IsNot Nothing Then Invoice_Transaction.Rollback()
                WriteError("Error Voucher UPDATE: " & ex.Message)
            Finally
                Invoice_Cmd_First.Dispose()
                Invoice_Cmd_Second.Dispose()
                SelectedDataDB.Close()
            End Try

        End If
        If Type = "delete" Then
            ' Delete only sets IsDeleted=1, a soft delete that UpdateAccountClosingBalnce leaves
            ' out of the balance. It returns first.Id.
            Dim update_string As String = "UPDATE tblTransactionAC SET IsDeleted=1 WHERE ID="
            TransactionID = first.Id
            Try
                SelectedDataDB.Open()
                Invoice_Transaction = SelectedDataDB.BeginTransaction()
                Invoice_Cmd_First = New SqlCommand(update_string & first.Id, SelectedDataDB, Invoice_Transaction)
                Invoice_Cmd_Second = New SqlCommand(update_string & second.Id, SelectedDataDB, Invoice_Transaction)
                Invoice_Cmd_First.ExecuteNonQuery()
                Invoice_Cmd_Second.ExecuteNonQuery()
                Invoice_Transaction.Commit()
            Catch ex As Exception
                If Invoice_Transaction IsNot Nothing Then Invoice_Transaction.Rollback()
                WriteError("Error Voucher UPDATE: " & ex.Message)
            Finally
                Invoice_Cmd_First.Dispose()
                Invoice_Cmd_Second.Dispose()
                SelectedDataDB.Close()
            End Try

        End If
        ' Balances are rebuilt after the transaction has ended, each in its own transaction, and
        ' also when the write failed, in which case they are recomputed from the rows as they
        ' stand.
        UpdateAccountClosingBalnce(first.Account_id)
        UpdateAccountClosingBalnce(second.Account_id)
        Return TransactionID
    End Function

    ''' <summary>
    ''' This posts a single row through the same insert as Voucher, so DocNo is still id + 1. It
    ''' returns the next free id for every Type, including update and delete, and 0 when the insert
    ''' fails. Converting that Long
    ''' to Integer throws OverflowException above Integer.MaxValue.
    ''' </summary>
    Public Function VoucherSingelEntry(ByVal Type As String, ByVal EntryDate As DateTime, ByVal VoucherType As String, ByVal Reference As String, first As VoucherEntry) As Integer

        Dim Invoice_Transaction As SqlTransaction
        Dim Invoice_Cmd_First = New SqlCommand
        Dim TransactionID As Long = TransactionNewId()
        If Type = "new" Then
            Dim InsertInvoice As String = "INSERT INTO tblTransactionAC(id,eDate,Type,DocNo,accID,payDesc,Debit,Credit,EntryGroup) VALUES(@1,@2,@3,@4,@5,@6,@7,@8,@9)"
            Try
                SelectedDataDB.Open()
                Invoice_Transaction = SelectedDataDB.BeginTransaction()
                Invoice_Cmd_First = New SqlCommand(InsertInvoice, SelectedDataDB, Invoice_Transaction)

                Invoice_Cmd_First.Parameters.AddWithValue("@1", TransactionID)
                Invoice_Cmd_First.Parameters.AddWithValue("@2", EntryDate)
                Invoice_Cmd_First.Parameters.AddWithValue("@3", VoucherType)
                Invoice_Cmd_First.Parameters.AddWithValue("@4", TransactionID + 1)
                Invoice_Cmd_First.Parameters.AddWithValue("@5", first.Account_id)
                Invoice_Cmd_First.Parameters.AddWithValue("@6", first.Description)
                Invoice_Cmd_First.Parameters.AddWithValue("@7", first.Debit)
                Invoice_Cmd_First.Parameters.AddWithValue("@8", first.Credit)
                Invoice_Cmd_First.Parameters.AddWithValue("@9", Reference)
                Invoice_Cmd_First.ExecuteNonQuery()
                Invoice_Transaction.Commit()
            Catch ex As Exception
                If Invoice_Transaction IsNot Nothing Then Invoice_Transaction.Rollback()
                TransactionID = 0
                WriteError("Error Voucher INSERT INTO : " & ex.Message)
            Finally
                Invoice_Cmd_First.Dispose()
                SelectedDataDB.Close()
            End Try
        End If
        ' Update and delete touch only the row first.Id and leave TransactionID unchanged.
        If Type = "update" Then
            Dim update_string As String = "UPDATE tblTransactionAC SET accID=@1, payDesc=@2, Debit=@3, Credit=@4 WHERE ID="
            Try
                SelectedDataDB.Open()
                Invoice_Transaction = SelectedDataDB.BeginTransaction()
                Invoice_Cmd_First = New SqlCommand(update_string & first.Id, SelectedDataDB, Invoice_Transaction)
                Invoice_Cmd_First.Parameters.AddWithValue("@1", first.Account_id)
                Invoice_Cmd_First.Parameters.AddWithValue("@2", first.Description)
                Invoice_Cmd_First.Parameters.AddWithValue("@3", first.Debit)
                Invoice_Cmd_First.Parameters.AddWithValue("@4", first.Credit)

                Invoice_Cmd_First.ExecuteNonQuery()
                Invoice_Transaction.Commit()
            Catch ex As Exception
                If Invoice_Transaction IsNot Nothing Then Invoice_Transaction.Rollback()
                WriteError("Error Voucher UPDATE: " & ex.Message)
            Finally
                Invoice_Cmd_First.Dispose()
                SelectedDataDB.Close()
            End Try
        End If
        If Type = "delete" Then
            Dim update_string As String = "UPDATE tblTransactionAC SET IsDeleted=1 WHERE ID="
            Try
                SelectedDataDB.Open()
                Invoice_Transaction = SelectedDataDB.BeginTransaction()
                Invoice_Cmd_First = New SqlCommand(update_string & first.Id, SelectedDataDB, Invoice_Transaction)
                Invoice_Cmd_First.ExecuteNonQuery()
                Invoice_Transaction.Commit()
            Catch ex As Exception
                If Invoice_Transaction IsNot Nothing Then Invoice_Transaction.Rollback()
                WriteError("Error Voucher UPDATE: " & ex.Message)
            Finally
                Invoice_Cmd_First.Dispose()
                SelectedDataDB.Close()
            End Try
        End If
        ' Only the one account named by first is rebuilt here.
        UpdateAccountClosingBalnce(first.Account_id)

        Return TransactionID
    End Function

    ''' <summary>
    ''' This creates the LocalDB instance "Galrelin" if ListInstances does not contain it. It
    ''' returns True only when the instance's major version is 15 or higher. The instance is kept
    ''' even when the check fails.
    ''' </summary>
    Public Function myInstance() As Boolean
        Dim new_instance_name As String = "Galrelin"
        Dim obj = New LocalDbApi.Instance
        Dim isFound = False
        Dim sources As IEnumerable(Of String) = obj.ListInstances()
        For Each item As String In sources
            If item = new_instance_name Then
                isFound = True
            End If
        Next
        If isFound = False Then
            obj.Create(new_instance_name)
        End If
        ' GetInstance runs after any Create, so a newly made instance goes through the same
        ' version check.
        Dim info As LocalDbApi.Models.Info = obj.GetInstance(new_instance_name)
        If info.Version.Major < 15 Then
            Return False
        Else
            Return True
        End If
    End Function


End Class
End Namespace
