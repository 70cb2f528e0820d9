Imports C1.Win.C1FlexGrid

''' <summary>
''' Checks whether a ref_no already exists in tblladan and proposes the next numeric id. The
''' constructor that takes an ID marks a check as pending, and Check_New_ID queries tblladan and
''' records the outcome in idStatus. isAlive and isNewID read that state, and isAlive stays true
''' until Check_New_ID has finished. NewID and LoadData_in_DataView do not touch that state.
''' </summary>
Public Class ladanThreads
    Private newDB = New SqlClient.SqlConnection
    Private dbConString As String = _db.getConnection().ConnectionString
    Private ladan_id As String
    Private Structure idStatus_Structure
        Public checking As Boolean
        Public isNewID As Boolean
    End Structure
    ''' <summary>
    ''' checking is true while a result is pending; isNewID is true once the ID is found to be
    ''' absent.
    ''' </summary>
    Private idStatus As idStatus_Structure = New idStatus_Structure
    Public Sub New()
    End Sub
    Public Sub New(ladan_id As String)
        Me.ladan_id = ladan_id
        idStatus.checking = True
        idStatus.isNewID = False
    End Sub
    Public Sub Check_New_ID()
        idStatus.checking = True
        idStatus.isNewID = False
        newDB.ConnectionString = dbConString

        Dim _dataView As New DataView
        ' Single quotes are doubled so the ID stays inside the SQL string literal.
        Dim sql As String = "SELECT * FROM tblladan where ref_no='" & Replace(ladan_id, "'", "''") & "';"
        _dataView = _db.SQLtoDataView(sql)
        Dim iniTime As Date = Date.Now

        ' A matching row means the ID is already taken.
        If _dataView.Count > 0 Then
            idStatus.checking = False
            idStatus.isNewID = False
            Exit Sub
        End If

        idStatus.checking = False
        idStatus.isNewID = True
    End Sub

    Public Function isAlive() As Boolean
        Return idStatus.checking
    End Function

    Public Function isNewID() As Boolean
        Return idStatus.isNewID
    End Function

    ''' <summary>
    ''' Runs the query on this object's own connection with an eight-minute timeout and closes the
    ''' connection after the fill; SQL errors are logged.
    ''' </summary>
    Private Function LoadData_in_DataView(ByVal sql As String) As DataView
        Dim _DataSet = New DataSet
        Dim _dataAdapter = New SqlClient.SqlDataAdapter
        _dataAdapter.SelectCommand = New SqlClient.SqlCommand(sql, newDB)
        _dataAdapter.SelectCommand.CommandTimeout = 8 * 60
        Try
            newDB.open()
            _dataAdapter.Fill(_DataSet)
            _dataAdapter.Dispose()
            newDB.close()
        Catch ex As SqlClient.SqlException

            helper.log.WriteError("DataView Load Error " & ex.Message)
        End Try
        Return New DataView(_DataSet.Tables(0))
    End Function

    ''' <summary>
    ''' Takes the last row of tblladan ordered by id and adds 1, so 57 becomes 58; an empty table
    ''' gives 1.
    ''' </summary>
    Public Function NewID() As Integer
        newDB.ConnectionString = dbConString
        Dim _dataView As New DataView
        Dim sql As String = "SELECT * FROM tblladan Order By id;"
        _dataView = _db.SQLtoDataView(sql)
        Dim _generatedID As Integer = 1
        If _dataView.Count > 0 Then
            _generatedID = Val(_dataView(_dataView.Count - 1)("id").ToString) + 1
        End If
        Return _generatedID
    End Function
End Class
