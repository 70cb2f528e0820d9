' Plain value record for one database's identity, connection credentials, type and status, all
' strings.
Namespace Objects
Structure DataBaseInfo
    Public id As String
    Public name As String
    Public ref As String
    Public db_host As String
    Public db_user As String
    Public db_pass As String
    Public type As String
    Public status As String
End Structure
End Namespace
