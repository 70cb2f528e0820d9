-- Schema and seed rows of a new data file, run by dbConnectionController.CreateLocalDb one batch at a time.
-- Chart of accounts. ID is the range-coded account number typed by the user (see config\AccountDefinition.dat).
CREATE TABLE tblaccounts (
    ID INT NOT NULL PRIMARY KEY,
    AcTitle NVARCHAR(100) NULL,
    AcTitleEng NVARCHAR(100) NULL,
    Type NVARCHAR(50) NULL,
    Type1 INT NULL DEFAULT 0,
    Type2 INT NOT NULL DEFAULT 0,
    City NVARCHAR(100) NULL,
    Address NVARCHAR(200) NULL,
    MobileNo NVARCHAR(50) NULL,
    PhoneNo NVARCHAR(50) NULL,
    obalance FLOAT NULL DEFAULT 0,
    AdvanceRecivedNo INT NULL,
    cRate FLOAT NULL,
    rcRate FLOAT NULL,
    l_charges FLOAT NULL,
    m_charges FLOAT NULL
)
GO
-- Ledger. ID is highest id + 1 (TransactionNewId).
CREATE TABLE tblTransactionAC (
    ID INT NOT NULL PRIMARY KEY,
    eDate DATE NULL,
    Type NVARCHAR(50) NULL,
    DocNo INT NULL,
    AccID INT NULL,
    PayDesc NVARCHAR(MAX) NULL,
    Debit FLOAT NOT NULL DEFAULT 0,
    Credit FLOAT NOT NULL DEFAULT 0,
    EntryGroup NVARCHAR(100) NULL,
    account_sub_ref NVARCHAR(100) NULL,
    IsDeleted INT NULL
)
GO
-- Sale and purchase-bill headers. ID is highest id + 1 (SalePurchaseTranNewID).
CREATE TABLE tblSalePurchaseTran (
    ID INT NOT NULL PRIMARY KEY,
    eDate DATE NULL,
    vID INT NULL,
    iID INT NULL,
    NetSaleVenderName NVARCHAR(100) NULL,
    EntryGroup NVARCHAR(100) NULL,
    pNote NVARCHAR(400) NULL,
    SaleCommType INT NULL,
    netSaleAmount FLOAT NULL DEFAULT 0,
    creditSaleAmount FLOAT NULL DEFAULT 0,
    NetSaleComm FLOAT NULL DEFAULT 0,
    creditSaleComm FLOAT NULL DEFAULT 0,
    SaleQty FLOAT NULL DEFAULT 0,
    RecivedAmount FLOAT NULL DEFAULT 0,
    TotalSaleAmount FLOAT NULL DEFAULT 0,
    PurchaseCommType NVARCHAR(20) NULL,
    PurchaseComm FLOAT NULL DEFAULT 0,
    PurchaseCommAmount FLOAT NULL DEFAULT 0,
    PurchaseComm_r FLOAT NULL DEFAULT 0,
    PurchaseCommAmount_r FLOAT NULL DEFAULT 0,
    PurchaseAmount FLOAT NULL DEFAULT 0,
    PurchaseQty FLOAT NULL DEFAULT 0,
    AmountDefrenceSale_Purchase FLOAT NULL DEFAULT 0,
    TotalPurchaseExpence FLOAT NULL DEFAULT 0,
    TotalPurchaseAmount FLOAT NULL DEFAULT 0,
    PayAmount FLOAT NULL DEFAULT 0,
    SaleStatus NVARCHAR(3) NULL,
    PurchaseStatus NVARCHAR(3) NULL,
    PurchaseID INT NULL,
    PurchaseComm_rID INT NULL,
    IsDeleted INT NULL
)
GO
-- Sale lines. id is highest id + 1 (SaleDetailsNewId).
CREATE TABLE tblsaledetails (
    id INT NOT NULL PRIMARY KEY,
    sKey INT NULL,
    CustomerID INT NULL,
    Qty FLOAT NULL DEFAULT 0,
    Rate FLOAT NULL DEFAULT 0,
    Comm FLOAT NULL DEFAULT 0,
    CommAmount FLOAT NULL DEFAULT 0,
    TotlaAmount FLOAT NULL DEFAULT 0,
    RecivedAmount FLOAT NULL DEFAULT 0,
    smarketfee FLOAT NULL DEFAULT 0,
    btkey INT NULL,
    SaleAsSupply INT NULL DEFAULT 0,
    IsDeleted INT NULL
)
GO
-- Goods sold as supply (bakri).
CREATE TABLE tblsale_as_supply (
    id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    sKey INT NULL,
    eDate DATE NULL,
    vID INT NULL,
    iID INT NULL,
    Qty FLOAT NULL DEFAULT 0,
    Rate FLOAT NULL DEFAULT 0,
    Amount FLOAT NULL DEFAULT 0,
    IsDeleted INT NULL
)
GO
-- Money received against supply.
CREATE TABLE tblsale_as_supply_recived (
    ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    eDate DATE NULL,
    vID INT NULL,
    rAmount FLOAT NULL DEFAULT 0,
    tKey INT NULL
)
GO
-- Items. ID is the item code typed by the user.
CREATE TABLE tblproducts (
    ID INT NOT NULL PRIMARY KEY,
    pTitle NVARCHAR(100) NULL,
    Packing NVARCHAR(50) NULL,
    pGroup NVARCHAR(50) NULL,
    CommType INT NULL DEFAULT 1,
    PurcComm FLOAT NULL DEFAULT 0,
    SaleComm FLOAT NULL DEFAULT 0,
    ScommNet FLOAT NULL DEFAULT 0,
    ScommCr FLOAT NULL DEFAULT 0,
    PAmountType INT NULL DEFAULT 1,
    SAmountType INT NULL DEFAULT 1,
    ScommType INT NOT NULL DEFAULT 0,
    Dexp NVARCHAR(100) NULL,
    smarketfee FLOAT NULL DEFAULT 0
)
GO
-- Purchase-bill lines. ID is highest id + 1 (PurchasDetailsNewId).
CREATE TABLE tblpurchasedetails (
    ID INT NOT NULL PRIMARY KEY,
    pKey INT NULL,
    ItemID INT NULL,
    Qty FLOAT NULL DEFAULT 0,
    Rate FLOAT NULL DEFAULT 0,
    Amount FLOAT NULL DEFAULT 0,
    eDate DATE NULL,
    IsDeleted INT NULL
)
GO
-- Which sales a bill line covers.
CREATE TABLE tblpurchasedetails_sl (
    id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    pdKey INT NULL,
    SaleID INT NULL
)
GO
-- Bill expenses. id is highest id + 1 (PurchaseexpenceNewId).
CREATE TABLE tblpurchaseexpence (
    id INT NOT NULL PRIMARY KEY,
    PurchaseID INT NULL,
    InstallmentNo INT NULL DEFAULT 0,
    MicsExpense FLOAT NULL DEFAULT 0,
    LabourExpence FLOAT NULL DEFAULT 0,
    TelePhonePostExpence FLOAT NULL DEFAULT 0,
    AccountantFee FLOAT NULL DEFAULT 0,
    NetPayAmount FLOAT NULL DEFAULT 0,
    VehicleRent FLOAT NULL DEFAULT 0,
    VehicleNumber NVARCHAR(50) NULL,
    IsDeleted INT NULL
)
GO
-- Purchase-commission returns. id is highest id + 1 (PurchaseReturnNewID).
CREATE TABLE tblpurchasecomm_r (
    id INT NOT NULL PRIMARY KEY,
    eDate DATE NULL,
    VendarID INT NULL,
    Amount FLOAT NULL DEFAULT 0,
    IsDeleted INT NULL
)
GO
-- Promises and reminders. Type is REC, PAY or OTH; IsDeleted stays NULL on live rows.
CREATE TABLE tblTaskReminders (
    id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Type NVARCHAR(3) NULL,
    AccID INT NULL DEFAULT 0,
    eDate DATE NULL,
    Comment NVARCHAR(MAX) NULL,
    IsDeleted INT NULL
)
GO
-- Settings: ref is not unique, DefaultRefValue joins every matching value.
CREATE TABLE tblDefaultValue (
    id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ref NVARCHAR(100) NULL,
    value NVARCHAR(MAX) NULL
)
GO
-- Program users; frm_User reads the first four columns by position. password is __3Des of the lower-cased code.
CREATE TABLE users (
    id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    name NVARCHAR(100) NULL,
    username NVARCHAR(50) NULL,
    password NVARCHAR(200) NULL,
    login INT NULL DEFAULT 0
)
GO
-- Screen rights: key is a DynamicMenu routine or form Tag, value one letter per right (open, new, edit, delete, list), A = allowed.
CREATE TABLE users_permission (
    id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [user] INT NULL,
    [key] NVARCHAR(100) NULL,
    [value] NVARCHAR(5) NULL
)
GO
-- Change log of sales and bills.
CREATE TABLE tbltranlog (
    id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    eID INT NULL,
    eDate DATE NULL,
    DocNo INT NULL,
    Type NVARCHAR(50) NULL,
    AccID INT NULL,
    PayDesc NVARCHAR(MAX) NULL,
    OldValue FLOAT NULL DEFAULT 0,
    NewValue FLOAT NULL DEFAULT 0,
    UserId INT NULL,
    IsDeleted INT NULL,
    eTime DATETIME NULL DEFAULT GETDATE()
)
GO
-- Saved daily summary (market), one row per day.
CREATE TABLE tblSummery (
    id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    eDate DATE NULL,
    NetSaleAmount FLOAT NOT NULL DEFAULT 0,
    NetSaleCommAmount FLOAT NOT NULL DEFAULT 0,
    SaleAmount FLOAT NOT NULL DEFAULT 0,
    SaleCommAmount FLOAT NOT NULL DEFAULT 0,
    TotalMarket FLOAT NOT NULL DEFAULT 0,
    bAmt FLOAT NOT NULL DEFAULT 0,
    bNetAmt FLOAT NOT NULL DEFAULT 0,
    bCommAmt FLOAT NOT NULL DEFAULT 0,
    bCommReAmt FLOAT NOT NULL DEFAULT 0,
    bRentAmt FLOAT NOT NULL DEFAULT 0,
    bPayAmt FLOAT NOT NULL DEFAULT 0,
    bEx1Amt FLOAT NOT NULL DEFAULT 0,
    bEx2Amt FLOAT NOT NULL DEFAULT 0,
    bEx3Amt FLOAT NOT NULL DEFAULT 0,
    bEx4Amt FLOAT NOT NULL DEFAULT 0,
    bDeffAmt FLOAT NOT NULL DEFAULT 0,
    Recived FLOAT NOT NULL DEFAULT 0,
    Payments FLOAT NOT NULL DEFAULT 0,
    Expenses FLOAT NOT NULL DEFAULT 0,
    CashInHand FLOAT NOT NULL DEFAULT 0,
    CashInHandLastDay FLOAT NOT NULL DEFAULT 0
)
GO
-- Scratch table of the agrai (daily sale) sheets, three accounts per row; emptied before each print.
CREATE TABLE tblsalesummery (
    id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    AccId1 INT NULL,
    AcTitle1 NVARCHAR(100) NULL,
    City1 NVARCHAR(100) NULL,
    Address1 NVARCHAR(400) NULL,
    PrevBalance1 FLOAT NULL,
    SaleAmount1 FLOAT NULL,
    AccId2 INT NULL,
    AcTitle2 NVARCHAR(100) NULL,
    City2 NVARCHAR(100) NULL,
    Address2 NVARCHAR(400) NULL,
    PrevBalance2 FLOAT NULL,
    SaleAmount2 FLOAT NULL,
    AccId3 INT NULL,
    AcTitle3 NVARCHAR(100) NULL,
    City3 NVARCHAR(100) NULL,
    Address3 NVARCHAR(400) NULL,
    PrevBalance3 FLOAT NULL,
    SaleAmount3 FLOAT NULL
)
GO
-- Consignment (ladan) numbers. id is highest id + 1 (ladanThreads.NewID).
CREATE TABLE tblladan (
    id INT NOT NULL PRIMARY KEY,
    ref_no NVARCHAR(100) NULL,
    eDate DATE NULL,
    AccID INT NULL,
    ItemID INT NULL,
    Qty FLOAT NULL DEFAULT 0,
    Rate FLOAT NULL DEFAULT 0,
    Amount FLOAT NULL DEFAULT 0
)
GO
-- Cold-store stock moves: Qty is + for goods in, - for goods out; a transfer's two rows share DocNo.
CREATE TABLE tblcoldstock (
    id INT NOT NULL PRIMARY KEY,
    eDate DATE NULL,
    Type NVARCHAR(20) NULL,
    DocNo INT NULL,
    AccID INT NULL,
    ItemID INT NULL,
    Qty FLOAT NOT NULL DEFAULT 0,
    PayDesc NVARCHAR(400) NULL
)
GO
-- The chart's balance (obalance) of every account a ledger row is written to, changed or taken from: debits less credits of its live rows.
CREATE TRIGGER trgTransactionACBalance ON tblTransactionAC AFTER INSERT, UPDATE, DELETE AS
UPDATE tblaccounts SET obalance = (SELECT COALESCE(SUM(Debit), 0) - COALESCE(SUM(Credit), 0) FROM tblTransactionAC
                                   WHERE AccID = tblaccounts.ID AND COALESCE(IsDeleted, 0) = 0)
