' Keeps one cached login record (id, username, password, data path and a status message) in the
' file UserCache.dat under common.Common.AppData. LoadObject turns the file's text back into an
' object and recovers the password, and SaveObject does the reverse. When either one hits an
' IOException, it calls CreateFolderAndFile, which makes the folder and seeds the file by saving a
' blank object. The message property reports the outcome: it keeps the first-run default when the
' file was missing and is replaced when the file could not be decoded.
Imports Newtonsoft.Json
Imports galrelin.helper.common
Imports galrelin.helper.log

Namespace Objects
Public Class DefaultObject
    Public Property Id As String = ""
    Public Property Username As String = ""
    Public Property Password As String = ""
    Public Property Data_path As String = ""
    Public Property message As String = "پروگرام پہلی دفعہ چلایا گیا ہے۔" & vbNewLine & "ڈرائیو کا بتائیں جہاں ڈیٹا محفوظ کرنا ہے اور اپنے لاگ ان کا اندراج کریں"

    ''' <summary>
    ''' Private field, so JSON serialization skips it. Each instance builds it from
    ''' common.Common.AppData.
    ''' </summary>
    Private ReadOnly AppDataCacheFile As String = common.Common.AppData + "\UserCache.dat"

    ''' <summary>
    ''' Serializes the public properties, so Password appears as it is held in memory, which is the
    ''' plain text after LoadObject.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return JsonConvert.SerializeObject(Me)
    End Function


    Public Function LoadObject() As DefaultObject
        Dim object_from_file As New DefaultObject
        ' Set only by decode or parse failures. A missing file (IOException) leaves it False, so
        ' that path keeps the first-run message.
        Dim got_an_error = False
        Try

            Dim base64text As String = My.Computer.FileSystem.ReadAllText(AppDataCacheFile)

            ' If the Base64 step fails, parsing "{}" still gives a DefaultObject with default
            ' values.
            Dim converted_text = "{}"
            Try
                converted_text = System.Text.Encoding.UTF8.GetString(System.Convert.FromBase64String(base64text))
            Catch ex As FormatException
                got_an_error = True
            End Try

            Try
                object_from_file = JsonConvert.DeserializeObject(Of DefaultObject)(converted_text)
            Catch ex As JsonException
                got_an_error = True
            End Try
            ' An empty file decodes to empty text, and DeserializeObject returns Nothing for empty
            ' text, so it lands here.
            If object_from_file Is Nothing Then
                object_from_file = New DefaultObject
                got_an_error = True
            End If
            ' SaveObject keeps the password protected for this Windows user; one saved before that,
            ' or that does not unprotect, stays as it was read.
            Try
                object_from_file.Password = System.Text.Encoding.UTF8.GetString(System.Security.Cryptography.ProtectedData.Unprotect(Convert.FromBase64String(object_from_file.Password), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is System.Security.Cryptography.CryptographicException
            End Try

        Catch ex As IO.IOException
            CreateFolderAndFile()
        End Try

        ' The corrupt-file message replaces whatever message was loaded or defaulted.
        If got_an_error Then
            object_from_file.message = "آپ کی ڈیٹا فائیل خراب ہو گئی ہے۔" & vbNewLine & "ڈرائیو کا بتائیں جہاں ڈیٹا فائیل موجود ہے اور اپنے لاگ ان کا اندراج کریں"
        End If

        Return object_from_file
    End Function

    Public Function SaveObject(my_object As DefaultObject) As Boolean
        ' Only an IOException on write yields False. Exceptions from serialization or Protect
        ' reach the caller.
        Dim saved = True
        ' The file holds Base64 of the object's UTF-8 JSON, which LoadObject reverses, with the
        ' password protected for this Windows user in place of its text.
        Dim json = Newtonsoft.Json.Linq.JObject.FromObject(my_object)
        json("Password") = Convert.ToBase64String(System.Security.Cryptography.ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(my_object.Password), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
        Dim text = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(json.ToString(Formatting.None)))
        Try
            ' False overwrites the file rather than appending to it.
            My.Computer.FileSystem.WriteAllText(AppDataCacheFile, text, False)
        Catch ex As IO.IOException
            CreateFolderAndFile()
            saved = False
        End Try
        Return saved
    End Function

    ''' <summary>
    ''' Always returns True. Failures are only logged.
    ''' </summary>
    Private Function CreateFolderAndFile() As Boolean
        Try

            If Not IO.Directory.Exists(common.Common.AppData) Then
                IO.Directory.CreateDirectory(common.Common.AppData)
            End If

            If Not IO.File.Exists(AppDataCacheFile) Then
                ' The seeded blank object loads back later with empty fields, the first-run
                ' message and no error flag.
                SaveObject(New DefaultObject)
            End If


        Catch ex As Exception
            log.log.WriteError(ex.ToString())
        End Try


        Return True
    End Function

End Class
End Namespace
