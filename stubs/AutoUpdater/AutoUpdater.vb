' Stand-in for AutoUpdater.NET: reads an XML appcast in the background and offers a newer version in a message box.
Imports System.Net
Imports System.Reflection
Imports System.Threading
Imports System.Xml

Namespace AutoUpdaterDotNET

    Public Enum Mode
        Forced
    End Enum

    Public Class AutoUpdater
        Public Shared Property ShowSkipButton As Boolean = True
        Public Shared Property ShowRemindLaterButton As Boolean = True
        Public Shared Property Mandatory As Boolean = False
        Public Shared Property UpdateMode As Mode
        Public Shared Property AppTitle As String

        ''' <summary>
        ''' Reads &lt;item&gt;&lt;version/&gt;&lt;url/&gt;&lt;/item&gt; from the appcast. When its version is newer than the
        ''' running program's, the update is offered (OK only when Mandatory) and an accepted offer
        ''' opens the url. When the appcast cannot be read nothing is shown.
        ''' </summary>
        Public Shared Sub Start(ByVal appCast As String)
            Dim entry As Assembly = Assembly.GetEntryAssembly()
            Dim installed As Version = If(entry Is Nothing, New Version(0, 0), entry.GetName().Version)
            Dim title As String = If(String.IsNullOrEmpty(AppTitle), If(entry Is Nothing, "", entry.GetName().Name), AppTitle)
            Dim worker As New Thread(Sub() CheckForUpdate(appCast, installed, title))
            worker.IsBackground = True
            worker.Start()
        End Sub

        Private Shared Sub CheckForUpdate(ByVal appCast As String, ByVal installed As Version, ByVal title As String)
            Dim latest As Version
            Dim downloadUrl As String
            Try
                Dim doc As New XmlDocument
                Using client As New WebClient
                    client.Encoding = System.Text.Encoding.UTF8
                    doc.LoadXml(client.DownloadString(appCast))
                End Using
                Dim item As XmlNode = doc.SelectSingleNode("//item")
                latest = New Version(item.SelectSingleNode("version").InnerText.Trim())
                downloadUrl = item.SelectSingleNode("url").InnerText.Trim()
            Catch ex As Exception
                Return
            End Try
            If latest <= installed Then
                Return
            End If

            Dim offer As String = "Version " & latest.ToString() & " of " & title & " is available (installed: " & installed.ToString() & ")." & vbCrLf & If(Mandatory, "Press OK to download it.", "Download it now?")
            Dim answer As DialogResult = MessageBox.Show(offer, title, If(Mandatory, MessageBoxButtons.OK, MessageBoxButtons.YesNo), MessageBoxIcon.Information)
            If answer = DialogResult.OK OrElse answer = DialogResult.Yes Then
                Try
                    Diagnostics.Process.Start(downloadUrl)
                Catch ex As Exception
                End Try
            End If
        End Sub
    End Class

End Namespace