WHERE ID IN (SELECT AccID FROM inserted UNION SELECT AccID FROM deleted)
GO
-- Accounts with their balance: debits less credits of the live ledger rows (Debit is shown as jama).
CREATE VIEW QryAccounts AS
SELECT a.ID, a.AcTitle, a.AcTitleEng, a.Type, a.Type1, a.Type2, a.City, a.Address, a.MobileNo, a.PhoneNo, a.obalance,
       COALESCE(t.Balance, 0) AS cBalance
FROM tblaccounts a
LEFT JOIN (SELECT AccID, SUM(Debit) - SUM(Credit) AS Balance
           FROM tblTransactionAC
           WHERE COALESCE(IsDeleted, 0) = 0
           GROUP BY AccID) t ON t.AccID = a.ID
GO
-- Opening amounts of every account (ledger Type N'ابتدائی رقم'); type is the account's category title.
CREATE VIEW qryopeningbalance AS
SELECT a.ID, a.AcTitle, a.Address, a.City, a.Type AS type,
       COALESCE(t.Debit, 0) AS Debit, COALESCE(t.Credit, 0) AS Credit, t.eDate, t.ID AS tid
FROM tblaccounts a
LEFT JOIN tblTransactionAC t ON t.AccID = a.ID AND t.Type = N'ابتدائی رقم' AND COALESCE(t.IsDeleted, 0) = 0
GO
-- Live sale lines with their sale header: ID is the sale number, AcTitle the buyer.
CREATE VIEW QrySaleDetails AS
SELECT sp.ID, sp.eDate, sp.vID, v.AcTitle AS VenderName, sp.NetSaleVenderName, sp.EntryGroup,
       sp.iID, p.pTitle, p.Packing,
       s.CustomerID, a.AcTitle, a.City, s.Qty, s.Rate, s.Comm, s.CommAmount, s.TotlaAmount, s.RecivedAmount,
       s.smarketfee, s.SaleAsSupply
