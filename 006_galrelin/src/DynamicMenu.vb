' Opens the child windows of a MetroFramework main form, with one public method per menu action
' that takes the window caption as its argument. Most methods keep one instance per window in a
' field. If that instance is live, it is brought to the front; otherwise a new one is made. Either
' way it is then parented to the main form, captioned and shown. Many methods first build a
' common.Permission keyed by their own method name and return quietly when it refuses. The sales
' and purchase report methods instead show a fresh modal dialog and dispose it on return. Only the
' three-argument constructor hands the database controller and main form to the module-level
' fields and sets the size used for manually sized windows.
Imports System.Reflection
Imports MetroFramework.Forms
Imports galrelin.helper
Imports galrelin.helper.common.Common

Imports system.Windows.Forms
Imports System.Drawing 'needed for the size type 

''' <summary>
''' All tracking state lives in instance fields, so the one-copy-per-window rule holds only within a
''' single DynamicMenu. Opening the same window through a second DynamicMenu object creates a second
''' copy.
''' </summary>
Public Class DynamicMenu


    ''' <summary>
    ''' Each WithEvents field holds at most one live form of its kind. A method reuses the form
    ''' while it is not disposed and replaces it with a new one once the user has closed it, because
    ''' closing a non-modal form disposes it.
    ''' </summary>
    Private WithEvents _frmchartofac As accounts.frmAccounts
    Private WithEvents _openAccount As accounts.frmAccountsOpeingBalance
    Private WithEvents _frm_adaigi As accounts.frmMultiTran_Payment
    Private WithEvents _frm_wasooli As accounts.frmMultiTran_Recived
    Private WithEvents _frmRecivedVouchers As accounts.frmVouchers
    ''' <summary>
    ''' These fields share the frmVouchers type but are kept apart so that receipt, payment,
    ''' general, expense, wages and credit/debit note vouchers each get their own window. Each
    ''' window keeps its own account-list and caption settings.
    ''' </summary>
    Private WithEvents _frmPaymentVouchers As accounts.frmVouchers
    Private WithEvents _frmGeneralVouchers As accounts.frmVouchers
    Private WithEvents _frmExpenceVouchers As accounts.frmVouchers
    Private WithEvents _frmWagesVouchers As accounts.frmVouchers
    Private WithEvents _frmCrDrNoteVouchers As accounts.frmVouchers

    Private WithEvents _frmAccountTranaction As accounts.frmAccountTran
    Private WithEvents _frmPaymentReminderCalendar As accounts.frmPaymentReminderCalendar

    Private WithEvents _frmitems As helper.frmItem

    ''' <summary>
    ''' These fields back windows that open without a permission check (user, website) or with one
    ''' (settings). The reuse pattern is the same for all of them.
    ''' </summary>
    Private WithEvents _frmSettings As frm_settings
    Private WithEvents _frmWebsite As Website
    Private WithEvents _frmUser As frm_User
    Private WithEvents _frmsales As fvmarket.frmDailySale
    Private WithEvents _frmmalbikri As fvmarket.frmSaleAsSupply_bAmount
    Private WithEvents _frmcomisionwapsi As fvmarket.frmPurchaseCommReturn
    Private WithEvents _frmkhareed As fvmarket.frmPurchaseView
    Private WithEvents _frm_groupsaledetail As fvmarket.frmGroupSaleDetails
    Private WithEvents _frmgaraiee As fvmarket.frm_rpt_DailySaleSummary
    ''' <summary>
    ''' The report fields in this group are filled with a new instance on every call and shown
    ''' modally. After the call returns, the field still points to a disposed form.
    ''' </summary>
    Private WithEvents _frmfarokht_by_kk As fvmarket.frm_rpt_SaleCustomer
    Private WithEvents _frmfarokhtbyasia As fvmarket.frm_rpt_SaleProduct
    Private WithEvents _frmfarokht_by_date As fvmarket.frm_rpt_SaleDatetoDate
    Private WithEvents _frmfarokht_by_fk As fvmarket.frm_rpt_SaleVender

    Private WithEvents _frmkhareed_fk_byad_bnm As fvmarket.frmVenderAccountList
    Private WithEvents _frm_customernotreceived As fvmarket.frmCustomerListNotRecived

    Private WithEvents _frmkhareedbill As fvmarket.frm_rpt_PurchaseBillDetails
    Private WithEvents _frmkhareedbyfk As fvmarket.frm_rpt_PurchaseVender
    Private WithEvents _frmkhareedbyasia As fvmarket.frm_rpt_PurchaseProduct
    Private WithEvents _frmkhareedbydate As fvmarket.frm_rpt_PurchaseDatetoDate
    Private WithEvents _frm_faharist_seasonal As fvmarket.frmActiveVenderList
    Private WithEvents _frm_rpt_DailyReport As fvmarket.frm_rpt_DailyReport

    ''' <summary>
    ''' The inventory, cash-flow and cold-store fields below back windows that are placed and sized
    ''' by hand from _window_size instead of being docked.
    ''' </summary>
    Private WithEvents _frmladankhareed As inventory.frm_Purchase
    Private WithEvents _frmdailycashflow As general.frmDailyCashFlow

    'coldstore variables
    Private WithEvents _frm_stock_transfer As coldstore.frmStockTransfer
    ''' <summary>
    ''' The cold-store forms are opened without any permission check, unlike most account and market
    ''' windows.
    ''' </summary>
    Private WithEvents _frm_stock_out As coldstore.frmStockOut
    Private WithEvents _frm_cold_item As coldstore.frmItem
    Private WithEvents _frm_stock_in As coldstore.frmStockIn
    Private WithEvents _frm_all_customer_detail As coldstore.frmCustomerDetail


    ''' <summary>
    ''' This throwaway MetroForm is kept only by the parameterless constructor. The other
    ''' constructors replace it with the real main form, which is then the parent for every child
    ''' window and the target of _exit.
    ''' </summary>
    Private _mdi As New MetroForm
    ''' <summary>
    ''' Assigned only by the three-argument constructor. _formeKisan reads _db.selected_firm.id, so
    ''' that method needs an instance built that way, or it fails with a null reference.
    ''' </summary>
    Private _db As helper.dbcontroller.dbConnectionController
    ''' <summary>
    ''' Stays at Size(0, 0) until the three-argument constructor or setWindowSize sets it. Windows
    ''' sized from it would then get zero width and height.
    ''' </summary>
    Dim _window_size As System.Drawing.Size
    Dim current_frm_title As Windows.Forms.Label

    ''' <summary>
    ''' Sets only the main form. _db and the module-level fields stay as they were, and the window
    ''' size stays zero until setWindowSize is called.
    ''' </summary>
    Public Sub New(ByVal mdi As MetroForm)
        _mdi = mdi
    End Sub
    ''' <summary>
    ''' Only later opens use the new size. The reuse path also re-applies _window_size, so calling
    ''' an already-open inventory or cold-store window again resizes it to the latest value.
    ''' </summary>
    Public Sub setWindowSize(ByVal window_size As System.Drawing.Size)
        _window_size = window_size
    End Sub
    ''' <summary>
    ''' The full constructor: it stores the controller, fans it out to the shared _db fields of each
    ''' feature module, records the main form for the helper code and keeps the window size. Build
    ''' through this constructor before any window that depends on those shared fields is opened.
    ''' </summary>
    Public Sub New(ByVal mdi As MetroForm, ByVal db As helper.dbcontroller.dbConnectionController, ByVal window_size As System.Drawing.Size)
        _mdi = mdi
        Me._db = db
        ' Me._db is assigned first so that every module receives the same controller instance as
        ' this class.
        accounts.AccModule._db = Me._db
        inventory.AccModule._db = Me._db
        fvmarket.AccModule._db = Me._db
        ' working_date is not qualified here. It resolves through the imported
        ' helper.common.Common, so the market module gets a copy of whatever value it holds when
        ' the constructor runs.
        fvmarket.fvMarket.working_date = working_date
        general.AccModule._db = Me._db
        'ColdStore
        coldstore.AccModule._db = Me._db
        ' The helper layer gets the same controller and, on the next line, the main form. This
        ' lets helper code reach both without a reference to this class.
        helper.common.Common._db = Me._db

        helper.common.Common._midParent = _mdi

        _window_size = window_size

        ' Only the direct child controls of the main form are searched. A label named
        ' open_form_title that sits inside a panel is not found, and the field stays Nothing. If
        ' several controls match, the last one wins. DirectCast throws InvalidCastException when
        ' the matching control is not a Label.
        For Each x As Windows.Forms.Control In mdi.Controls

            If x.Name = "open_form_title" Then
                current_frm_title = DirectCast(x, Windows.Forms.Label)
            End If

        Next
    End Sub

    ''' <summary>
    ''' Leaves _mdi as the unshown MetroForm from the field initializer and _db as Nothing. Windows
    ''' opened through such an instance are parented to that hidden form.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Opens the daily market report with no permission check. Its Tag string does not follow the
    ''' method-name style that most other methods use.
    ''' </summary>
    Public Sub _formeDailyReportFVMarket(ByVal text As String)

        ' The reuse pattern used throughout. A live form is only raised, a disposed or
        ' never-created one is replaced, and the shared steps below then run on either path.
        If _frm_rpt_DailyReport IsNot Nothing Then
            If Not _frm_rpt_DailyReport.IsDisposed Then
                _frm_rpt_DailyReport.BringToFront()
            Else

                _frm_rpt_DailyReport = New fvmarket.frm_rpt_DailyReport

            End If
        Else

            _frm_rpt_DailyReport = New fvmarket.frm_rpt_DailyReport

        End If



        ' These assignments run on both paths, so reopening an existing window overwrites its
        ' caption with the new text and calls Show on it again. Show has no visible effect on a
        ' form that is already showing.
        _frm_rpt_DailyReport.Tag = "frm_rpt_DailyReport"
        _frm_rpt_DailyReport.Text = text
        _frm_rpt_DailyReport.MdiParent = _mdi

        _frm_rpt_DailyReport.Dock = DockStyle.Fill
        _frm_rpt_DailyReport.Show()
    End Sub

    ''' <summary>
    ''' Opens the embedded web view on the firm's listing page. It has no permission check and
    ''' depends on _db being set by the three-argument constructor.
    ''' </summary>
    Public Sub _formeKisan(ByVal text As String)

        If _frmWebsite IsNot Nothing Then
            If Not _frmWebsite.IsDisposed Then
                _frmWebsite.BringToFront()
            Else

                _frmWebsite = New Website

            End If
        Else

            _frmWebsite = New Website

        End If


        _frmWebsite.Tag = "_formeKisan"

        ' Panel2 is hidden and the form is made immovable so that the view stays a fixed,
        ' full-size page inside the main form.
        _frmWebsite.Panel2.Visible = False

        _frmWebsite.Movable = False

        _frmWebsite.Text = text
        _frmWebsite.MdiParent = _mdi

        _frmWebsite.Dock = DockStyle.Fill
        ' Panel1 stops docking so that the explicit Location and Size set further down take
        ' effect. A docked panel would have its bounds set by its parent instead.
        _frmWebsite.Panel1.Dock = DockStyle.None

        _frmWebsite.Show()

        ' These layout steps run after Show, so they use the size the form has after Dock.Fill
        ' inside the main form.
        _frmWebsite.Padding = New Padding(0)

        ' The panel starts 5 pixels down and takes the form's full outer Size, not its ClientSize.
        ' It is therefore as tall as the whole form and reaches past the bottom by the offset.
        _frmWebsite.Panel1.Location = New Point(0, 5)

        _frmWebsite.Panel1.Size = New Size(_frmWebsite.Size.Width, _frmWebsite.Size.Height)
        ' The address is the string from UrlSetting with the firm id appended as is. New Uri
        ' throws UriFormatException if the joined text is not a valid absolute URI.
        _frmWebsite.WebView21.Source = New Uri(UrlSetting("ListingURL", "https://farmdirectory.example/business-listing/") & _db.selected_firm.id)

        _frmWebsite.MetroButton1.Visible = True
        _frmWebsite.MetroButton1.BringToFront()
        ' Pins the button 5 pixels from the top-right corner. For example, a form 1200 wide and a
        ' button 75 wide give x = 1200 − (75 + 5) = 1120 and y = 5.
        _frmWebsite.MetroButton1.Location = New Point(_frmWebsite.Size.Width - (_frmWebsite.MetroButton1.Size.Width + 5), 5)

    End Sub

    ''' <summary>
    ''' Opens the user window with no permission check; otherwise it follows the shared
    ''' open-or-reuse steps.
    ''' </summary>
    Public Sub _formUser(ByVal text As String)

        If _frmUser IsNot Nothing Then
            If Not _frmUser.IsDisposed Then
                _frmUser.BringToFront()
            Else

                _frmUser = New frm_User

            End If
        Else

            _frmUser = New frm_User

        End If



        _frmUser.Tag = "_formUser"
        _frmUser.Text = text
        _frmUser.MdiParent = _mdi

        _frmUser.Dock = DockStyle.Fill
        _frmUser.Show()

    End Sub
    Public Sub _formSettings(ByVal text As String)

        ' The permission key is the running method's name, here "_formSettings". Renaming any
        ' checked method changes the key it is checked under, and OpenOnly is the level requested.
        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        ' When the check fails, the method returns before any form is created, raised or
        ' re-captioned, so an already-open window is left as it is.
        If p._open(True) = False Then : Exit Sub : End If

        If _frmSettings IsNot Nothing Then
            If Not _frmSettings.IsDisposed Then
                _frmSettings.BringToFront()
            Else

                _frmSettings = New frm_settings

            End If
        Else

            _frmSettings = New frm_settings

        End If



        _frmSettings.Tag = "_formSettings"
        _frmSettings.Text = text
        _frmSettings.MdiParent = _mdi

        _frmSettings.Dock = DockStyle.Fill
        _frmSettings.Show()

    End Sub

    ''' <summary>
    ''' Opens the payment reminder calendar under the same permission gate, keyed
    ''' "_frmReminderCalendar".
    ''' </summary>
    Public Sub _frmReminderCalendar(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If


        If _frmPaymentReminderCalendar IsNot Nothing Then
            If Not _frmPaymentReminderCalendar.IsDisposed Then
                _frmPaymentReminderCalendar.BringToFront()
            Else

                _frmPaymentReminderCalendar = New accounts.frmPaymentReminderCalendar

            End If
        Else

            _frmPaymentReminderCalendar = New accounts.frmPaymentReminderCalendar

        End If


        _frmPaymentReminderCalendar.Tag = "_frmReminderCalendar"
        _frmPaymentReminderCalendar.Text = text
        _frmPaymentReminderCalendar.MdiParent = _mdi

        _frmPaymentReminderCalendar.Dock = DockStyle.Fill
        _frmPaymentReminderCalendar.Show()

    End Sub

    ''' <summary>
    ''' Opens the chart of accounts. Its Tag and permission key are both the method name.
    ''' </summary>
    Public Sub _frmChartOfAccounts(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If


        If _frmchartofac IsNot Nothing Then
            If Not _frmchartofac.IsDisposed Then
                _frmchartofac.BringToFront()
            Else

                _frmchartofac = New accounts.frmAccounts

            End If
        Else

            _frmchartofac = New accounts.frmAccounts

        End If


        _frmchartofac.Tag = "_frmChartOfAccounts"
        _frmchartofac.Text = text
        _frmchartofac.MdiParent = _mdi

        _frmchartofac.Dock = DockStyle.Fill
        _frmchartofac.Show()

    End Sub

    ''' <summary>
    ''' Opens the account opening-balance window under its own permission key, "_OpeningAccount".
    ''' </summary>
    Public Sub _OpeningAccount(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If


        If _openAccount IsNot Nothing Then
            If Not _openAccount.IsDisposed Then
                _openAccount.BringToFront()
            Else

                _openAccount = New accounts.frmAccountsOpeingBalance

            End If
        Else

            _openAccount = New accounts.frmAccountsOpeingBalance

        End If


        _openAccount.Tag = "_OpeningAccount"
        _openAccount.Text = text
        _openAccount.MdiParent = _mdi

        _openAccount.Dock = DockStyle.Fill
        _openAccount.Show()

    End Sub


    ''' <summary>
    ''' Opens the multi-transaction payment window. Its method name serves as both permission key
    ''' and Tag.
    ''' </summary>
    Public Sub _form_adaigi(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If

        If _frm_adaigi IsNot Nothing Then
            If Not _frm_adaigi.IsDisposed Then
                _frm_adaigi.BringToFront()
            Else

                _frm_adaigi = New accounts.frmMultiTran_Payment

            End If
        Else

            _frm_adaigi = New accounts.frmMultiTran_Payment

        End If


        _frm_adaigi.Tag = "_form_adaigi"
        _frm_adaigi.Text = text
        _frm_adaigi.MdiParent = _mdi

        _frm_adaigi.Dock = DockStyle.Fill
        _frm_adaigi.Show()

    End Sub

    ''' <summary>
    ''' Opens the multi-transaction receipt window, gated and tagged by its own method name.
    ''' </summary>
    Public Sub _form_wasooli(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If

        If _frm_wasooli IsNot Nothing Then
            If Not _frm_wasooli.IsDisposed Then
                _frm_wasooli.BringToFront()
            Else

                _frm_wasooli = New accounts.frmMultiTran_Recived

            End If
        Else

            _frm_wasooli = New accounts.frmMultiTran_Recived

        End If


        _frm_wasooli.Tag = "_form_wasooli"
        _frm_wasooli.Text = text
        _frm_wasooli.MdiParent = _mdi

        _frm_wasooli.Dock = DockStyle.Fill
        _frm_wasooli.Show()

    End Sub

    ''' <summary>
    ''' One of several configurations of the shared frmVouchers form. The method decides which
    ''' account kinds each side lists and which captions it shows.
    ''' </summary>
    Public Sub _frmRecivedVoucher(ByVal text As String)
        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If

        If _frmRecivedVouchers IsNot Nothing Then
            If Not _frmRecivedVouchers.IsDisposed Then
                _frmRecivedVouchers.BringToFront()
            Else

                _frmRecivedVouchers = New accounts.frmVouchers

            End If
        Else

            _frmRecivedVouchers = New accounts.frmVouchers

        End If


        _frmRecivedVouchers.Tag = "_frmRecivedVoucher"
        _frmRecivedVouchers.Text = text
        _frmRecivedVouchers.MdiParent = _mdi

        _frmRecivedVouchers.Dock = DockStyle.Fill
        'GENERAL VOUCHER CODE
        _frmRecivedVouchers.AccountListType1 = "Cash Bank"
        ' Each list type is a space-separated set of account-type names. Here side one lists cash
        ' and bank accounts, and side two lists payable and receivable accounts.
        _frmRecivedVouchers.AccountListType2 = "Payable Receivable PayableReceivable"
        ' The type word and the four captions are fixed Urdu display strings. Captions ending in 1
        ' label side one and those ending in 2 label side two.
        _frmRecivedVouchers.AccountStrType = "وصولی"
        _frmRecivedVouchers.AccountText1 = "رقم وصول کی"
        _frmRecivedVouchers.AccountText2 = "رقم جمع کروائی"
        _frmRecivedVouchers.AccountTitle1 = "جس کھاتہ میں رقم وصول کی"
        _frmRecivedVouchers.AccountTitle2 = "جس کھاتہ سے رقم وصول کی"
        _frmRecivedVouchers.Show()
    End Sub
    ''' <summary>
    ''' Payment voucher: it uses the same account lists as the receipt voucher but different type
    ''' word and captions, so only those strings tell the two windows apart.
    ''' </summary>
    Public Sub _frmPaymentVoucher(ByVal text As String)
        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If

        If _frmPaymentVouchers IsNot Nothing Then
            If Not _frmPaymentVouchers.IsDisposed Then
                _frmPaymentVouchers.BringToFront()
            Else

                _frmPaymentVouchers = New accounts.frmVouchers

            End If
        Else

            _frmPaymentVouchers = New accounts.frmVouchers

        End If


        _frmPaymentVouchers.Tag = "_frmPaymentVoucher"
        _frmPaymentVouchers.Text = text
        _frmPaymentVouchers.MdiParent = _mdi

        _frmPaymentVouchers.Dock = DockStyle.Fill
        'GENERAL VOUCHER CODE
        _frmPaymentVouchers.AccountListType1 = "Cash Bank"
        _frmPaymentVouchers.AccountListType2 = "Payable Receivable PayableReceivable"
        _frmPaymentVouchers.AccountStrType = "ادائیگی"
        _frmPaymentVouchers.AccountText1 = "رقم ادا کی"
        _frmPaymentVouchers.AccountText2 = "رقم وصول کی"
        _frmPaymentVouchers.AccountTitle1 = "جس کھاتہ سے رقم ادا کی"
        _frmPaymentVouchers.AccountTitle2 = "جس کھاتہ نے رقم وصول کی"
        _frmPaymentVouchers.Show()
    End Sub
    ''' <summary>
    ''' General voucher: both sides list the same full set of account types, so any pair of these
    ''' accounts can be posted against each other.
    ''' </summary>
    Public Sub _frmGeneralVoucher(ByVal text As String)
        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If

        If _frmGeneralVouchers IsNot Nothing Then
            If Not _frmGeneralVouchers.IsDisposed Then
                _frmGeneralVouchers.BringToFront()
            Else

                _frmGeneralVouchers = New accounts.frmVouchers

            End If
        Else

            _frmGeneralVouchers = New accounts.frmVouchers

        End If


        _frmGeneralVouchers.Tag = "_frmGeneralVoucher"
        _frmGeneralVouchers.Text = text
        _frmGeneralVouchers.MdiParent = _mdi

        _frmGeneralVouchers.Dock = DockStyle.Fill
        'GENERAL VOUCHER CODE
        _frmGeneralVouchers.AccountListType1 = "Cash Bank Assets Expense Payroll Payable Receivable PayableReceivable CommonFix"
        _frmGeneralVouchers.AccountListType2 = "Cash Bank Assets Expense Payroll Payable Receivable PayableReceivable CommonFix"
        _frmGeneralVouchers.AccountStrType = "جنرل"
        _frmGeneralVouchers.AccountText1 = "رقم ادا کی"
        _frmGeneralVouchers.AccountText2 = "رقم وصول کی"
        _frmGeneralVouchers.AccountTitle1 = "جس کھاتہ سے رقم ادا کی"
        _frmGeneralVouchers.AccountTitle2 = "جس کھاتہ نے رقم وصول کی"
        _frmGeneralVouchers.Show()
    End Sub
    ''' <summary>
    ''' Expense voucher: side one pays from cash or bank accounts, and side two lists only expense
    ''' accounts.
    ''' </summary>
    Public Sub _frmExpenceVoucher(ByVal text As String)
        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If

        If _frmExpenceVouchers IsNot Nothing Then
            If Not _frmExpenceVouchers.IsDisposed Then
                _frmExpenceVouchers.BringToFront()
            Else

                _frmExpenceVouchers = New accounts.frmVouchers

            End If
        Else

            _frmExpenceVouchers = New accounts.frmVouchers

        End If


        _frmExpenceVouchers.Tag = "_frmExpenceVoucher"
        _frmExpenceVouchers.Text = text
        _frmExpenceVouchers.MdiParent = _mdi

        _frmExpenceVouchers.Dock = DockStyle.Fill
        'GENERAL VOUCHER CODE
        _frmExpenceVouchers.AccountListType1 = "Cash Bank"
        _frmExpenceVouchers.AccountListType2 = "Expense"
        _frmExpenceVouchers.AccountStrType = "اخراجات"
        _frmExpenceVouchers.AccountText1 = "رقم خرچ کی"
        _frmExpenceVouchers.AccountText2 = "رقم ادا کی"
        _frmExpenceVouchers.AccountTitle1 = "جس کھاتہ سے خرچ ادا کیا"
        _frmExpenceVouchers.AccountTitle2 = "خرچ کھاتہ"
        _frmExpenceVouchers.Show()
    End Sub
    ''' <summary>
    ''' Wages voucher: side one is limited to CommonFix accounts, and side two lists payroll
    ''' accounts. Side one can be preset from a stored default account.
    ''' </summary>
    Public Sub _frmWagesVoucher(ByVal text As String)
        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If

        If _frmWagesVouchers IsNot Nothing Then
            If Not _frmWagesVouchers.IsDisposed Then
                _frmWagesVouchers.BringToFront()
            Else

                _frmWagesVouchers = New accounts.frmVouchers

            End If
        Else

            _frmWagesVouchers = New accounts.frmVouchers

        End If
        ' The default arrives as text and is parsed with Val, which reads leading digits and gives
        ' 0 for empty or non-numeric text. CInt then rounds: "15" gives 15, "15.7" gives 16, and
        ' "" or "abc" gives 0.
        Dim accId As Integer = CInt(Val(DefaultRefValue("Wages_account", "")))

        _frmWagesVouchers.Tag = "_frmWagesVoucher"
        _frmWagesVouchers.Text = text
        _frmWagesVouchers.MdiParent = _mdi

        _frmWagesVouchers.Dock = DockStyle.Fill
        'GENERAL VOUCHER CODE
        _frmWagesVouchers.AccountListType1 = "CommonFix"
        _frmWagesVouchers.AccountListType2 = "Payroll"
        _frmWagesVouchers.AccountStrType = "تنخواہ"
        _frmWagesVouchers.AccountText1 = "تنخواہ کی رقم"
        _frmWagesVouchers.AccountText2 = "تنخواہ کی رقم"
        _frmWagesVouchers.AccountTitle1 = "تنخواہ کھاتہ"
        _frmWagesVouchers.AccountTitle2 = "ملازم کا کھاتہ"
        ' A positive id is passed on as text, for example 15 becomes "15". Zero or a negative
        ' value leaves AccountId1 as an empty string. IIf evaluates both branches and returns an
        ' Object, which CStr converts.
        _frmWagesVouchers.AccountId1 = CStr(IIf(accId > 0, accId, ""))
        _frmWagesVouchers.Show()
    End Sub
    ''' <summary>
    ''' Credit/debit note voucher: side one lists expense accounts and side two lists the remaining
    ''' account types. Like the wages voucher, side one can be preset from a stored default.
    ''' </summary>
    Public Sub _frmCrDrNoteVoucher(ByVal text As String)
        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If

        If _frmCrDrNoteVouchers IsNot Nothing Then
            If Not _frmCrDrNoteVouchers.IsDisposed Then
                _frmCrDrNoteVouchers.BringToFront()
            Else

                _frmCrDrNoteVouchers = New accounts.frmVouchers

            End If
        Else

            _frmCrDrNoteVouchers = New accounts.frmVouchers

        End If
        ' Same parsing as for wages but under the CrDrNote_account key: a stored "8" presets
        ' account 8, and an empty or zero value presets nothing.
        Dim accId As Integer = CInt(Val(DefaultRefValue("CrDrNote_account", "")))

        _frmCrDrNoteVouchers.Tag = "_frmCrDrNoteVoucher"
        _frmCrDrNoteVouchers.Text = text
        _frmCrDrNoteVouchers.MdiParent = _mdi

        _frmCrDrNoteVouchers.Dock = DockStyle.Fill
        'GENERAL VOUCHER CODE
        _frmCrDrNoteVouchers.AccountListType1 = "Expense"
        _frmCrDrNoteVouchers.AccountListType2 = "Cash Bank Assets Payroll Payable Receivable PayableReceivable CommonFix"
        _frmCrDrNoteVouchers.AccountStrType = "نوٹ"
        ' The amount captions are set to empty strings here, so only the titles label the two
        ' sides.
        _frmCrDrNoteVouchers.AccountText1 = ""
        _frmCrDrNoteVouchers.AccountText2 = ""
        _frmCrDrNoteVouchers.AccountTitle1 = "کھاتہ"
        _frmCrDrNoteVouchers.AccountTitle2 = "کھاتہ"
        _frmCrDrNoteVouchers.AccountId1 = CStr(IIf(accId > 0, accId, ""))
        _frmCrDrNoteVouchers.Show()
    End Sub

    ''' <summary>
    ''' Opens the account transactions window. Its permission key and Tag are "_frmChartOfTrans",
    ''' not the name of the form type.
    ''' </summary>
    Public Sub _frmChartOfTrans(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If
        If _frmAccountTranaction IsNot Nothing Then
            If Not _frmAccountTranaction.IsDisposed Then
                _frmAccountTranaction.BringToFront()
            Else

                _frmAccountTranaction = New accounts.frmAccountTran

            End If
        Else

            _frmAccountTranaction = New accounts.frmAccountTran

        End If


        _frmAccountTranaction.Tag = "_frmChartOfTrans"
        _frmAccountTranaction.Text = text
        _frmAccountTranaction.MdiParent = _mdi

        _frmAccountTranaction.Dock = DockStyle.Fill
        _frmAccountTranaction.Show()

    End Sub


    ''' <summary>
    ''' Opens the shared item form from the helper project, gated and tagged as "_foritemss".
    ''' </summary>
    Public Sub _foritemss(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If

        If _frmitems IsNot Nothing Then
            If Not _frmitems.IsDisposed Then
                _frmitems.BringToFront()
            Else

                _frmitems = New helper.frmItem

            End If
        Else

            _frmitems = New helper.frmItem

        End If


        _frmitems.Tag = "_foritemss"
        _frmitems.Text = text
        _frmitems.MdiParent = _mdi

        _frmitems.Dock = DockStyle.Fill
        _frmitems.Show()

    End Sub

    ''' <summary>
    ''' Opens the daily sale window, gated and tagged as "_formsales".
    ''' </summary>
    Public Sub _formsales(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If

        If _frmsales IsNot Nothing Then
            If Not _frmsales.IsDisposed Then
                _frmsales.BringToFront()
            Else

                _frmsales = New fvmarket.frmDailySale

            End If
        Else

            _frmsales = New fvmarket.frmDailySale

        End If


        _frmsales.Tag = "_formsales"
        _frmsales.Text = text
        _frmsales.MdiParent = _mdi

        _frmsales.Dock = DockStyle.Fill
        _frmsales.Show()

    End Sub

    ''' <summary>
    ''' Opens the purchase view. It sets MdiParent before Text, the reverse of most methods; both
    ''' are applied before Show.
    ''' </summary>
    Public Sub _formkhareed(ByVal text As String)


        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If
        If _frmkhareed IsNot Nothing Then
            If Not _frmkhareed.IsDisposed Then
                _frmkhareed.BringToFront()
            Else

                _frmkhareed = New fvmarket.frmPurchaseView

            End If
        Else

            _frmkhareed = New fvmarket.frmPurchaseView

        End If


        _frmkhareed.Tag = "_formkhareed"
        _frmkhareed.MdiParent = _mdi
        _frmkhareed.Text = text

        _frmkhareed.Dock = DockStyle.Fill
        _frmkhareed.Show()

    End Sub

    ''' <summary>
    ''' Opens the group sale details window under the "_formgroupsaledetail" key.
    ''' </summary>
    Public Sub _formgroupsaledetail(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If

        If _frm_groupsaledetail IsNot Nothing Then
            If Not _frm_groupsaledetail.IsDisposed Then
                _frm_groupsaledetail.BringToFront()
            Else

                _frm_groupsaledetail = New fvmarket.frmGroupSaleDetails

            End If
        Else

            _frm_groupsaledetail = New fvmarket.frmGroupSaleDetails

        End If


        _frm_groupsaledetail.Tag = "_formgroupsaledetail"
        _frm_groupsaledetail.MdiParent = _mdi
        _frm_groupsaledetail.Text = text

        _frm_groupsaledetail.Dock = DockStyle.Fill
        _frm_groupsaledetail.Show()

    End Sub

    ''' <summary>
    ''' Opens the daily sale summary report as a reusable docked window rather than a modal dialog.
    ''' </summary>
    Public Sub _formgariees(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If
        If _frmgaraiee IsNot Nothing Then
            If Not _frmgaraiee.IsDisposed Then
                _frmgaraiee.BringToFront()
            Else

                _frmgaraiee = New fvmarket.frm_rpt_DailySaleSummary

            End If
        Else

            _frmgaraiee = New fvmarket.frm_rpt_DailySaleSummary

        End If


        _frmgaraiee.Tag = "_formgariees"
        _frmgaraiee.Text = text
        _frmgaraiee.MdiParent = _mdi

        _frmgaraiee.Dock = DockStyle.Fill
        _frmgaraiee.Show()

    End Sub

    ''' <summary>
    ''' Opens the vendor account list under the "_formkhareed_fk_byad_bnm" permission key.
    ''' </summary>
    Public Sub _formkhareed_fk_byad_bnm(ByVal text As String)


        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If
        If _frmkhareed_fk_byad_bnm IsNot Nothing Then
            If Not _frmkhareed_fk_byad_bnm.IsDisposed Then
                _frmkhareed_fk_byad_bnm.BringToFront()
            Else

                _frmkhareed_fk_byad_bnm = New fvmarket.frmVenderAccountList

            End If
        Else

            _frmkhareed_fk_byad_bnm = New fvmarket.frmVenderAccountList

        End If


        _frmkhareed_fk_byad_bnm.Tag = "_formkhareed_fk_byad_bnm"
        _frmkhareed_fk_byad_bnm.Text = text
        _frmkhareed_fk_byad_bnm.MdiParent = _mdi

        _frmkhareed_fk_byad_bnm.Dock = DockStyle.Fill
        _frmkhareed_fk_byad_bnm.Show()

    End Sub

    ''' <summary>
    ''' Opens the list of customers not yet received from, gated by its method name.
    ''' </summary>
    Public Sub _form_customernotreceived(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If
        If _frm_customernotreceived IsNot Nothing Then
            If Not _frm_customernotreceived.IsDisposed Then
                _frm_customernotreceived.BringToFront()
            Else

                _frm_customernotreceived = New fvmarket.frmCustomerListNotRecived

            End If
        Else

            _frm_customernotreceived = New fvmarket.frmCustomerListNotRecived

        End If


        _frm_customernotreceived.Tag = "_form_customernotreceived"
        _frm_customernotreceived.Text = text
        _frm_customernotreceived.MdiParent = _mdi

        _frm_customernotreceived.Dock = DockStyle.Fill
        _frm_customernotreceived.Show()

    End Sub

    ''' <summary>
    ''' Opens the sale-as-supply window, gated and tagged as "_formalbikri".
    ''' </summary>
    Public Sub _formalbikri(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If
        If _frmmalbikri IsNot Nothing Then
            If Not _frmmalbikri.IsDisposed Then
                _frmmalbikri.BringToFront()
            Else

                _frmmalbikri = New fvmarket.frmSaleAsSupply_bAmount

            End If
        Else

            _frmmalbikri = New fvmarket.frmSaleAsSupply_bAmount

        End If


        _frmmalbikri.Tag = "_formalbikri"
        _frmmalbikri.Text = text
        _frmmalbikri.MdiParent = _mdi

        _frmmalbikri.Dock = DockStyle.Fill
        _frmmalbikri.Show()

    End Sub

    ''' <summary>
    ''' Opens the purchase commission return window under the "_formcomisionwapsi" key.
    ''' </summary>
    Public Sub _formcomisionwapsi(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If
        If _frmcomisionwapsi IsNot Nothing Then
            If Not _frmcomisionwapsi.IsDisposed Then
                _frmcomisionwapsi.BringToFront()
            Else

                _frmcomisionwapsi = New fvmarket.frmPurchaseCommReturn

            End If
        Else

            _frmcomisionwapsi = New fvmarket.frmPurchaseCommReturn

        End If


        _frmcomisionwapsi.Tag = "_formcomisionwapsi"
        _frmcomisionwapsi.Text = text
        _frmcomisionwapsi.MdiParent = _mdi

        _frmcomisionwapsi.Dock = DockStyle.Fill
        _frmcomisionwapsi.Show()

    End Sub

    ''' <summary>
    ''' Opens the purchase bill details report as a reusable docked window.
    ''' </summary>
    Public Sub _formkhareedbill(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If
        If _frmkhareedbill IsNot Nothing Then
            If Not _frmkhareedbill.IsDisposed Then
                _frmkhareedbill.BringToFront()
            Else

                _frmkhareedbill = New fvmarket.frm_rpt_PurchaseBillDetails

            End If
        Else

            _frmkhareedbill = New fvmarket.frm_rpt_PurchaseBillDetails

        End If


        _frmkhareedbill.Tag = "_formkhareedbill"
        _frmkhareedbill.Text = text
        _frmkhareedbill.MdiParent = _mdi

        _frmkhareedbill.Dock = DockStyle.Fill
        _frmkhareedbill.Show()

    End Sub

    ''' <summary>
    ''' Opens the active vendor list, gated and tagged as "_form_faharist_seasonal".
    ''' </summary>
    Public Sub _form_faharist_seasonal(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If

        If _frm_faharist_seasonal IsNot Nothing Then
            If Not _frm_faharist_seasonal.IsDisposed Then
                _frm_faharist_seasonal.BringToFront()
            Else

                _frm_faharist_seasonal = New fvmarket.frmActiveVenderList

            End If
        Else

            _frm_faharist_seasonal = New fvmarket.frmActiveVenderList

        End If


        _frm_faharist_seasonal.Tag = "_form_faharist_seasonal"
        _frm_faharist_seasonal.Text = text
        _frm_faharist_seasonal.MdiParent = _mdi

        _frm_faharist_seasonal.Dock = DockStyle.Fill
        _frm_faharist_seasonal.Show()

    End Sub

    ''' <summary>
    ''' Modal report pattern: after the permission check, a new form is made each call, shown over
    ''' the main form, then disposed. There is no reuse, and MdiParent is not set, because an MDI
    ''' child cannot be shown modally.
    ''' </summary>
    Public Sub _formkhareedbyfk(ByVal text As String)
        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If

        _frmkhareedbyfk = New fvmarket.frm_rpt_PurchaseVender
        _frmkhareedbyfk.Tag = "_formkhareedbyfk"

        _frmkhareedbyfk.Text = text
        ' ShowDialog blocks this method until the dialog closes, so the Dispose below runs only
        ' after the user is done with the report.
        _frmkhareedbyfk.ShowDialog(_mdi)
        ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is released
        ' here explicitly.
        _frmkhareedbyfk.Dispose()
    End Sub
    ''' <summary>
    ''' Date-range purchase report, opened in the same modal create, show and dispose cycle.
    ''' </summary>
    Public Sub _formkhareedbydate(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If
        _frmkhareedbydate = New fvmarket.frm_rpt_PurchaseDatetoDate
        _frmkhareedbydate.Tag = "_formkhareedbydate"

        _frmkhareedbydate.Text = text
        _frmkhareedbydate.ShowDialog(_mdi)
        _frmkhareedbydate.Dispose()

    End Sub
    ''' <summary>
    ''' Per-product purchase report. Its Tag starts with "_frm" while its permission key is the
    ''' method name "_formkhareedbyasia".
    ''' </summary>
    Public Sub _formkhareedbyasia(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If
        _frmkhareedbyasia = New fvmarket.frm_rpt_PurchaseProduct
        _frmkhareedbyasia.Tag = "_frmkhareedbyasia"

        _frmkhareedbyasia.Text = text
        _frmkhareedbyasia.ShowDialog(_mdi)
        _frmkhareedbyasia.Dispose()

    End Sub
    ''' <summary>
    ''' Per-customer sale report, shown modally and disposed on return.
    ''' </summary>
    Public Sub _formfarokht_by_kk(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If
        _frmfarokht_by_kk = New fvmarket.frm_rpt_SaleCustomer
        _frmfarokht_by_kk.Tag = "_formfarokht_by_kk"

        _frmfarokht_by_kk.Text = text
        _frmfarokht_by_kk.ShowDialog(_mdi)
        _frmfarokht_by_kk.Dispose()
    End Sub
    ''' <summary>
    ''' Per-product sale report, shown modally and disposed on return.
    ''' </summary>
    Public Sub _formfarokhtbyasia(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If
        _frmfarokhtbyasia = New fvmarket.frm_rpt_SaleProduct
        _frmfarokhtbyasia.Tag = "_formfarokhtbyasia"

        _frmfarokhtbyasia.Text = text
        _frmfarokhtbyasia.ShowDialog(_mdi)
        _frmfarokhtbyasia.Dispose()

    End Sub
    ''' <summary>
    ''' Date-range sale report. Its Tag "_frmfarokht_by_date" differs from its permission key
    ''' "_formfarokht_by_date".
    ''' </summary>
    Public Sub _formfarokht_by_date(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If
        _frmfarokht_by_date = New fvmarket.frm_rpt_SaleDatetoDate
        _frmfarokht_by_date.Tag = "_frmfarokht_by_date"

        _frmfarokht_by_date.Text = text
        _frmfarokht_by_date.ShowDialog(_mdi)
        _frmfarokht_by_date.Dispose()

    End Sub
    ''' <summary>
    ''' Per-vendor sale report, shown modally and disposed on return.
    ''' </summary>
    Public Sub _formfarokht_by_fk(ByVal text As String)

        Dim p As New common.Permission(MethodBase.GetCurrentMethod.Name, enumPermissionLevel.enumPermissionLevel.OpenOnly)
        If p._open(True) = False Then : Exit Sub : End If
        _frmfarokht_by_fk = New fvmarket.frm_rpt_SaleVender
        _frmfarokht_by_fk.Tag = "_formfarokht_by_fk"

        _frmfarokht_by_fk.Text = text
        _frmfarokht_by_fk.ShowDialog(_mdi)
        _frmfarokht_by_fk.Dispose()

    End Sub

    'inventory


    Public Sub _formladankhareed(ByVal text As String)

        ' Opens the inventory purchase window without a permission check. It sets no Tag or
        ' caption and places the window by hand instead of docking it.
        If _frmladankhareed IsNot Nothing Then
            If Not _frmladankhareed.IsDisposed Then
                _frmladankhareed.BringToFront()
            Else

                _frmladankhareed = New inventory.frm_Purchase

            End If
        Else

            _frmladankhareed = New inventory.frm_Purchase

        End If


        _frmladankhareed.MdiParent = _mdi

        'THE DOCK STYLE fill works but causes double opening of forms and costly on memory
        _frmladankhareed.Show()

        ' Position and size are set after Show, so the location Windows Forms picks when the form
        ' is first shown does not replace them. For example, a _window_size of 1280×720 puts the
        ' window at (0, 0) with that size.
        _frmladankhareed.Top = 0
        _frmladankhareed.Left = 0
        _frmladankhareed.Width = _window_size.Width
        _frmladankhareed.Height = _window_size.Height

    End Sub


    ''' <summary>
    ''' Opens the daily cash-flow window with the same manual placement as the inventory purchase
    ''' window and no permission check.
    ''' </summary>
    Public Sub _formDailyCashFlow(ByVal text As String)


        If _frmdailycashflow IsNot Nothing Then
            If Not _frmdailycashflow.IsDisposed Then
                _frmdailycashflow.BringToFront()
            Else

                _frmdailycashflow = New general.frmDailyCashFlow

            End If
        Else

            _frmdailycashflow = New general.frmDailyCashFlow

        End If


        _frmdailycashflow.MdiParent = _mdi
        _frmdailycashflow.Show()

        ' These are reapplied on every call, so a reused window that the user moved or resized
        ' snaps back to the top-left corner at the current _window_size.
        _frmdailycashflow.Top = 0
        _frmdailycashflow.Left = 0
        _frmdailycashflow.Width = _window_size.Width
        _frmdailycashflow.Height = _window_size.Height

    End Sub
    'COLD STORE

    Public Sub _form_stock_transfer(ByVal text As String)
        ' The cold-store windows follow the reuse pattern without a permission check, Tag or
        ' caption, and each is pinned to (0, 0) at _window_size after Show.
        If _frm_stock_transfer IsNot Nothing Then
            If Not _frm_stock_transfer.IsDisposed Then
                _frm_stock_transfer.BringToFront()
            Else

                _frm_stock_transfer = New coldstore.frmStockTransfer

            End If
        Else

            _frm_stock_transfer = New coldstore.frmStockTransfer

        End If


        _frm_stock_transfer.MdiParent = _mdi
        _frm_stock_transfer.Show()

        _frm_stock_transfer.Top = 0
        _frm_stock_transfer.Left = 0
        _frm_stock_transfer.Width = _window_size.Width
        _frm_stock_transfer.Height = _window_size.Height

    End Sub

    ''' <summary>
    ''' Opens the cold-store stock-out window with the same manual placement as stock transfer.
    ''' </summary>
    Public Sub _form_stock_out(ByVal text As String)
        If _frm_stock_out IsNot Nothing Then
            If Not _frm_stock_out.IsDisposed Then
                _frm_stock_out.BringToFront()
            Else

                _frm_stock_out = New coldstore.frmStockOut

            End If
        Else

            _frm_stock_out = New coldstore.frmStockOut

        End If


        _frm_stock_out.MdiParent = _mdi
        _frm_stock_out.Show()

        _frm_stock_out.Top = 0
        _frm_stock_out.Left = 0
        _frm_stock_out.Width = _window_size.Width
        _frm_stock_out.Height = _window_size.Height

    End Sub


    ''' <summary>
    ''' Opens the cold-store stock-in window, reused while live and resized from _window_size on
    ''' every call.
    ''' </summary>
    Public Sub _form_stock_in(ByVal text As String)
        If _frm_stock_in IsNot Nothing Then
            If Not _frm_stock_in.IsDisposed Then
                _frm_stock_in.BringToFront()
            Else

                _frm_stock_in = New coldstore.frmStockIn

            End If
        Else

            _frm_stock_in = New coldstore.frmStockIn

        End If


        _frm_stock_in.MdiParent = _mdi
        _frm_stock_in.Show()

        _frm_stock_in.Top = 0
        _frm_stock_in.Left = 0
        _frm_stock_in.Width = _window_size.Width
        _frm_stock_in.Height = _window_size.Height

    End Sub

    ''' <summary>
    ''' Opens the cold-store item form, which is separate from the helper item form opened by
    ''' _foritemss and has its own field.
    ''' </summary>
    Public Sub _form_cold_item(ByVal text As String)
        If _frm_cold_item IsNot Nothing Then
            If Not _frm_cold_item.IsDisposed Then
                _frm_cold_item.BringToFront()
            Else

                _frm_cold_item = New coldstore.frmItem

            End If
        Else

            _frm_cold_item = New coldstore.frmItem

        End If


        _frm_cold_item.MdiParent = _mdi
        _frm_cold_item.Show()

        _frm_cold_item.Top = 0
        _frm_cold_item.Left = 0
        _frm_cold_item.Width = _window_size.Width
        _frm_cold_item.Height = _window_size.Height

    End Sub

    ''' <summary>
    ''' Opens the cold-store customer detail window. As with the other cold-store windows, a zero
    ''' _window_size would give it zero width and height.
    ''' </summary>
    Public Sub _form_all_customer_detail(ByVal text As String)

        If _frm_all_customer_detail IsNot Nothing Then
            If Not _frm_all_customer_detail.IsDisposed Then
                _frm_all_customer_detail.BringToFront()
            Else

                _frm_all_customer_detail = New coldstore.frmCustomerDetail

            End If
        Else

            _frm_all_customer_detail = New coldstore.frmCustomerDetail

        End If


        _frm_all_customer_detail.MdiParent = _mdi
        _frm_all_customer_detail.Show()

        _frm_all_customer_detail.Top = 0
        _frm_all_customer_detail.Left = 0
        _frm_all_customer_detail.Width = _window_size.Width
        _frm_all_customer_detail.Height = _window_size.Height

    End Sub


    Public Sub _exit(ByVal text As String)
        ' Closes whatever form _mdi holds. With the main form, the normal closing events run and
        ' any open MDI children are closed along with it.
        _mdi.Close()
    End Sub

End Class
