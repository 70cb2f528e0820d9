' Stand-in for LocalDbApi: LocalDB instance names kept in a text file, an instance's version read from the SQL Server stand-in.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Linq
Imports System.Xml

Namespace LocalDbApi

    Public Class Instance
        Private Shared ReadOnly ListFile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "LocalDbApi", "instances.txt")

        Public Function ListInstances() As IEnumerable(Of String)
            If Not File.Exists(ListFile) Then
                Return New List(Of String)
            End If
            Return File.ReadAllLines(ListFile).Where(Function(line) line.Trim() <> "").ToList()
        End Function

        Public Sub Create(ByVal name As String)
            If ListInstances().Contains(name, StringComparer.OrdinalIgnoreCase) Then
                Return
            End If
            Directory.CreateDirectory(Path.GetDirectoryName(ListFile))
            File.AppendAllLines(ListFile, {name})
        End Sub

        ''' <summary>
        ''' Every instance is served by the server in the localdb row of
        ''' config\ConnectionString.dat (current directory); its version is the server's.
        ''' </summary>
        Public Function GetInstance(ByVal name As String) As Models.Info
            Dim doc As New XmlDocument
            doc.Load(Path.Combine("config", "ConnectionString.dat"))
            Dim dataSource As String = doc.SelectSingleNode("network/row[@name='localdb']").InnerText.Trim()
            Using conn As New SqlConnection("Data Source=" & dataSource & ";Initial Catalog=master;Integrated Security=True")
                conn.Open()
                Using cmd As New SqlCommand("SELECT SERVERPROPERTY('ProductVersion')", conn)
                    Dim info As New Models.Info
                    info.Version = New Version(Convert.ToString(cmd.ExecuteScalar()).Trim())
                    Return info
                End Using
            End Using
        End Function
    End Class

End Namespace

Namespace LocalDbApi.Models

    Public Class Info
        Public Property Version As Version
    End Class

End Namespace