FROM tblsaledetails s
INNER JOIN tblSalePurchaseTran sp ON sp.ID = s.sKey
INNER JOIN tblaccounts a ON a.ID = s.CustomerID
LEFT JOIN tblaccounts v ON v.ID = sp.vID
LEFT JOIN tblproducts p ON p.ID = sp.iID
WHERE sp.SaleStatus = 'YES' AND COALESCE(sp.IsDeleted, 0) = 0 AND COALESCE(s.IsDeleted, 0) = 0
GO
-- Live purchase-bill lines with their bill header and expenses: ID is the bill number, AcTitle the seller.
CREATE VIEW QryPurchaseDetails AS
SELECT tr.ID, tr.eDate, tr.vID, a.AcTitle, a.City, tr.NetSaleVenderName, tr.pNote,
       pd.ItemID, p.pTitle, p.Packing, pd.Qty, pd.Rate, pd.Amount,
       tr.PurchaseQty, tr.PurchaseAmount, tr.PurchaseComm, tr.PurchaseCommAmount, tr.PurchaseComm_r, tr.PurchaseCommAmount_r,
       tr.AmountDefrenceSale_Purchase, tr.TotalPurchaseExpence, tr.TotalPurchaseAmount, tr.PayAmount,
       e.VehicleNumber, e.VehicleRent, e.LabourExpence, e.AccountantFee, e.TelePhonePostExpence, e.MicsExpense, e.NetPayAmount
