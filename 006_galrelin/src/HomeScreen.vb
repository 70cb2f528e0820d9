' Drives the home screen form: it labels and wires menu buttons from the HomeScreen.dat XML, loads
' images for the buttons and pictures, and shows two web banners for the selected firm. Each XML
' MenuItem picks a button by id and supplies its caption and the name of a DynamicMenu method,
' which a click then invokes by reflection. The two WebView2 controls get their environments
' asynchronously, and only then does BackgroundWorker1 set their addresses; Timer1 repeats that
' later. Timer2 enables all eighteen buttons at its first tick and then stops itself.
Imports System.Xml
Imports System.Reflection
Imports galrelin.helper
Imports galrelin.helper.common
Imports MetroFramework
Imports System.Windows.Forms.AxHost
Imports System.Windows.Forms

Public Class HomeScreen

    Private _file As String = Nothing

    Private Sub HomeScreen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Marking Alt+X as handled stops the form's default processing of that key combination.
        If e.KeyCode = Keys.X AndAlso e.Modifiers = Keys.Alt Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Reapplies the shared theme and style each time the form regains focus, so changes made to
    ''' Common elsewhere show up here.
    ''' </summary>
    Private Sub HomeScreen_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Me.Theme = Common.Theme
        Me.Style = Common.Style
    End Sub

    Private Sub HomeScreen_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Theme = Common.Theme
        Me.Style = Common.Style

        ' The default menu is applied first and the firm-type menu second, so for any id listed in
        ' both, the firm's Text and Tag overwrite the default ones. For example, a firm type "X"
        ' reads "Screen/X/MenuItem".
        LoadDynamicButton("Screen/Default/MenuItem")
        LoadDynamicButton("Screen/" & MyModule.selected_firm.type & "/MenuItem")

        '############## IMAGE ###############
        With MetroButton1
            Common.ImageFromFile(.BackgroundImage, "Buttons_01.png", False)
        End With

        With MetroButton2
            Common.ImageFromFile(.BackgroundImage, "Buttons_02.png", False)
        End With

        With MetroButton3
            Common.ImageFromFile(.BackgroundImage, "Buttons_03.png", False)
        End With

        With MetroButton4
            Common.ImageFromFile(.BackgroundImage, "Buttons_04.png", False)
        End With

        With MetroButton5
            Common.ImageFromFile(.BackgroundImage, "Buttons_05.png", False)
        End With

        With MetroButton6
            Common.ImageFromFile(.BackgroundImage, "Buttons_06.png", False)
        End With

        With MetroButton7
            Common.ImageFromFile(.BackgroundImage, "Buttons_07.png", False)
        End With

        With MetroButton8
            Common.ImageFromFile(.BackgroundImage, "Buttons_08.png", False)
        End With

        With MetroButton9
            Common.ImageFromFile(.BackgroundImage, "Buttons_09.png", False)
        End With

        With MetroButton10
            Common.ImageFromFile(.BackgroundImage, "Buttons_10.png", False)
        End With

        With MetroButton11
            Common.ImageFromFile(.BackgroundImage, "Buttons_11.png", False)
        End With

        With MetroButton12
            Common.ImageFromFile(.BackgroundImage, "Buttons_12.png", False)
        End With

        With MetroButton13
            Common.ImageFromFile(.BackgroundImage, "Buttons_13.png", False)
        End With

        With MetroButton14
            Common.ImageFromFile(.BackgroundImage, "Buttons_14.png", False)
        End With

        With MetroButton15
            Common.ImageFromFile(.BackgroundImage, "Buttons_15.png", False)
        End With

        With MetroButton16
            Common.ImageFromFile(.BackgroundImage, "Buttons_16.png", False)
        End With

        With MetroButton17
            Common.ImageFromFile(.BackgroundImage, "Buttons_17.png", False)
        End With

        With MetroButton18
            Common.ImageFromFile(.BackgroundImage, "Buttons_18.png", False)
        End With

        With PictureBox1
            Common.ImageFromFile(.Image, "allahname.gif", False)
        End With
        With PictureBox2
            Common.ImageFromFile(.Image, "allahname.gif", False)
        End With

        ' Button 18 is not reached through getButton, which is where buttons 1 to 17 get this
        ' color, so it is set here.
        MetroButton18.BackColor = Common.ThemeBackColor

        WebView21.Dock = DockStyle.Fill
        WebView22.Dock = DockStyle.Fill
        ' These calls start the environment setup without waiting, so Load returns while both
        ' views are still initializing.
        Dim web1 = InitializeCoreWebView2Async21()
        Dim web2 = InitializeCoreWebView2Async22()


        ' This loads the banners once both views have their environment, as a Source set before
        ' that starts a view with the default one; after that, Timer1 reloads them every 300000 ms,
        ' which is five minutes.
        Task.WhenAll(web1, web2).ContinueWith(Sub(t) BackgroundWorker1.RunWorkerAsync(), TaskScheduler.FromCurrentSynchronizationContext())
        Timer1.Enabled = True

        ' Timer2 runs only once: its tick handler switches itself off.
        Timer2.Enabled = True

    End Sub

    Private Sub MetroButton18_Click(sender As Object, e As EventArgs) Handles MetroButton18.Click
        ' Closes the MDI parent window rather than just this child form.
        Me.MdiParent.Close()
    End Sub

    Private Sub WebView21_NavigationCompleted(sender As Object, e As Microsoft.Web.WebView2.Core.CoreWebView2NavigationCompletedEventArgs) Handles WebView21.NavigationCompleted
        ' Runs after every navigation, including each timed reload, so the banner body never shows
        ' scrollbars.
        WebView21.ExecuteScriptAsync("document.querySelector('body').style.overflow='hidden'")

    End Sub
    Private Sub WebView22_NavigationCompleted(sender As Object, e As Microsoft.Web.WebView2.Core.CoreWebView2NavigationCompletedEventArgs) Handles WebView22.NavigationCompleted
        WebView22.ExecuteScriptAsync("document.querySelector('body').style.overflow='hidden'")

    End Sub

    ''' <summary>
    ''' The type argument is an XPath evaluated against the whole document. Each matching node
    ''' without an id attribute is skipped, and Name and OnClick are applied independently of each
    ''' other.
    ''' </summary>
    Private Sub LoadDynamicButton(type As String)
        Dim doc As New XmlDocument
        doc = Common.loadXML("HomeScreen.dat")
        Dim menus As XmlNodeList = doc.SelectNodes(type)

        For i As Integer = 0 To menus.Count - 1
            Dim m As XmlNode = menus.Item(i)
            If m.Attributes IsNot Nothing Then
                If m.Attributes("id") IsNot Nothing Then
                    ' Val reads only the leading numeric part, so "3" gives 3, and a non-numeric
                    ' id gives 0, which matches no case in getButton.
                    Dim xid As Integer = Val(m.Attributes("id").Value)
                    Dim btnmenu As MetroFramework.Controls.MetroButton = getButton(xid)
                    If m.Attributes("Name") IsNot Nothing Then
                        Dim val As String = m.Attributes("Name").Value
                        ' An "@" marks a line break in the caption: "Sales@Report" becomes "Sales"
                        ' and "Report" on two lines.
                        If val.Contains("@") Then
                            val = String.Join(Environment.NewLine, val.Split("@"))
                        End If
                        btnmenu.Text = val

                    End If

                    If m.Attributes("OnClick") IsNot Nothing Then
                        ' The Tag carries the DynamicMenu method name, which DynamicButtonHandler
                        ' reads at click time.
                        btnmenu.Tag = m.Attributes("OnClick").Value
                        AddHandler btnmenu.Click, AddressOf DynamicButtonHandler
                    End If

                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Looks up the public method named in the button's Tag on DynamicMenu and invokes it on
    ''' MyModule.DynamicMenuSubController, passing the button caption as the only argument.
    ''' </summary>
    Private Sub DynamicButtonHandler(ByVal sender As Object, ByVal e As EventArgs)
        Dim btn As MetroFramework.Controls.MetroButton
        btn = DirectCast(sender, MetroFramework.Controls.MetroButton)
        Try
            ' An empty Tag means no action. If no method of that name exists, GetMethod returns
            ' Nothing and the Invoke call raises NullReferenceException, which is logged below.
            If btn.Tag.ToString.Length > 0 Then
                Dim type As Type = GetType(DynamicMenu)
                Dim method_name As Object = btn.Tag.ToString
                Dim m As MethodInfo = type.GetMethod(method_name)
                m.Invoke(MyModule.DynamicMenuSubController, {btn.Text})
            End If
        Catch ex As NullReferenceException
            log.WriteError(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Maps ids 1 to 17 to the matching form button. Any other id returns the freshly created
    ''' button, which is not on the form, so text or handlers set on it are never seen. The returned
    ''' button also gets the theme background color.
    ''' </summary>
    Private Function getButton(id As String) As MetroFramework.Controls.MetroButton
        Dim btn As New MetroFramework.Controls.MetroButton
        Select Case id
            Case 1
                btn = MetroButton1
            Case 2
                btn = MetroButton2
            Case 3
                btn = MetroButton3
            Case 4
                btn = MetroButton4
            Case 5
                btn = MetroButton5
            Case 6
                btn = MetroButton6
            Case 7
                btn = MetroButton7
            Case 8
                btn = MetroButton8
            Case 9
                btn = MetroButton9
            Case 10
                btn = MetroButton10
            Case 11
                btn = MetroButton11
            Case 12
                btn = MetroButton12
            Case 13
                btn = MetroButton13
            Case 14
                btn = MetroButton14
            Case 15
                btn = MetroButton15
            Case 16
                btn = MetroButton16
            Case 17
                btn = MetroButton17
        End Select
        btn.BackColor = Common.ThemeBackColor
        Return btn
    End Function

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' RunWorkerAsync throws if the worker is still running, so a tick that arrives while a
        ' reload is in progress is skipped.
        If Not BackgroundWorker1.IsBusy Then
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The connectivity check runs on the worker thread. The WebView controls, however, belong
        ' to the UI thread, so the updates are marshalled there through Invoke. With no
        ' connection, the banners keep their current content.
        If MyModule.IsInternetConnected() Then
            Me.Invoke(Sub()
                          ' Each banner address combines the base URL, a banner path and the
                          ' selected firm's id, so switching firms changes what is shown.
                          WebView21.Source = New Uri(Common.BaseApplicationURL & "/homescreen1/" & MyModule.selected_firm.id)
                          WebView22.Source = New Uri(Common.BaseApplicationURL & "/homescreen2/" & MyModule.selected_firm.id)
                          If WebView21 IsNot Nothing Then
                              ' Refresh reloads the page even when Source has not changed, which
                              ' is the case on every timed reload after the first one.
                              WebView21.Refresh()
                          End If
                          If WebView22 IsNot Nothing Then
                              WebView22.Refresh()
                          End If
                      End Sub)

        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        MetroButton1.Enabled = True
        MetroButton2.Enabled = True
        MetroButton3.Enabled = True
        MetroButton4.Enabled = True
        MetroButton5.Enabled = True
        MetroButton6.Enabled = True
        MetroButton7.Enabled = True
        MetroButton8.Enabled = True
        MetroButton9.Enabled = True
        MetroButton10.Enabled = True
        MetroButton11.Enabled = True
        MetroButton12.Enabled = True
        MetroButton13.Enabled = True
        MetroButton14.Enabled = True
        MetroButton15.Enabled = True
        MetroButton16.Enabled = True
        MetroButton17.Enabled = True
        MetroButton18.Enabled = True
        Timer2.Enabled = False
    End Sub

    ''' <summary>
    ''' By default, it creates a WebView2 environment whose user data lives under the temp folder in
    ''' a subfolder named after the executing assembly. It then binds WebView21 to that environment.
    ''' Only this variant records the folder in Common.WebViewTempDataFolder.
    ''' </summary>
    Private Async Function InitializeCoreWebView2Async21(Optional userDataFolder As String = "") As Task
        Dim options As Microsoft.Web.WebView2.Core.CoreWebView2EnvironmentOptions = Nothing
        Dim env As Microsoft.Web.WebView2.Core.CoreWebView2Environment = Nothing
        If String.IsNullOrEmpty(userDataFolder) Then
            userDataFolder = IO.Path.Combine(IO.Path.GetTempPath(), System.Reflection.Assembly.GetExecutingAssembly().GetName().Name)
        End If
        Common.WebViewTempDataFolder = userDataFolder
        env = Await Microsoft.Web.WebView2.Core.CoreWebView2Environment.CreateAsync(Nothing, userDataFolder, options)
        Await WebView21.EnsureCoreWebView2Async(env)
    End Function
    ''' <summary>
    ''' Resolves the same default user data folder as the first view, so both banners share one data
    ''' folder. It then binds WebView22 to that environment.
    ''' </summary>
    Private Async Function InitializeCoreWebView2Async22(Optional userDataFolder As String = "") As Task
        Dim options As Microsoft.Web.WebView2.Core.CoreWebView2EnvironmentOptions = Nothing
        Dim env As Microsoft.Web.WebView2.Core.CoreWebView2Environment = Nothing
        If String.IsNullOrEmpty(userDataFolder) Then
            userDataFolder = IO.Path.Combine(IO.Path.GetTempPath(), System.Reflection.Assembly.GetExecutingAssembly().GetName().Name)
        End If
        env = Await Microsoft.Web.WebView2.Core.CoreWebView2Environment.CreateAsync(Nothing, userDataFolder, options)
        Await WebView22.EnsureCoreWebView2Async(env)
    End Function

End Class
