Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO
Imports System.Xml
Imports MetroFramework.Forms
Imports galrelin.helper.dbcontroller
Imports galrelin.helper.http
Imports galrelin.helper.log
Imports Newtonsoft.Json
Imports C1.Win.C1FlexGrid.Classic
Imports AutoUpdaterDotNET
Imports MetroFramework
Imports MetroFramework.Components
Imports galrelin.helper.Reports
Imports galrelin.helper.spindly
Imports Notification.Wpf
Imports Notification.Wpf.Base
Imports Notification.Wpf.Classes

Namespace common
Public Module Common

    ''' <summary>
    ''' Runs WorkerDoWork on a background thread while a modal wait form covers win. The worker
    ''' starts before the form is shown, and ShowDialog blocks the caller until
    ''' MyDoWorkCompletedEventHandler closes that form, so the call returns only after the work has
    ''' finished.
    ''' </summary>
    Public Sub ShowWaitDialog(
         ByVal win As System.Windows.Forms.IWin32Window,
         ByVal WorkerDoWork As System.ComponentModel.DoWorkEventHandler)
        Dim BackgroundWorker As New System.ComponentModel.BackgroundWorker
        AddHandler BackgroundWorker.DoWork, WorkerDoWork
        AddHandler BackgroundWorker.RunWorkerCompleted,
            AddressOf MyDoWorkCompletedEventHandler
        BackgroundWorker.RunWorkerAsync()
        ' A fresh form is made on each call and stored in the shared field, so the completion
        ' handler closes the form from the most recent call.
        PrograssWaitForm = New frmPrograssWait
        PrograssWaitForm.ShowDialog(win)
    End Sub

    Public Delegate Sub MyDoWorkEventHandler(
      ByVal sender As Object, ByVal e As DoWorkEventArgs)
    Private PrograssWaitForm As frmPrograssWait = New frmPrograssWait
    ''' <summary>
    ''' Completion handler for every ShowWaitDialog worker. An exception thrown in DoWork arrives
    ''' here in e.Error and is only logged, so the caller of ShowWaitDialog never sees it.
    ''' </summary>
    Private Sub MyDoWorkCompletedEventHandler(
    sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then log.WriteError(e.Error.ToString)
        PrograssWaitForm.Close()
    End Sub

    Public _db As dbConnectionController
    ''' <summary>
    ''' Per-user roaming application-data folder with a forward-slash subfolder appended.
    ''' </summary>
    Public ReadOnly AppData As String =
        Environment.GetFolderPath(
            Environment.SpecialFolder.ApplicationData
            ) & "/Galrelin"
    Public WebViewTempDataFolder As String = Nothing

    Public BaseApplicationURL As String = UrlSetting("BaseApplicationURL", "https://galrelin.example")
    Public eKisanURL As String = UrlSetting("eKisanURL", "https://agri-market.example")

    Public database_path As String = Nothing

    Public user_path_id As String = Nothing
    Public user_databaselist_file_path As String = Nothing

    Public Theme As MetroFramework.MetroThemeStyle =
        MetroFramework.MetroThemeStyle.Light
    Public Style As MetroFramework.MetroColorStyle =
        MetroFramework.MetroColorStyle.Lime
    Public ThemeBackColor As Color = Color.YellowGreen

    ' Grid column alignment, as the C1 classic grid takes it in ColAlignment.
    Public Enum TextAlign
        leftAlign = AlignmentSettings.flexAlignLeftTop
        centreAlign = AlignmentSettings.flexAlignCenterTop
    End Enum

    ''' <summary>
    ''' Holds the database user picked for the session in _selected_db_user; all three fields are
    ''' kept as strings.
    ''' </summary>
    Public Structure db_user
        Public id As String
        Public username As String
        Public name As String
    End Structure
    Public _selected_db_user As db_user

    Public _midParent As New MetroForm
    Public EncryptDecrypt As New __3Des("ENCRYPTION_KEY_PLACEHOLDER")
    ''' <summary>
    ''' One day's market report, covering totals, cash figures and the DataTables behind each
    ''' section; fvMarketDailyReportDataToJson serializes all of it at once.
    ''' </summary>
    Public Structure fvMarketDailyReportData
        Dim firm As Integer
        Dim ref As String ' id + dbname 
        Dim dbid As String
        Dim dbname As String
        Dim edate As String
        Dim SaleCommText As String
        Dim NetSaleCommAmount As Double
        Dim NetSaleAmount As Double
        Dim SaleCommAmount As Double
        Dim SaleAmount As Double
        Dim TotalMarket As Double
        Dim TotalMarketLast As Double
        Dim AgraiMessages As Boolean

        Dim bAmt As Double
        Dim bNetAmt As Double
        Dim bCommAmt As Double
        Dim bCommReAmt As Double
        Dim bDeffAmt As Double
        Dim bRentAmt As Double
        Dim bPayAmt As Double
        Dim bEx1 As String
        Dim bEx2 As String
        Dim bEx3 As String
        Dim bEx4 As String
        Dim bEx1Amt As Double
        Dim bEx2Amt As Double
        Dim bEx3Amt As Double
        Dim bEx4Amt As Double
        Dim Recived As Double
        Dim Payments As Double
        Dim Expenses As Double
        Dim CashInHand As Double
        Dim CashInHandLastDay As Double

        Dim PriceList As DataTable
        Dim AgraiList As DataTable
        Dim NotProperRecoveryList As DataTable
        Dim CreditAccountList As DataTable
        Dim ActiveAccountList As DataTable


        Dim PuCommList As DataTable
        Dim PuRentList As DataTable
        Dim PuRateDefList As DataTable
        Dim PuEx1List As DataTable
        Dim PuEx2List As DataTable
        Dim PuEx3List As DataTable
        Dim PuEx4List As DataTable
        Dim CashAccountList As DataTable

        Dim BillsList As DataTable
        Dim PaymentsList As DataTable
        Dim RecivedList As DataTable
        Dim ExpenceList As DataTable

        Dim PaymentReminder As DataTable
        Dim AccountsDrCrList As DataTable
        Dim TodayNetSaleList As DataTable
        Dim UserActivityLog As DataTable
        Dim AccountsList As DataTable
    End Structure
    ''' <summary>
    ''' Parses an API reply into objResponse. On a JSON syntax error it logs both the exception and
    ''' the raw text; on a mapping error it logs only the exception. Either way it returns the empty
    ''' objResponse made above instead of throwing.
    ''' </summary>
    Public Function StringJsonResponse(result As String) As objResponse
        Dim apiresponse As New helper.http.objResponse
        Try
            Try
                apiresponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of objResponse)(result)
            Catch ex As Newtonsoft.Json.JsonReaderException
                log.WriteError(ex.ToString)
                log.WriteError(result)
            End Try
        Catch ex As Newtonsoft.Json.JsonSerializationException
            log.WriteError(ex.ToString)
        End Try
        Return apiresponse
    End Function
    ''' <summary>
    ''' Opens the reminder editor only for ids in 20000–29999, 50000–59999 or 60000–69999. For
    ''' example, 25000 shows the dialog, while 30000 returns False without any UI. It returns True
    ''' only when the dialog closes with OK.
    ''' </summary>
    Public Function DailyTaskReminderPopup(id As Integer, win As System.Windows.Forms.IWin32Window) As Boolean
        'Daily Task remake 20000 to 29999
        If (id >= 50000 And id <= 59999) Or (id >= 20000 And id <= 29999) Or (id >= 60000 And id <= 69999) Then
            Dim formPayment As New frmPaymentReminderAdd
            formPayment.loadId(id)
            If formPayment.ShowDialog(win) = DialogResult.OK Then
                Return True
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Reuses one PrinterSettings, setting each installed printer's name in turn until
    ''' IsDefaultPrinter is true. It returns an empty string when no printer is marked default.
    ''' </summary>
    Public Function GetDefaultPrinter() As String
        Dim settings As New PrinterSettings
        For Each PrinterName As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            settings.PrinterName = PrinterName
            If settings.IsDefaultPrinter Then
                Return PrinterName
            End If
        Next PrinterName
        Return String.Empty
    End Function

    ''' <summary>
    ''' Looks in the config folder relative to the current working directory. A missing file yields
    ''' an empty XmlDocument, so XPath queries on it find nothing and callers fall back to their
    ''' defaults.
    ''' </summary>
    Public Function loadXML(f As String) As XmlDocument
        If File.Exists("config/" & f) Then
            Dim doc As New XmlDocument
            doc.Load("config\" & f)
            Return doc
        End If
        Return New XmlDocument
    End Function

    ''' <summary>
    ''' An address from config\urls.dat (rows as in ConnectionString.dat); the code's own address is the default.
    ''' </summary>
    Public Function UrlSetting(name As String, default_value As String) As String
        ' Expects a file shaped like <network><row name="eKisanURL">address</row></network>. The
        ' first row whose name attribute matches supplies the text.
        Dim node As XmlNode = loadXML("urls.dat").SelectSingleNode("network/row[@name='" & name & "']")
        Return If(node Is Nothing, default_value, node.InnerText)
    End Function

    ''' <summary>
    ''' Builds a new manager on each call from the current Theme and Style fields, so later changes
    ''' to those fields affect only managers created afterwards.
    ''' </summary>
    Function StyleManager() As MetroStyleManager
        Dim mStyleManager As MetroStyleManager = New MetroFramework.Components.MetroStyleManager
        mStyleManager.Theme = Theme
        mStyleManager.Style = Style
        Return mStyleManager
    End Function

    ''' <summary>
    ''' A ref ending in % is matched with LIKE, and any other ref is matched exactly. The ref must
    ''' be non-empty, because Chars(Length - 1) throws on an empty string. Several matches are
    ''' trimmed, blanks are dropped, and the rest are joined with commas: rows "A", " ", "B" give
    ''' "A,B". No match returns default_value.
    ''' </summary>
    Function DefaultRefValue(ref As String, Optional default_value As String = "") As String
        Dim sSQL As String = "SELECT value FROM tblDefaultValue where ref "
        If ref.Chars(ref.Length - 1) = "%" Then
            sSQL &= " Like '" & ref.Replace("'", "''") & "'"
        Else
            sSQL &= " = '" & ref.Replace("'", "''") & "'"
        End If
        Dim dataRows As DataView = _db.SQLtoDataView(sSQL, Nothing)
        If dataRows.Count > 0 Then
            If (dataRows.Count > 1) Then
                Dim values As New List(Of String)
                For Each dr As DataRowView In dataRows
                    If Len(Trim(dr("value").ToString)) > 0 Then
                        values.Add(Trim(dr("value").ToString))
                    End If
                Next
                Dim ResultantString As String = String.Join(",", values)
                Return Trim(ResultantString)
            Else
                Return Trim(dataRows(0)("value").ToString)
            End If
        End If
        Return default_value
    End Function
    ''' <summary>
    ''' Builds SQL but does not run it. The lookup chooses UPDATE for an existing ref and INSERT for
    ''' a new one. Each statement ends in ";" and a carriage return so callers can concatenate
    ''' several into one batch. The N prefix keeps Unicode values intact.
    ''' </summary>
    Function DefaultRefPreparedStatement(ref As String, value As String) As String
        Dim result As String = ""
        Dim sqlComm As New SqlCommand
        Dim dataRows As DataView = _db.SQLtoDataView("SELECT * FROM tblDefaultValue where ref='" & Replace(ref, "'", "''") & "'", Nothing)
        If (dataRows.Count > 0) Then
            result = "UPDATE tblDefaultValue SET value=N'" & Replace(Trim(value), "'", "''") & "' where ref='" & Replace(Trim(ref), "'", "''") & "';" + vbCr
        Else
            result = "INSERT INTO tblDefaultValue(ref,value) VALUES('" & Replace(Trim(ref), "'", "''") & "',N'" & Replace(Trim(value), "'", "''") & "');" + vbCr
        End If

        Return result
    End Function
    Public Function getTitleList() As AutoCompleteStringCollection
        Dim AutoCompleteList As New AutoCompleteStringCollection
        ' The recursive CTE peels one space-separated word off each title per step, carrying the
        ' rest in String until it is empty. "Ali Raza Traders" yields "Ali", "Raza" and "Traders",
        ' and DISTINCT removes words that repeat across accounts.
        Dim dataRows As DataView = _db.SQLtoDataView("WITH tmp(id,AcTitle,String) AS ( SELECT id, LEFT(AcTitle, CHARINDEX(' ', AcTitle + ' ') - 1), STUFF(AcTitle, 1, CHARINDEX(' ', AcTitle + ' '), '') FROM tblaccounts" &
                                                    " UNION all" &
                                                    " SELECT id, LEFT(AcTitle, CHARINDEX(' ', AcTitle + ' ') - 1), STUFF(AcTitle, 1, CHARINDEX(' ', AcTitle + ' '), '') FROM tmp WHERE String > '')" &
                                                    " SELECT distinct AcTitle FROM tmp", Nothing)
        For Each dr As DataRowView In dataRows
            AutoCompleteList.Add(dr("AcTitle").ToString)
        Next
        Return AutoCompleteList
    End Function
    ''' <summary>
    ''' Returns a path only; no file is created. The date and time parts are not zero-padded, so the
    ''' name is only as unique as the current second, and two calls within one second get the same
    ''' path.
    ''' </summary>
    Public Function NewPDF() As String
        Dim FolderPath As String = Application.StartupPath() & "\temp\"
        Dim FileName As String = Now.Day.ToString & Now.Month.ToString & Now.Year.ToString & Now.Hour.ToString & Now.Minute.ToString & Now.Second.ToString & ".pdf"
        If Not IO.Directory.Exists(FolderPath) Then
            IO.Directory.CreateDirectory(FolderPath)
        End If
        Return FolderPath & FileName
    End Function
    ''' <summary>
    ''' Saves the table to config\&lt;ref&gt;.dat under the startup folder, or to ref itself as a
    ''' full path when default_path is False. The True argument is writeHierarchy, so related child
    ''' tables are written too. The same table is returned to the caller.
    ''' </summary>
    Public Function xmlTableWrite(ref As String, dt As DataTable, Optional default_path As Boolean = True) As DataTable
        Dim path As String = Nothing
        If (default_path) Then
            path = Application.StartupPath & "\config\" & ref & ".dat"
        Else
            path = ref
        End If
        dt.WriteXml(path, True)
        Return dt
    End Function
    ''' <summary>
    ''' Reads the file with the same path rule as xmlTableWrite and returns the first table of the
    ''' loaded DataSet. A missing file gives a new DataTable with no columns.
    ''' </summary>
    Public Function xmlTableLoad(ref As String, Optional default_path As Boolean = True) As DataTable
        Dim ds As DataSet = New DataSet()
        Dim path As String = Nothing
        If (default_path) Then
            path = Application.StartupPath & "\config\" & ref & ".dat"
        Else
            path = ref
        End If

        If File.Exists(path) Then
            ds.ReadXml(path)
            Dim dt As DataTable = ds.Tables(0)
            Return dt
        End If
        Return New DataTable
    End Function
    ''' <summary>
    ''' Reloads AccountDefinition.dat on every call and matches FilterKey against tag without regard
    ''' to case. When several rows match, the last row's ValueKey column wins; no match returns "".
    ''' </summary>
    Public Function AccountTypeParameter(tag As String, Optional FilterKey As String = "tag", Optional ValueKey As String = "qry1") As String
        Dim result As String = ""

        Dim dt As DataTable = xmlTableLoad("AccountDefinition")
        dt.CaseSensitive = False
        Dim dr As DataView = New DataView(dt)
        dr.RowFilter = FilterKey & "='" & tag & "'"
        For Each row As DataRowView In dr
            result = row(ValueKey)
        Next
        Return result
    End Function
    ''' <summary>
    ''' An empty character array makes Split break on any whitespace. "cash bank" becomes "(q1) OR
    ''' (q2)", where each q is the qry1 fragment looked up for that tag. Null or empty input returns
    ''' Nothing, which callers treat as "no filter".
    ''' </summary>
    Public Function AccountListTypeFilter(ListType As String) As String
        ' Split the ListType string into individual tags
        If Not String.IsNullOrEmpty(ListType) Then
            Dim results As New List(Of String)

            ' Split the input string by spaces and process each part
            For Each tag As String In ListType.Split(New Char() {}, StringSplitOptions.RemoveEmptyEntries)
                results.Add(AccountTypeParameter(tag))
            Next

            ' Join the results with "OR" and enclose each result in parentheses
            Return "(" & String.Join(") OR (", results.ToArray()) & ")"
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Same as the four-argument overload, but the balance text goes to a throwaway label that is
    ''' never shown.
    ''' </summary>
    Public Sub FlexGridPickAccount(ByVal ax As C1FlexGridClassic,
                                   ListType As String,
                                   Optional oType As Integer = 0)
        FlexGridPickAccount(ax, ListType, oType, New Label)
    End Sub

    ''' <summary>
    ''' Validates the account id typed into column 0 of the current grid row against QryAccounts,
    ''' narrowed by the ListType filter. A zero or non-numeric id leaves the row untouched. An
    ''' unknown id, or one outside the filter, clears the title cells; a found id fills in the ID
    ''' and title and shows the balance.
    ''' </summary>
    Public Sub FlexGridPickAccount(ByVal ax As C1FlexGridClassic,
                                   ListType As String,
                                   oType As Integer,
                                   ByVal label As Label)
        Try
            If ax.Parent.Parent.Name.ToString.Contains("frmDailySale") Then
                'Bill and selected id has not group deny 
            End If
        Catch ex As Exception

        End Try


        If Val(ax.TextMatrix(ax.Row, 0)) <= 0 Then Exit Sub
        Dim fts As String = AccountListTypeFilter(ListType)
        Dim sSQL As String = "SELECT * FROM QryAccounts where ID=" & Val(ax.TextMatrix(ax.Row, 0)) & IIf(Len(fts) > 0, " AND (" & fts & ")", "")
        Dim dataRows As DataView = _db.SQLtoDataView(sSQL, Nothing)
        Dim i As Integer = 0
        If dataRows.Count <= 0 Then
            ax.TextMatrix(ax.Row, 0) = Nothing
            ax.TextMatrix(ax.Row, 1) = Nothing
            If oType > 0 Then
                ax.TextMatrix(ax.Row, 2) = Nothing
            End If
        Else
            Dim access As Boolean = True
            Try
                ' This check runs only when the grid sits two levels inside a frmDailySale form
                ' and the account has Type2 "1". Any exception here, such as a missing parent,
                ' skips the check rather than stopping the pick.
                If ax.Parent.Parent.Name.ToString.Contains("frmDailySale") And
                    dataRows(i)("Type2").ToString = "1" Then
                    Dim resultbox As DialogResult = MetroMessageBox.Show(_midParent,
                                      "یہ کھاتہ اگرائی فہرست میں شامل نہیں ہے ۔" & vbNewLine & "پروگرام ایڈمن سے رابط کریں۔" & vbNewLine & "شکریہ",
                                      "اجازت نہیں",
                                      MessageBoxButtons.OK,
                                      MessageBoxIcon.Error)
                    If resultbox = DialogResult.OK Then
                        ax.TextMatrix(ax.Row, 0) = Nothing
                        ax.TextMatrix(ax.Row, 1) = Nothing
                        If oType > 0 Then
                            ax.TextMatrix(ax.Row, 2) = Nothing
                        End If
                        ax.Focus()
                        Exit Sub
                    End If
                End If
            Catch ex As Exception

            End Try


            ax.TextMatrix(ax.Row, 0) = dataRows(i)("ID").ToString
            ax.TextMatrix(ax.Row, 1) = dataRows(i)("AcTitle").ToString
            ' A null balance becomes 0. A non-negative balance gets the first label and a negative
            ' one gets the second, with the sign kept: -250 shows as the second label followed by
            ' -250.
            Dim cBalance As Double = IIf(IsDBNull(dataRows(i)("cBalance")), Nothing, dataRows(i)("cBalance").ToString)
            Dim mess As String = IIf(cBalance >= 0, "جمع" & cBalance, "بنام" & cBalance)
            label.Text = mess
            ' Only oType 1 writes the balance into the grid, as text in column 2 and as a number
            ' in column 5. Other positive oType values just clear column 2 when no account is
            ' found.
            If oType = 1 Then
                ax.TextMatrix(ax.Row, 2) = mess
                ax.TextMatrix(ax.Row, 5) = cBalance
            End If
        End If
    End Sub

    Public Structure StructureItem
        ''' <summary>اس پیش کا آئیڈی</summary>
        Public ID As Double
        ''' <summary>اس پیش کا نام</summary>
        Public pTitle As String
        ''' <summary>اس پیش کی گِٹھیوں کی تعداد</summary>
        Public Packing As String
        ''' <summary>اس پیش کا گروپ</summary>
        Public pGroup As String
        ''' <summary>اس پیش کی کمیشن کی قسم</summary>
        Public CommType As String
        ''' <summary>اس پیش پر خرید ھدامل کی رقم</summary>
        Public PurcComm As String
        ''' <summary>اس پیش پر فروخت ھدامل کی رقم</summary>
        Public SaleComm As String
        ''' <summary>اس پیش پر کمیشن رقم بمطابق "فیصد/روپیہ"</summary>
        Public PAmountType As String
        ''' <summary>اس پیش پر کمیشن رقم بمطابق "فیصد/روپیہ"</summary>
        Public SAmountType As String
        ''' <summary>اس پیش کا اخراج</summary>
        Public Dexp As String
        Public ScommType As Boolean
        Public ScommNet As String
        Public ScommCr As String
        ''' <summary>اس پیش پر اضافی فیس ، پیش فی کس</summary>
        Public smarketfee As Double
    End Structure

    ''' <summary>
    ''' Looks up the product id in column 0 of the current row. A zero or non-numeric id returns
    ''' CurrentItem unchanged. An unknown id clears both cells and returns an all-default item. A
    ''' found id shows "title، packing" in column 1 and copies the product's columns into the
    ''' returned item.
    ''' </summary>
    Public Function FlexGridPickItem(ByVal ax As C1FlexGridClassic,
                                  CurrentItem As StructureItem) As StructureItem

        If Val(ax.TextMatrix(ax.Row, 0)) <= 0 Then Return CurrentItem
        Dim sSQL As String = "SELECT * FROM tblproducts where ID=" & Val(ax.TextMatrix(ax.Row, 0))
        Dim dataRows As DataView = _db.SQLtoDataView(sSQL, Nothing)
        Dim i As Integer = 0
        If dataRows.Count <= 0 Then
            ax.TextMatrix(ax.Row, 0) = Nothing
            ax.TextMatrix(ax.Row, 1) = Nothing
            CurrentItem = Nothing
        Else
            ax.TextMatrix(ax.Row, 0) = dataRows(i)("ID").ToString
            ax.TextMatrix(ax.Row, 1) = dataRows(i)("pTitle").ToString & "، " & dataRows(i)("Packing").ToString
            CurrentItem.ID = dataRows(i)("ID").ToString
            CurrentItem.pTitle = dataRows(i)("pTitle").ToString
            CurrentItem.Packing = dataRows(i)("Packing").ToString
            CurrentItem.pGroup = dataRows(i)("pGroup").ToString
            CurrentItem.CommType = dataRows(i)("CommType").ToString
            CurrentItem.PurcComm = dataRows(i)("PurcComm").ToString
            CurrentItem.SaleComm = dataRows(i)("SaleComm").ToString
            CurrentItem.PAmountType = dataRows(i)("PAmountType").ToString
            CurrentItem.SAmountType = dataRows(i)("SAmountType").ToString
            CurrentItem.Dexp = dataRows(i)("Dexp").ToString
            CurrentItem.ScommType = dataRows(i)("ScommType").ToString
            CurrentItem.ScommNet = dataRows(i)("ScommNet").ToString
            CurrentItem.ScommCr = dataRows(i)("ScommCr").ToString
            ' A null market fee becomes 0 instead of failing the numeric conversion.
            CurrentItem.smarketfee = Val(IIf(IsDBNull(dataRows(i)("smarketfee")), 0, dataRows(i)("smarketfee").ToString))
        End If
        Return CurrentItem
    End Function


    ''' <summary>
    ''' Drops the fraction first, then moves to a multiple of |value|: a positive value rounds up
    ''' and a negative value rounds down. For 1234.7 with 50, Fix gives 1234 and Mod gives 34, so
    ''' the result is 1234 + 50 - 34 = 1250; with -50 it is 1234 - 34 = 1200. An exact multiple and
    ''' a value of 0 both return the truncated amount.
    ''' </summary>
    Public Function AmountRoundUpDown(amount As Double, value As Integer) As Double
        amount = Fix(amount)
        If value = 0 Then Return amount
        Dim nIsNegative As Boolean = If(value < 0, True, False)
        If nIsNegative Then
            value = Math.Abs(value)
            amount -= IIf((amount Mod value) <> 0,
                          (amount Mod value),
                          0)
        Else
            amount += IIf((amount Mod value) <> 0,
                          value,
                          0) - (amount Mod value)
        End If
        Return amount
    End Function
    ''' <summary>
    ''' Copies the file into memory so the file handle is released when the Using block ends. The
    ''' MemoryStream is left open because GDI+ reads from it for the life of the Image. A missing
    ''' file yields a 1×1 bitmap.
    ''' </summary>
    Public Function SafeImageFromFile(ByVal path As String) As Image
        If File.Exists(path) Then
            Using fs As New System.IO.FileStream(
                path,
                System.IO.FileMode.Open,
                System.IO.FileAccess.Read
            )
                Dim ms As New System.IO.MemoryStream()
                fs.CopyTo(ms)
                Dim result As Image = System.Drawing.Image.FromStream(ms)
                Return result
            End Using
        End If
        Return New Bitmap(1, 1)
    End Function
    ''' <summary>
    ''' Shows a non-blocking popup and always returns True. Because VB's = treats Nothing and "" as
    ''' equal, an empty file argument also selects the default image, and an empty title produces no
    ''' title. The image is loaded only if the file exists, and the Disposed handler releases it
    ''' with the popup.
    ''' </summary>
    Function Alert(title As String, body As String, Optional file As String = Nothing) As Boolean
        Dim showPopup As New NotifyUI
        If file = Nothing Then
            file = "DataSet\\data01.dat"
        End If
        Dim imagePath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, file)
        ImageFromFile(showPopup.PictureBox1.Image, imagePath, True)
        Dim popupImage As Image = showPopup.PictureBox1.Image
        AddHandler showPopup.Disposed, Sub()
                                           If popupImage IsNot Nothing Then
                                               popupImage.Dispose()
                                           End If
                                       End Sub
        showPopup.Title.Text = If(title = Nothing, Nothing, title & " - ")
        showPopup.Message.Text = body
        showPopup.Show()
        Return True
    End Function

    ''' <summary>
    ''' Same inputs as Alert, but shown through a WPF notification manager that auto-closes after 15
    ''' seconds or on click. The title uses the 24-point right-aligned settings and the message uses
    ''' the 20-point ones.
    ''' </summary>
    Function Alert1(title As String, body As String, Optional file As String = Nothing) As Boolean
        Dim notificationManager As NotificationManager = New NotificationManager(Nothing)

        Dim content = New NotificationContent()
        Dim TextBody As New TextContentSettings()
        Dim TextTitle As New TextContentSettings()
        TextBody.FontFamily = New System.Windows.Media.FontFamily("Jameel Noori Nastaleeq")
        TextBody.FontSize = 24
        TextBody.HorizontalAlignment = System.Windows.HorizontalAlignment.Right
        TextBody.TextAlignment = System.Windows.TextAlignment.Right
        TextBody.VerticalTextAlignment = System.Windows.VerticalAlignment.Center
        TextTitle.FontFamily = New System.Windows.Media.FontFamily("Jameel Noori Nastaleeq")
        TextTitle.FontSize = 20
        TextTitle.HorizontalAlignment = System.Windows.HorizontalAlignment.Stretch
        TextTitle.TextAlignment = System.Windows.TextAlignment.Right
        TextTitle.VerticalTextAlignment = System.Windows.VerticalAlignment.Center

        content.TitleTextSettings = TextBody
        content.MessageTextSettings = TextTitle
        content.Title = If(title = Nothing, Nothing, title & " - ")
        content.Message = body
        content.Type = NotificationType.Information
        content.CloseOnClick = True

        If (file = Nothing) Then
            file = "DataSet\\data01.dat"
        End If
        Dim p As New NotificationImage

        Dim image As New System.Windows.Media.Imaging.BitmapImage(
            New System.Uri(
            System.IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, file)
            )
        )
        p.Source = image
        p.Position = 2
        content.Image = p
        notificationManager.Show(content, "", New Nullable(Of TimeSpan)(TimeSpan.FromSeconds(15)), Nothing, Nothing, True, True)
        Return True
    End Function

    ''' <summary>
    ''' Replaces img only when the file exists; otherwise the caller's image is kept. Full paths go
    ''' through SafeImageFromFile, which leaves no file lock. Names under the icons folder use
    ''' Image.FromFile, which keeps the file locked until the image is disposed.
    ''' </summary>
    Sub ImageFromFile(ByRef img As Image, ByVal ref As String, Optional full_path As Boolean = False)
        If full_path Then
            If File.Exists(ref) Then
                img = SafeImageFromFile(ref)
            End If
        Else
            If File.Exists("icons\" & ref) Then
                img = System.Drawing.Image.FromFile("icons\" & ref)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Forces a mandatory update: the skip and remind-later buttons are hidden, and the feed is
    ''' read from update/appcast.xml under BaseApplicationURL.
    ''' </summary>
    Sub UpdateSoftware(Optional action As String = "")
        AutoUpdater.ShowSkipButton = False
        AutoUpdater.ShowRemindLaterButton = False
        AutoUpdater.Mandatory = True
        AutoUpdater.UpdateMode = Mode.Forced
        AutoUpdater.AppTitle = "حساب کتاب"
        AutoUpdater.Start(BaseApplicationURL & "/update/appcast.xml")
    End Sub
    ''' <summary>
    ''' Turns a contact array into plain text by string removal. [{"name":"A",
    ''' "phone":"1"},{"name":"B", "phone":"2"}] loses its quotes, ", phone", "name:" and the outer
    ''' brackets, is split on "}", and yields "A:1" and "B:2". Each line is followed by a newline,
    ''' or by a comma when singlelise is True, including the last line. Any exception is swallowed
    ''' and whatever was built so far is returned.
    ''' </summary>
    Public Function FormateContactJsonMultiLine(json As String, Optional singlelise As Boolean = False) As String
        Dim result As String = Nothing
        Try
            Dim lines() As String = json.Replace("""", "").Replace(", phone", "").Replace("name:", "").Replace("}]", "").Replace("[{", "").Split("}")
            For Each nameno As String In lines
                result &= nameno.Replace(",{", "") & IIf(singlelise, " ، ", vbNewLine)
            Next
        Catch ex As Exception

        End Try
        Return result
    End Function
    ''' <summary>
    ''' Serializes every field of the report, including its DataTables, which Json.NET writes as
    ''' arrays of row objects.
    ''' </summary>
    Public Function fvMarketDailyReportDataToJson(dt As fvMarketDailyReportData) As String
        Return JsonConvert.SerializeObject(dt)
    End Function

    ''' <summary>
    ''' DayOfWeek.ToString gives the English enum name whatever the culture, so every parsed date
    ''' matches one case. Text that cannot be parsed as a date makes CDate throw.
    ''' </summary>
    Public Function UrduDayName(dd As String) As String
        Dim myDate As Date = CDate("#" & dd & "#")
        Dim dayInUrdu As String = ""
        Select Case myDate.DayOfWeek.ToString.ToLower
            Case "sunday"
                dayInUrdu = "اِتوار"
            Case "monday"
                dayInUrdu = "سوموار"
            Case "tuesday"
                dayInUrdu = "منگل"
            Case "wednesday"
                dayInUrdu = "بدھ"
            Case "thursday"
                dayInUrdu = "جمعرات"
            Case "friday"
                dayInUrdu = "جمعہ"
            Case "saturday"
                dayInUrdu = "ہفتہ"
        End Select
        Return dayInUrdu
    End Function
    ''' <summary>
    ''' One converter instance shared by the whole application.
    ''' </summary>
    Public UrduConversion As RomanUrduConversion = New RomanUrduConversion

    Public re_genrate_summray_data_activation_code = "GENERATE"
    Public dbselection_endyear_activation_code = "YEAREND21"
    Public dbselection_sql_browser_activation_code = "SQL21"
End Module
End Namespace