FROM tblpurchasedetails pd
INNER JOIN tblSalePurchaseTran tr ON tr.ID = pd.pKey
LEFT JOIN tblaccounts a ON a.ID = tr.vID
LEFT JOIN tblproducts p ON p.ID = pd.ItemID
LEFT JOIN tblpurchaseexpence e ON e.PurchaseID = tr.ID AND COALESCE(e.IsDeleted, 0) = 0
WHERE COALESCE(pd.IsDeleted, 0) = 0 AND COALESCE(tr.IsDeleted, 0) = 0
GO
-- Every live sale with the quantity already put on bills; PurchaseIds lists those bills (NULL when none).
CREATE VIEW QrySaleRemainingBills AS
SELECT s.eDate, s.ID AS SaleId, s.vID AS VenderId, a.AcTitle AS VenderName, s.iID AS ItemId, p.pTitle AS ItemName,
       s.TotalSaleAmount AS Amount, s.SaleQty, b.PurchaseQty,
       COALESCE(s.SaleQty, 0) - COALESCE(b.PurchaseQty, 0) AS RemainingQty, b.PurchaseIds
FROM tblSalePurchaseTran s
LEFT JOIN tblaccounts a ON a.ID = s.vID
LEFT JOIN tblproducts p ON p.ID = s.iID
LEFT JOIN (SELECT sl.SaleID, SUM(pd.Qty) AS PurchaseQty, STRING_AGG(CONVERT(NVARCHAR(MAX), pd.pKey), ',') AS PurchaseIds
           FROM tblpurchasedetails_sl sl
           INNER JOIN tblpurchasedetails pd ON pd.ID = sl.pdKey
           WHERE COALESCE(pd.IsDeleted, 0) = 0
           GROUP BY sl.SaleID) b ON b.SaleID = s.ID
