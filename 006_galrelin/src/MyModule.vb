' Holds the application's shared state (database controller, selected firm, user, defaults,
' working date) and its entry point, along with small helpers used across forms. main first looks
' for an earlier instance of the same executable, then loads the saved defaults. If the saved data
' directory exists, main sets the database path and colour theme and shows StartForm; otherwise it
' shows frm_DataDirectory. If an instance is already running, it brings that one to the front
' instead. The theme number kept in the AppData ".style" file is shared by setAppColorTheme and
' FormLogo.
Imports System.IO.Compression
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices
Imports System.Runtime.Remoting
Imports Microsoft.VisualBasic.ApplicationServices
Imports MetroFramework
Imports galrelin.accounts
Imports galrelin.accounts.infrastructure


Module MyModule
    Public DynamicMenuSubController As New DynamicMenu
    ''' <summary>
    ''' Set once when the module is first initialised, so it keeps the start-up day for as long as
    ''' the process runs.
    ''' </summary>
    Public working_date As String = Now.Date.ToString("yyyy-MM-dd")
    ''' <summary>
    ''' Sizes are passed as Integer to match the 32-bit signature; FlushMemoery picks this or the
    ''' Long overload from Environment.Is64BitProcess.
    ''' </summary>
    <DllImport("KERNEL32.DLL", EntryPoint:="SetProcessWorkingSetSize", SetLastError:=True, CallingConvention:=CallingConvention.StdCall)>
    Friend Function SetProcessWorkingSetSize32Bit(ByVal pProcess As IntPtr, ByVal dwMinimumWorkingSetSize As Integer, ByVal dwMaximumWorkingSetSize As Integer) As Boolean
    End Function

    <DllImport("KERNEL32.DLL", EntryPoint:="SetProcessWorkingSetSize", SetLastError:=True, CallingConvention:=CallingConvention.StdCall)>
    Friend Function SetProcessWorkingSetSize64Bit(ByVal pProcess As IntPtr, ByVal dwMinimumWorkingSetSize As Long, ByVal dwMaximumWorkingSetSize As Long) As Boolean
    End Function

    Public db As New helper.dbcontroller.dbConnectionController
    ''' <summary>
    ''' Matches on the main module's full file path as well as the process name, so an unrelated
    ''' executable with the same name is not counted.
    ''' </summary>
    Public Function PrevInstance() As Process
        Dim currentProcess As Process = Process.GetCurrentProcess()
        Dim prevProcess As Process
        Dim found As Process = Nothing
        For Each prevProcess In Process.GetProcessesByName(currentProcess.ProcessName)
            ' Only the first match is kept; later matches are ignored.
            If found Is Nothing AndAlso (prevProcess.Id <> currentProcess.Id) Then
                If (prevProcess.MainModule.FileName = currentProcess.MainModule.FileName) Then
                    found = prevProcess
                End If
            End If
            ' Every Process object except the returned one is disposed here, so the caller owns
            ' the one it gets back. Returns Nothing when no other instance is found.
            If prevProcess IsNot found Then prevProcess.Dispose()
        Next prevProcess
        currentProcess.Dispose()
        Return found
    End Function
    Public Client_Size As Drawing.Size
    Public selected_firm As New helper.Objects.Firm
    Public current_user_object As New helper.Objects.User
    Public default_object As New helper.Objects.DefaultObject
    Public selected_db_user As New helper.common.Common.db_user
    ''' <summary>
    ''' last backup days count
    ''' </summary>
    Public last_backup_days_count As Long = 0
    Public _contact As String = "علی احمد:03000000001" + vbCrLf + "حسن رضا:03000000002"

    <STAThread>
    Public Sub main()
        Dim prev As Process = PrevInstance()
        default_object = default_object.LoadObject()
        ' Both conditions must hold; an empty or missing data path sends the user to
        ' frm_DataDirectory to choose one.
        If (Len(default_object.Data_path) > 0 And IO.Directory.Exists(default_object.Data_path)) Then
            helper.common.Common.database_path = default_object.Data_path
            ' The database path and theme must be set before StartForm runs, because they are
            ' shared state the forms read.
            setAppColorTheme()
            If prev Is Nothing Then
                Application.Run(StartForm)
            Else
                ' Activates the running instance by process id instead of starting a second
                ' message loop.
                AppActivate(prev.Id)
            End If

        Else
            If prev Is Nothing Then
                Application.Run(New frm_DataDirectory())
            Else
                AppActivate(prev.Id)
            End If

        End If
    End Sub
    Public StartForm As New frm_Start
    Public Function IsInternetConnected() As Boolean
        Using ping As New Ping
        helper.log.log.WriteError("check server.example server...")
        Try
            ' Any reply status other than Success returns False. The host comes from the
            ' "PingHost" setting, with a built-in fallback.
            Return ping.Send(helper.common.Common.UrlSetting("PingHost", "server.example")).Status = IPStatus.Success
        Catch ex As PingException
            helper.log.log.WriteError(ex.ToString())
            Return False
        End Try
        End Using
    End Function
    ''' <summary>
    ''' img is replaced only when config\logo.dat exists and the style number is 4 to 14; otherwise
    ''' the caller's image is left unchanged. For example, a ".style" file containing "9" selects
    ''' l9. With no ".style" file, 6 is used.
    ''' </summary>
    Public Sub FormLogo(ByRef img As Image)
        Dim file_number As Integer = 6
        If IO.File.Exists("config\logo.dat") Then
            If (IO.File.Exists(helper.common.Common.AppData & "\.style")) Then
                file_number = My.Computer.FileSystem.ReadAllText(helper.common.Common.AppData & "\.style")
            End If
            Select Case file_number
                Case 4
                    img = My.Resources.l4
                Case 5
                    img = My.Resources.l5
                Case 6
                    img = My.Resources.l6
                Case 7
                    img = My.Resources.l7
                Case 8
                    img = My.Resources.l8
                Case 9
                    img = My.Resources.l9
                Case 10
                    img = My.Resources.l10
                Case 11
                    img = My.Resources.l11
                Case 12
                    img = My.Resources.l12
                Case 13
                    img = My.Resources.l13
                Case 14
                    img = My.Resources.l14
            End Select
        End If
    End Sub
    ''' <summary>
    ''' TimeSpan.Days truncates, so 36 hours since last_seen gives 1. A last_seen in the future
    ''' gives a negative count.
    ''' </summary>
    Public Function ApplicationWithoutInternetRunning() As Integer
        Dim datetimeSerialized = current_user_object.last_seen
        Dim lastOpenApplication As Date = CDate(datetimeSerialized)
        Dim currentDateTime As Date = DateTime.Now
        Dim Days = currentDateTime - lastOpenApplication
        Return Days.Days
    End Function
    ''' <summary>
    ''' Waiting for finalizers after the collection lets finalized objects release memory before the
    ''' working set is trimmed. Passing -1 for both sizes asks Windows to trim the working set.
    ''' </summary>
    Public Sub FlushMemoery()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        If (Environment.OSVersion.Platform = PlatformID.Win32NT) Then
            If (Environment.Is64BitProcess) Then
                SetProcessWorkingSetSize64Bit(Process.GetCurrentProcess().Handle, -1, -1)
            Else
                SetProcessWorkingSetSize32Bit(Process.GetCurrentProcess().Handle, -1, -1)
            End If
            helper.log.log.WriteError("clear memeory ")
        End If
        If (Environment.Is64BitProcess) Then
            helper.log.log.WriteError("64-bit process")
        Else
            helper.log.log.WriteError("32-bit process")
        End If
    End Sub
    ''' <summary>
    ''' Reads the whole file into memory before encoding it.
    ''' </summary>
    Public Function ConvertFileToBase64(ByVal fileName As String) As String
        Dim img_byte() = System.IO.File.ReadAllBytes(fileName)
        Return Convert.ToBase64String(img_byte)
    End Function
    ''' <summary>
    ''' The stored number is cast directly to MetroColorStyle. When no ".style" file exists, 6 is
    ''' written for later runs, but this run keeps Lime.
    ''' </summary>
    Public Sub setAppColorTheme()
        Dim file_number As Integer
        Dim intittlize As MetroColorStyle = MetroColorStyle.Lime
        If IO.File.Exists(helper.common.Common.AppData & "\.style") Then
            file_number = CInt(My.Computer.FileSystem.ReadAllText(helper.common.Common.AppData & "\.style"))
            intittlize = file_number
        Else
            My.Computer.FileSystem.WriteAllText(helper.common.Common.AppData & "\.style", 6, False)

        End If
        ' Style is always published, but ThemeBackColor is set only for the colours listed below;
        ' any other style value leaves it as it was.
        helper.common.Common.Style = intittlize

        Select Case intittlize
            Case MetroColorStyle.Blue
                helper.common.Common.ThemeBackColor = MetroColors.Blue
            Case MetroColorStyle.Green
                helper.common.Common.ThemeBackColor = MetroColors.Green
            Case MetroColorStyle.Lime
                helper.common.Common.ThemeBackColor = MetroColors.Lime
            Case MetroColorStyle.Teal
                helper.common.Common.ThemeBackColor = MetroColors.Teal
            Case MetroColorStyle.Orange
                helper.common.Common.ThemeBackColor = MetroColors.Orange
            Case MetroColorStyle.Brown
                helper.common.Common.ThemeBackColor = MetroColors.Brown
            Case MetroColorStyle.Pink
                helper.common.Common.ThemeBackColor = MetroColors.Pink
            Case MetroColorStyle.Magenta

                helper.common.Common.ThemeBackColor = MetroColors.Magenta
            Case MetroColorStyle.Purple

                helper.common.Common.ThemeBackColor = MetroColors.Purple
            Case MetroColorStyle.Red
                helper.common.Common.ThemeBackColor = MetroColors.Red
            Case MetroColorStyle.Yellow
                helper.common.Common.ThemeBackColor = MetroColors.Yellow

        End Select
    End Sub
    ''' <summary>
    ''' ref must be non-empty, because its last character is indexed. A trailing "%" switches the
    ''' lookup to a LIKE match; single quotes are doubled before being placed in the SQL.
    ''' </summary>
    Function DefaultRefValue(ref As String, Optional default_value As String = "") As String
        Dim sql As String = "SELECT value FROM tblDefaultValue where ref "
        If ref(ref.Length - 1) = "%" Then
            sql += " Like '" + ref.Replace("'", "''") + "'"
        Else
            sql += " = '" + ref.Replace("'", "''") + "'"
        End If
        Dim array As DataView = db.SQLtoDataView(sql, Nothing)
        If (array.Count > 0) Then
            ' With several rows, trimmed non-blank values are joined by commas; for example "a ",
            ' "" and "b" give "a,b".
            If array.Count > 1 Then
                Dim concatStrings = New List(Of String)
                For Each val As DataRowView In array
                    If Len(Trim(val.Item("value").ToString())) > 0 Then
                        concatStrings.Add(Trim(val.Item("value").ToString()))

                    End If

                Next
                Dim concatenatedString As String = String.Join(",", concatStrings)
                Return Trim(concatenatedString)
            Else
                Return Trim(array(0).Item("value").ToString())
            End If

        Else
            ' No matching row returns default_value unchanged.
            Return default_value
        End If


    End Function

End Module