WHERE s.SaleStatus = 'YES' AND COALESCE(s.IsDeleted, 0) = 0
GO
-- The same list for all sellers at once (the full view of frmSaleRemainingForBill, which leaves out the rows whose
-- PurchaseQty is SaleQty*2): a sale billed in full answers SaleQty*2 there, any other its billed quantity.
CREATE VIEW QrySaleRemainingBillsCombine AS
SELECT eDate, SaleId, VenderId, VenderName, ItemId, ItemName, Amount, SaleQty,
       CASE WHEN PurchaseQty >= SaleQty THEN SaleQty * 2 ELSE PurchaseQty END AS PurchaseQty, RemainingQty, PurchaseIds
FROM QrySaleRemainingBills
GO
-- Fixed accounts: cash, the opening-balance contra account and the accounts the settings default to.
INSERT INTO tblaccounts (ID, AcTitle, AcTitleEng, Type) VALUES
(10001, N'نقد', N'Cash', N'نقد'),
(30101, N'کریڈٹ ڈیبٹ نوٹ', N'Credit Debit Note', N'اخراجات'),
(30661, N'گاڑی کرایہ', N'Vehicle Rent', N'اخراجات'),
(30662, N'مارکیٹ فیس', N'Market Fee', N'اخراجات'),
(30663, N'ڈاک تار', N'Post and Telephone', N'اخراجات'),
(30664, N'دیگر خرچ', N'Other Expense', N'اخراجات'),
(80601, N'ابتدائی رقوم', N'Opening Balances', N'مستقل کھاتہ جات'),
(80602, N'تنخواہ', N'Wages', N'مستقل کھاتہ جات'),
(80651, N'نقد فروخت', N'Cash Sale', N'مستقل کھاتہ جات'),
(80652, N'ادھار فروخت', N'Credit Sale', N'مستقل کھاتہ جات'),
(80653, N'نقد فروخت کمیشن', N'Cash Sale Commission', N'مستقل کھاتہ جات'),
(80654, N'ادھار فروخت کمیشن', N'Credit Sale Commission', N'مستقل کھاتہ جات'),
(80655, N'مارکیٹ فیس فروخت', N'Sale Market Fee', N'مستقل کھاتہ جات'),
(80661, N'خالص خرید', N'Net Purchase', N'مستقل کھاتہ جات'),
(80662, N'خرید', N'Purchase', N'مستقل کھاتہ جات'),
(80663, N'خرید کمیشن', N'Purchase Commission', N'مستقل کھاتہ جات'),
(80664, N'مزدوری', N'Labour', N'مستقل کھاتہ جات'),
(80665, N'ریٹ کا فرق', N'Rate Difference', N'مستقل کھاتہ جات'),
(80666, N'کمیشن واپسی', N'Commission Return', N'مستقل کھاتہ جات')
GO
-- Settings the code reads, with the values frm_settings saves when a box is left empty.
INSERT INTO tblDefaultValue (ref, value) VALUES
('TotalKgInMun', N'40'),
('SalecommText', N'نگیانہ'),
('gPurchaseCommType', N'asVender'),
('Recived_cash_account', N'10001'),
('Payment_cash_account', N'10001'),
('bakri_cash_account', N'10001'),
('Wages_account', N'80602'),
('CrDrNote_account', N'30101'),
('Sale_Cash_Account', N'80651'),
('Sale_Credit_Account', N'80652'),
('Sale_Comm_Cash_Account', N'80653'),
('Sale_Comm_Credit_Account', N'80654'),
('smarketfee_account', N'80655'),
('Purc_Net_Account', N'80661'),
('Purc_Account', N'80662'),
('Purc_Commission_Account', N'80663'),
('Purc_Rate_def_Account', N'80665'),
('Purc_Commission_Return_Account', N'80666'),
('Bill_Vehicle_Rent_Account', N'30661'),
('Bill_Expence_1_Account', N'80664'),
('Bill_Expence_2_Account', N'30662'),
('Bill_Expence_3_Account', N'30663'),
('Bill_Expence_4_Account', N'30664'),
('Bill_Expence_1_Caption', N'مزدوری'),
('Bill_Expence_2_Caption', N'مارکیٹ فیس'),
('Bill_Expence_3_Caption', N'ڈاک تار'),
('Bill_Expence_4_Caption', N'دیگر خرچ')
GO
-- The admin user (code "admin", stored as Common.EncryptDecrypt.Encrypt("admin")), marked as the logged-in user.
INSERT INTO users (name, username, password, login) VALUES (N'ایڈمن', N'admin', N'dA8zrrnkSy0=', 1)
GO
-- Admin may open every screen: each DynamicMenu routine and the form Tags that differ from it.
INSERT INTO users_permission ([user], [key], [value]) VALUES
(1, N'_formeDailyReportFVMarket', N'AAAAA'),
(1, N'frm_rpt_DailyReport', N'AAAAA'),
(1, N'_formeKisan', N'AAAAA'),
(1, N'_formUser', N'AAAAA'),
(1, N'_formSettings', N'AAAAA'),
(1, N'_frmReminderCalendar', N'AAAAA'),
(1, N'_frmChartOfAccounts', N'AAAAA'),
(1, N'_OpeningAccount', N'AAAAA'),
(1, N'_form_adaigi', N'AAAAA'),
(1, N'_form_wasooli', N'AAAAA'),
(1, N'_frmRecivedVoucher', N'AAAAA'),
(1, N'_frmPaymentVoucher', N'AAAAA'),
(1, N'_frmGeneralVoucher', N'AAAAA'),
(1, N'_frmExpenceVoucher', N'AAAAA'),
(1, N'_frmWagesVoucher', N'AAAAA'),
(1, N'_frmCrDrNoteVoucher', N'AAAAA'),
(1, N'_frmChartOfTrans', N'AAAAA'),
(1, N'_foritemss', N'AAAAA'),
(1, N'_formsales', N'AAAAA'),
(1, N'_formkhareed', N'AAAAA'),
(1, N'_formgroupsaledetail', N'AAAAA'),
(1, N'_formgariees', N'AAAAA'),
(1, N'_formkhareed_fk_byad_bnm', N'AAAAA'),
(1, N'_form_customernotreceived', N'AAAAA'),
(1, N'_formalbikri', N'AAAAA'),
(1, N'_formcomisionwapsi', N'AAAAA'),
(1, N'_formkhareedbill', N'AAAAA'),
(1, N'_form_faharist_seasonal', N'AAAAA'),
(1, N'_formkhareedbyfk', N'AAAAA'),
(1, N'_formkhareedbydate', N'AAAAA'),
(1, N'_formkhareedbyasia', N'AAAAA'),
(1, N'_frmkhareedbyasia', N'AAAAA'),
(1, N'_formfarokht_by_kk', N'AAAAA'),
(1, N'_formfarokhtbyasia', N'AAAAA'),
(1, N'_formfarokht_by_date', N'AAAAA'),
(1, N'_frmfarokht_by_date', N'AAAAA'),
(1, N'_formfarokht_by_fk', N'AAAAA'),
(1, N'_formladankhareed', N'AAAAA'),
(1, N'_formDailyCashFlow', N'AAAAA'),
(1, N'_form_stock_transfer', N'AAAAA'),
(1, N'_form_stock_out', N'AAAAA'),
(1, N'_form_stock_in', N'AAAAA'),
(1, N'_form_cold_item', N'AAAAA'),
(1, N'_form_all_customer_detail', N'AAAAA')
GO
