-- The company database: the tables, views and stored procedures that the program uses, and the
-- first rows of a new company file. Statements are separated by GO lines; each CREATE TABLE keeps
-- one column a line, so that maintenance can add a missing column from its line. Dates and times
-- are text (yyyy/MM/dd, HH:mm). The first user is added by FrmProgressBackup, not here.
GO
CREATE TABLE SettingSystem (
    TypeCalendarNo int,
    ShowSetup int,
    StatsCardNo int,
    TypeCardNo int,
    TypePayPoint int,
    WarningDays int,
    BookingDay int,
    DayNoInstallement int,
    BarcodeInvoice bit,
    ChRoundSales bit,
    PostType bit,
    ShowIcons bit,
    ShowDetailsForm bit,
    SendSMSCusto bit,
    ChSelectPrint bit,
    TableInvoice bit,
    SelectDepPos bit,
    PriceDeci nvarchar(50),
    TimeOrder nvarchar(50),
    CashierUnder nvarchar(255),
    DisPercent float,
    MinAmount float,
    DisPoint float,
    PassWordUser nvarchar(50)
)
GO
CREATE TABLE CompanyInformation (
    CompanyCode int,
    CINameArb nvarchar(255),
    CINameEng nvarchar(255),
    CIVATNo nvarchar(50),
    CIImage image,
    CIAddressArb nvarchar(255),
    CIAddressEng nvarchar(255),
    CountryID int,
    CConNameArb nvarchar(100),
    CConNameEng nvarchar(100),
    CityID int,
    CityNameArb nvarchar(100),
    CityNameEng nvarchar(100),
    Phone nvarchar(50),
    Fax nvarchar(50),
    Emails nvarchar(255),
    PBox nvarchar(50)
)
GO
CREATE TABLE BranchsAndWarehouse (
    BWCode int NOT NULL PRIMARY KEY,
    BwCodeID nvarchar(50),
    BWBrWaName nvarchar(100),
    BWBrWaNameEng nvarchar(100),
    BWType int,
    BWPhone nvarchar(50),
    BWFax nvarchar(50),
    BWVatNo nvarchar(50) DEFAULT (''),
    BWImage image
)
GO
CREATE TABLE FinancialYear (
    FinancialID int NOT NULL PRIMARY KEY,
    FinancialName nvarchar(100),
    BeginingFYGr nvarchar(50),
    EndingFYGr nvarchar(50),
    Status bit,
    Archive bit
)
GO
CREATE TABLE Currency (
    CurrencyCode nvarchar(50),
    CurrencyCodeEng nvarchar(50),
    CurrencyName nvarchar(100),
    CurrencyNameEng nvarchar(100),
    CurrencyPart nvarchar(100),
    CurrencyPartEng nvarchar(100),
    LocalOrForiegn int
)
GO
CREATE TABLE UsersData (
    UserID int NOT NULL PRIMARY KEY,
    UserName nvarchar(100),
    UserPassword nvarchar(255),
    NoActive bit DEFAULT (0),
    TypeUser int DEFAULT (0),
    MinuteWait int DEFAULT (0),
    DiscountCash float,
    FingerPrint ntext
)
GO
CREATE TABLE UserDataPermission (
    UserID int,
    BranchID int,
    PermssisonString nvarchar(max),
    WareHouseID int,
    WarehouseFromID int,
    BranchFromID int,
    CashierID int,
    SalesmanID int,
    CostCenterID int
)
GO
CREATE TABLE UserDataPermissionHR (
    UserID int,
    BranchID int,
    PermssisonString nvarchar(max)
)
GO
CREATE TABLE AllTransfer (
    ID int IDENTITY(1,1) PRIMARY KEY,
    TransferDesc nvarchar(255),
    FrmValue int,
    OperationType int,
    DocNo nvarchar(50),
    BranchID int,
    UserID int,
    PCName nvarchar(100),
    TransferDate nvarchar(50),
    TransferTime nvarchar(50),
    AmountBefore float,
    AmountAfter float,
    RecordsBefore int,
    RecordsAfter int,
    DateBefore nvarchar(50),
    DateAfter nvarchar(50)
)
GO
CREATE TABLE TreeAccount (
    AccID nvarchar(50) NOT NULL PRIMARY KEY,
    AccName nvarchar(100),
    AccNameEng nvarchar(100),
    MainAccountNo nvarchar(50),
    MainFinalAccount int,
    MainOrSub int,
    LevelAccount int,
    MaxBalance money,
    AccPeriod nvarchar(50),
    JoinCostCenter bit,
    TaxNo nvarchar(50),
    TypeCash int
)
GO
CREATE TABLE AccountBalance (
    AccID nvarchar(50),
    BranchID int,
    FinancialID int,
    MainAccountNo nvarchar(50),
    StartDebit money,
    StartCredit money,
    BalanceDebit money,
    BalanceCredit money,
    VirualBalance money
)
GO
CREATE TABLE MainAccCompany (
    AccountValue int,
    AccountID nvarchar(50)
)
GO
CREATE TABLE MoveGaid (
    MoveID int NOT NULL PRIMARY KEY,
    DateGr nvarchar(50),
    BranchID int,
    FinancialID int
)
GO
CREATE TABLE MoveGaidDetail (
    ID int IDENTITY(1,1) PRIMARY KEY,
    MoveID int,
    AccID nvarchar(50),
    Debit float,
    Credit float,
    DocNo int,
    GaneralType int,
    BranchID int,
    FinancialID int
)
GO
CREATE TABLE AllVouchers (
    FrmValueVoucher int,
    InvoiceNo int,
    TypeDoc int,
    VoucherAmount float,
    CheckDate nvarchar(50),
    PromissoryStats bit,
    BranchID int,
    FinancialID int
)
GO
CREATE TABLE MainData (
    MDCode int NOT NULL PRIMARY KEY,
    MName nvarchar(100),
    MNameEng nvarchar(100),
    MFrmValue int,
    MBranchID int,
    MNotes nvarchar(50),
    PerNo int,
    MAccID nvarchar(50),
    PrintName nvarchar(100),
    PrintName1 nvarchar(100)
)
GO
CREATE TABLE MainDataDefault (
    MDDValueNo int,
    MDDName nvarchar(100),
    MDDNameEng nvarchar(100),
    MDDFrmValue int
)
GO
CREATE TABLE GroupOrder (
    MDCodeGroup int,
    BranchID int,
    Active int,
    GroupIndex int
)
GO
CREATE TABLE Items (
    ItemID nvarchar(50) NOT NULL PRIMARY KEY,
    ItemName nvarchar(255),
    ItemNameEng nvarchar(255),
    TypeItems int,
    StatsItems int DEFAULT (0),
    MDCodeGroup int,
    MDCodeUnit int,
    AmountVan float,
    RequestQuantity float,
    RequestPoint float,
    ExpireDayNo int,
    Images image
)
GO
CREATE TABLE UnitsItems (
    ID int IDENTITY(1,1) PRIMARY KEY,
    ItemID nvarchar(50),
    UnitID int,
    BranchID int,
    Qty float,
    UnitBarcode nvarchar(50),
    UnitSalesPrice float,
    UnitPriceAverage float,
    UnitPriceCost float,
    UnitPriceCostOpen float
)
GO
CREATE TABLE Quantity (
    ItemID nvarchar(50),
    BranchID int,
    WareHouseID int,
    BatchNo nvarchar(50) DEFAULT (''),
    ExpireDate nvarchar(50) DEFAULT (''),
    QuantityAv float,
    QuantityIn float
)
GO
CREATE TABLE JoinItems (
    JoinItem nvarchar(50),
    ItemID nvarchar(50),
    UnitID int,
    Qty float
)
GO
CREATE TABLE ProviderCustomers (
    ProviderCustomerID int NOT NULL PRIMARY KEY,
    PCName nvarchar(100),
    PCNameEng nvarchar(100),
    AccID nvarchar(50),
    BranchID int,
    FrmValueCust int
)
GO
CREATE TABLE SalesManInfo (
    SalesManCode int,
    SalName nvarchar(100),
    SalNameEng nvarchar(100),
    BranchID int,
    HisWarhouse int
)
GO
CREATE TABLE CarsData (
    NoID int,
    TypeCar nvarchar(100),
    PlantNo nvarchar(50)
)
GO
CREATE TABLE CustomersPoints (
    PoCustomerCardNo nvarchar(50),
    PoCustomerType int,
    PoCustomerName nvarchar(100),
    PoCustomerMobile nvarchar(50),
    PoCustomerAddress nvarchar(200),
    PoOpenBalance float,
    PoMoveBalance float
)
GO
CREATE TABLE ComissionBank (
    TypeCash int,
    BranchID int,
    FundID int,
    ToAmount float,
    Comiss float
)
GO
CREATE TABLE AllInvoices (
    InvoiceCode int NOT NULL PRIMARY KEY,
    InvoiceID int,
    InvoiceIDR int,
    FrmValue int,
    BranchID int,
    FinancialID int,
    UserID int,
    CashierID int,
    PrCuID int,
    CustomerName nvarchar(100),
    DateGr nvarchar(50),
    DateHi nvarchar(50),
    TimeIN nvarchar(50),
    DueDate nvarchar(20),
    DateEnd nvarchar(50),
    ProvInvNo nvarchar(50),
    ProvInvDate nvarchar(50),
    TotalInv money,
    DiscountInv money,
    NetInv money,
    PofitInvoice money,
    BonusPercent money,
    TaxAmount money,
    PerTaxAmount float,
    PCTaxNo nvarchar(50),
    CustPoint money,
    Note ntext,
    Done bit,
    BookMark bit,
    UpdatePrice int,
    PayType int,
    OrderPurchase int,
    PriceID int,
    QutationID int,
    ReturnInvoiceID int,
    SalesManCode int,
    CopyNo int,
    CostCenterID int,
    AccID nvarchar(50),
    AccCashID nvarchar(50),
    AccCheckID nvarchar(50),
    CarID int,
    EmployeeID nvarchar(50),
    PostionID int,
    DeliveryID int,
    PointActive int,
    OrderPosNo int,
    TablePosNo int,
    TypeOrderPos int,
    TypeReturn int,
    DateDelivery nvarchar(50),
    TimeDelivery nvarchar(50),
    BookingID int,
    PreparationID int,
    WaybillNo nvarchar(50),
    QrCode image
)
GO
CREATE TABLE AllInvoicesDetails (
    ID int IDENTITY(1,1) PRIMARY KEY,
    InvoiceCode int,
    ItemID nvarchar(50),
    UnitID int,
    WarehouseID int,
    BatchNo nvarchar(50),
    Quantity float,
    QuantityBouns float,
    QuantityFull float,
    Price money,
    TotalDetails money,
    DiscountDetails money,
    TaxDetails money,
    TaxPerItem float,
    NetDetails money,
    CostPrice money,
    OtherPrice money,
    OfferItem nvarchar(50),
    ProductItem nvarchar(50),
    SerialNo ntext,
    NotesItem ntext,
    ItemSpID nvarchar(50),
    UnitSpID int,
    QuantitySpFull float,
    EmployeeID nvarchar(50),
    ComisEmp float,
    SpecialNo int,
    SpeciaQty float,
    SpeciaPrice money,
    SpeciaState nvarchar(50)
)
GO
CREATE TABLE AllInvoicesDetailsPayment (
    InvoiceCode int,
    InvoiceID int,
    FrmValue int,
    BranchID int,
    FinancialID int,
    NameSales nvarchar(100),
    MobileSales nvarchar(50),
    AddressSales nvarchar(200),
    MobileCustomer nvarchar(50),
    AddressCustomer nvarchar(200),
    CardNoCustomer nvarchar(50),
    AccCashID nvarchar(50),
    AccCheckID nvarchar(50),
    AccChangeID nvarchar(50),
    PaymentInv money,
    RemainInv money,
    AmountCash money,
    AmountVBank money,
    PaymentAmount money,
    RemainAmount money,
    ChangeAmount money,
    PointAmount money,
    BookingAmount money,
    ComissCard float,
    RoundAmount float,
    AmountCashNote nvarchar(255),
    AmountVBankNote nvarchar(255),
    ChangeAmountNote nvarchar(255),
    AmountPointNote nvarchar(255),
    CheckNo nvarchar(50),
    CheckDate nvarchar(50),
    RetunChangeID int,
    BankCardTypeID int,
    BookNoID int
)
GO
CREATE TABLE CostProduction (
    CostNo int,
    CostValue int,
    CostName nvarchar(100),
    CostNameEng nvarchar(100),
    CostStats int,
    CostType int,
    CostPercent float,
    AccID nvarchar(50)
)
GO
CREATE TABLE ExpensesProduction (
    InvoiceCode int,
    BranchID int,
    CostNo int,
    CostPerValue float,
    CostAmount float,
    CostNotes ntext
)
GO
CREATE TABLE DistributionExpenses (
    InvoiceCode int,
    BranchID int,
    DateGr nvarchar(50),
    TimeIN nvarchar(50),
    FromDate nvarchar(50),
    ToDate nvarchar(50),
    Note ntext,
    CostID int,
    AccID nvarchar(50),
    DisType int,
    CostPerValue float,
    CostAmount float,
    CostNotes ntext
)
GO
CREATE TABLE EmployeesDetails (
    EmployeeCode nvarchar(50),
    EmployeeNameA nvarchar(100),
    EmployeeNameE nvarchar(100),
    BranchID int,
    Active int DEFAULT (0),
    AccIDDe nvarchar(50),
    Gender int,
    MaritalStatus int,
    Nationality int,
    Qualification int,
    Professions int,
    EmpType int,
    JobID int,
    JobDepartment int,
    JobManager int,
    CostCenter int,
    Bank int,
    DOB nvarchar(50),
    Major nvarchar(100),
    PassportNo nvarchar(50),
    ResidenceNo nvarchar(50),
    Mobile nvarchar(50),
    Phone nvarchar(50),
    Email nvarchar(100),
    AddressA nvarchar(255),
    AddressE nvarchar(255),
    EmpPassword nvarchar(255),
    ImageLog nvarchar(255),
    DateWork nvarchar(50),
    DateWorkJob nvarchar(50),
    AccNo nvarchar(50),
    AccIDSD nvarchar(50),
    AccIDOh nvarchar(50),
    AccIDLoans nvarchar(50)
)
GO
CREATE TABLE EmployessPeriod (
    EmployeeCode nvarchar(50),
    DayID int,
    PeriodNo int,
    FromTime nvarchar(50),
    ToTime nvarchar(50),
    HourseAll float,
    AveBouns float,
    AveAbsen float,
    AveLeat float,
    MuLeat float
)
GO
CREATE TABLE LeaveDays (
    DayID int,
    DayValue int,
    NameDayArb nvarchar(50),
    NameDayEng nvarchar(50),
    Status bit
)
GO
CREATE TABLE Contracts (
    ContractID int,
    EmployeeCode nvarchar(50),
    ContractType nvarchar(50),
    ContractStatusID nvarchar(50),
    ContractStart nvarchar(50),
    ContractEnd nvarchar(50),
    WorkingDays int,
    WorkingHours float,
    NoOfVacationDay int,
    NoOfTicket int,
    PayType nvarchar(50),
    BasicSalary float,
    HousingAllow float,
    TransAllow float,
    HealthInsurance float,
    OtherAllow float,
    TicketAmount float,
    Net float,
    SocialnsuranceAmount float
)
GO
CREATE TABLE EmailSettings (
    SenderName nvarchar(255),
    UserName nvarchar(255),
    Password nvarchar(255)
)
GO
CREATE TABLE SettingEmailInvoice (
    DetailArb nvarchar(max),
    DetailEng nvarchar(max),
    BGImage image
)
GO
CREATE TABLE Synchronization (
    BranchID int,
    PC_Name nvarchar(100),
    SynGaidEntry bit,
    Manual int
)
GO
CREATE TABLE TasksMessages (
    UserID int,
    ReadTask bit
)
GO
CREATE VIEW ViewCompanyData AS
SELECT CompanyCode, CINameArb, CINameEng, CIVATNo, CIImage, CIAddressArb, CIAddressEng, CountryID, CConNameArb, CConNameEng,
    CityID, CityNameArb, CityNameEng, Phone, Fax, Emails, PBox
FROM CompanyInformation
GO
CREATE VIEW ViewUsersBranch AS
SELECT UsersData.UserID, UsersData.UserName, UsersData.NoActive, UserDataPermission.BranchID
FROM UsersData
JOIN UserDataPermission ON UserDataPermission.UserID = UsersData.UserID
GO
CREATE VIEW ViewChartOfAccount AS
SELECT TreeAccount.AccID, TreeAccount.AccName, TreeAccount.AccNameEng, TreeAccount.MainAccountNo, TreeAccount.MainFinalAccount,
    TreeAccount.MainOrSub, TreeAccount.LevelAccount, AccountBalance.BranchID, AccountBalance.FinancialID,
    AccountBalance.StartDebit, AccountBalance.StartCredit, AccountBalance.BalanceDebit, AccountBalance.BalanceCredit,
    ISNULL(AccountBalance.StartDebit, 0) + ISNULL(AccountBalance.BalanceDebit, 0) - ISNULL(AccountBalance.StartCredit, 0) - ISNULL(AccountBalance.BalanceCredit, 0) AS Balance
FROM TreeAccount
JOIN AccountBalance ON AccountBalance.AccID = TreeAccount.AccID
GO
CREATE VIEW ViewMovementsEntry AS
SELECT MoveGaidDetail.MoveID, MoveGaidDetail.DocNo, MoveGaidDetail.GaneralType, MoveGaidDetail.BranchID, MoveGaidDetail.FinancialID,
    MoveGaidDetail.AccID, MoveGaidDetail.Debit, MoveGaidDetail.Credit, MoveGaid.DateGr
FROM MoveGaidDetail
LEFT JOIN MoveGaid ON MoveGaid.MoveID = MoveGaidDetail.MoveID
GO
CREATE VIEW TrialBal AS
SELECT MoveGaidDetail.AccID, MoveGaidDetail.BranchID, MoveGaidDetail.FinancialID, MoveGaid.DateGr, MoveGaidDetail.Debit, MoveGaidDetail.Credit
FROM MoveGaidDetail
JOIN MoveGaid ON MoveGaid.MoveID = MoveGaidDetail.MoveID
GO
CREATE VIEW ViewAllVouchers_VouchersDetails AS
SELECT FrmValueVoucher, InvoiceNo, TypeDoc, VoucherAmount, CheckDate, PromissoryStats, BranchID, FinancialID
FROM AllVouchers
GO
CREATE VIEW ViewDueDate AS
SELECT InvoiceCode, InvoiceID, FrmValue, BranchID, FinancialID, PrCuID, PayType, DueDate, NetInv AS NetTotal
FROM AllInvoices
WHERE PayType = 1
GO
CREATE VIEW ViewUnitItems AS
SELECT MDCode, MName, MNameEng
FROM MainData
WHERE MFrmValue = 1
GO
CREATE VIEW ViewItems AS
SELECT Items.ItemID, Items.ItemName, Items.ItemNameEng, Items.RequestQuantity, Items.RequestPoint, Items.ExpireDayNo,
    Quantity.BranchID, Quantity.WareHouseID, Quantity.BatchNo, Quantity.ExpireDate, Quantity.QuantityAv
FROM Items
JOIN Quantity ON Quantity.ItemID = Items.ItemID
GO
CREATE VIEW ViewUnits AS
SELECT UnitsItems.ItemID, UnitsItems.UnitID, UnitsItems.BranchID, UnitsItems.Qty, UnitsItems.UnitBarcode, UnitsItems.UnitSalesPrice,
    UnitsItems.UnitPriceAverage, U.MName, U.MNameEng, Items.ItemName, Items.ItemNameEng, Items.AmountVan
FROM UnitsItems
JOIN Items ON Items.ItemID = UnitsItems.ItemID
LEFT JOIN MainData U ON U.MDCode = UnitsItems.UnitID
GO
CREATE VIEW ViewIndexOfItems AS
SELECT UnitsItems.ItemID, Items.ItemName, Items.ItemNameEng, Items.AmountVan, UnitsItems.UnitID, UnitsItems.BranchID, UnitsItems.UnitBarcode,
    ISNULL(Quantity.BatchNo, '') AS BatchNo
FROM UnitsItems
JOIN Items ON Items.ItemID = UnitsItems.ItemID
LEFT JOIN Quantity ON Quantity.ItemID = UnitsItems.ItemID AND Quantity.BranchID = UnitsItems.BranchID
GO
CREATE VIEW ViewWarehouseItems AS
SELECT Quantity.ItemID, Quantity.BranchID, Quantity.WareHouseID, W.BWBrWaName, W.BWBrWaNameEng
FROM Quantity
JOIN BranchsAndWarehouse W ON W.BWCode = Quantity.WareHouseID
GO
CREATE VIEW ViewQuantityJoin AS
SELECT JoinItems.JoinItem, JoinItems.ItemID, Quantity.BranchID, Quantity.WareHouseID, Quantity.QuantityAv / JoinItems.Qty AS qtyav
FROM JoinItems
JOIN Quantity ON Quantity.ItemID = JoinItems.ItemID
GO
CREATE VIEW View_Complex AS
SELECT JoinItems.JoinItem, JoinItems.ItemID, JoinItems.UnitID, JoinItems.Qty, Items.ItemName, Items.ItemNameEng, U.MName, U.MNameEng,
    Quantity.BranchID, Quantity.WareHouseID, Quantity.BatchNo, W.BWBrWaName, W.BWBrWaNameEng, UnitsItems.UnitPriceAverage
FROM JoinItems
JOIN Items ON Items.ItemID = JoinItems.ItemID
JOIN Quantity ON Quantity.ItemID = JoinItems.ItemID
LEFT JOIN MainData U ON U.MDCode = JoinItems.UnitID
LEFT JOIN BranchsAndWarehouse W ON W.BWCode = Quantity.WareHouseID
LEFT JOIN UnitsItems ON UnitsItems.ItemID = JoinItems.ItemID AND UnitsItems.UnitID = JoinItems.UnitID AND UnitsItems.BranchID = Quantity.BranchID
GO
CREATE VIEW View_CostProduction AS
SELECT CostProduction.CostNo, CostProduction.CostValue, CostProduction.CostName, CostProduction.CostNameEng, CostProduction.CostStats,
    CostProduction.CostType, CostProduction.CostPercent, CostProduction.AccID, TreeAccount.AccName, TreeAccount.AccNameEng
FROM CostProduction
LEFT JOIN TreeAccount ON TreeAccount.AccID = CostProduction.AccID
GO
CREATE VIEW ViewEmployees AS
SELECT EmployeeCode, EmployeeNameA, EmployeeNameE, BranchID, Active, AccIDDe
FROM EmployeesDetails
GO
CREATE VIEW ViewEmployessStatus AS
SELECT EmployeeCode, EmployeeNameA, EmployeeNameE, BranchID, Active
FROM EmployeesDetails
GO
CREATE VIEW ViewAllInvoice AS
SELECT AllInvoices.InvoiceCode, AllInvoices.InvoiceID, AllInvoices.FrmValue, AllInvoices.BranchID, AllInvoices.FinancialID, AllInvoices.UserID,
    AllInvoices.CashierID, AllInvoices.PrCuID, AllInvoices.CustomerName, AllInvoices.DateGr, AllInvoices.TimeIN, AllInvoices.DueDate,
    AllInvoices.DateEnd, AllInvoices.TotalInv, AllInvoices.DiscountInv, AllInvoices.NetInv, AllInvoices.BonusPercent, AllInvoices.TaxAmount,
    AllInvoices.BookMark, AllInvoices.PayType, AllInvoices.SalesManCode, AllInvoices.CarID, AllInvoices.TablePosNo, AllInvoices.OrderPosNo,
    AllInvoices.TypeOrderPos, AllInvoices.DateDelivery, AllInvoices.TimeDelivery, AllInvoices.Note,
    P.AccCashID, P.AccCheckID, P.AmountCash, P.AmountVBank, P.BankCardTypeID
FROM AllInvoices
LEFT JOIN AllInvoicesDetailsPayment P ON P.InvoiceCode = AllInvoices.InvoiceCode
GO
CREATE VIEW ViewAllInvoice_InvoiceDetails AS
SELECT D.ID, D.InvoiceCode, D.ItemID, D.UnitID, D.WarehouseID, D.BatchNo, D.Quantity, D.QuantityBouns, D.QuantityFull, D.Price,
    D.TotalDetails, D.DiscountDetails, D.TaxDetails, D.TaxPerItem, D.NetDetails, D.CostPrice, D.OtherPrice, D.OfferItem, D.ProductItem,
    D.SerialNo, D.NotesItem, D.ItemSpID, D.UnitSpID, D.QuantitySpFull, D.EmployeeID, D.ComisEmp, D.SpecialNo, D.SpeciaQty,
    D.SpeciaPrice, D.SpeciaState,
    A.InvoiceID, A.InvoiceID AS InvNo, A.FrmValue, A.BranchID, A.FinancialID, A.UserID, A.CashierID, A.PrCuID, A.CustomerName,
    A.DateGr, A.DateHi, A.TimeIN, A.DueDate, A.DateEnd, A.ProvInvNo, A.ProvInvDate, A.TotalInv, A.DiscountInv, A.NetInv,
    A.PofitInvoice, A.BonusPercent, A.TaxAmount, A.PerTaxAmount, A.PCTaxNo, A.CustPoint, A.Note, A.Done, A.BookMark, A.UpdatePrice,
    A.PayType, A.OrderPurchase, A.PriceID, A.QutationID, A.ReturnInvoiceID, A.SalesManCode, A.CopyNo, A.CostCenterID, A.AccID,
    A.CarID, A.PostionID, A.DeliveryID, A.PointActive, A.OrderPosNo, A.TablePosNo, A.TypeOrderPos, A.TypeReturn, A.DateDelivery,
    A.TimeDelivery, A.BookingID, A.PreparationID, A.WaybillNo,
    Items.ItemName, Items.ItemNameEng, Items.AmountVan, Items.MDCodeGroup, G.PrintName,
    U.MName AS Unit, U.MNameEng AS UnitEng, W.BWBrWaName AS Warehouse, W.BWBrWaNameEng AS WarehouseEng,
    ProviderCustomers.PCName, ProviderCustomers.PCNameEng,
    P.AccCashID, P.AccCheckID, P.AmountVBank, P.BankCardTypeID
FROM AllInvoicesDetails D
JOIN AllInvoices A ON A.InvoiceCode = D.InvoiceCode
LEFT JOIN Items ON Items.ItemID = D.ItemID
LEFT JOIN MainData G ON G.MDCode = Items.MDCodeGroup
LEFT JOIN MainData U ON U.MDCode = D.UnitID
LEFT JOIN BranchsAndWarehouse W ON W.BWCode = D.WarehouseID
LEFT JOIN ProviderCustomers ON ProviderCustomers.ProviderCustomerID = A.PrCuID
LEFT JOIN AllInvoicesDetailsPayment P ON P.InvoiceCode = A.InvoiceCode
GO
CREATE PROCEDURE Insert_AllInvoices
    @InvoiceCode int, @InvoiceID int, @CashierID int, @BranchID int, @PrCuID int, @UserID int, @FinancialID int,
    @DueDate nvarchar(20), @ProvInvNo nvarchar(50), @ProvInvDate nvarchar(50), @DateGr nvarchar(50), @DateHi nvarchar(50),
    @TotalInv money, @DiscountInv money, @NetInv money, @Note ntext, @Done bit, @UpdatePrice int, @PayType int,
    @OrderPurchase int, @FrmValue int, @CustomerName nvarchar(100), @PriceID int, @QutationID int, @ReturnInvoiceID int,
    @DateEnd nvarchar(50), @SalesManCode int, @Bookmark int, @PofitInvoice money, @BonusPercent money, @CopyNo int,
    @TimeIN nvarchar(50), @CostCenterID int, @AccID nvarchar(50), @CarID int, @EmployeeID nvarchar(50), @PostionID int,
    @DeliveryID int, @PointActive int, @OrderPosNo int, @TablePosNo int, @TypeOrderPos int, @TypeReturn int,
    @DateDelivery nvarchar(50), @TimeDelivery nvarchar(50), @BookingID int, @TaxAmount money, @PerTaxAmount float,
    @PCTaxNo nvarchar(50), @CustPoint money, @PreparationID int, @WaybillNo nvarchar(50), @QrCode image
AS
BEGIN
    INSERT INTO AllInvoices (InvoiceCode, InvoiceID, InvoiceIDR, CashierID, BranchID, PrCuID, UserID, FinancialID, DueDate, ProvInvNo,
        ProvInvDate, DateGr, DateHi, TotalInv, DiscountInv, NetInv, Note, Done, UpdatePrice, PayType, OrderPurchase, FrmValue,
        CustomerName, PriceID, QutationID, ReturnInvoiceID, DateEnd, SalesManCode, BookMark, PofitInvoice, BonusPercent, CopyNo,
        TimeIN, CostCenterID, AccID, CarID, EmployeeID, PostionID, DeliveryID, PointActive, OrderPosNo, TablePosNo, TypeOrderPos,
        TypeReturn, DateDelivery, TimeDelivery, BookingID, TaxAmount, PerTaxAmount, PCTaxNo, CustPoint, PreparationID, WaybillNo, QrCode)
    VALUES (@InvoiceCode, @InvoiceID, @InvoiceID, @CashierID, @BranchID, @PrCuID, @UserID, @FinancialID, @DueDate, @ProvInvNo,
        @ProvInvDate, @DateGr, @DateHi, @TotalInv, @DiscountInv, @NetInv, @Note, @Done, @UpdatePrice, @PayType, @OrderPurchase, @FrmValue,
        @CustomerName, @PriceID, @QutationID, @ReturnInvoiceID, @DateEnd, @SalesManCode, @Bookmark, @PofitInvoice, @BonusPercent, @CopyNo,
        @TimeIN, @CostCenterID, @AccID, @CarID, @EmployeeID, @PostionID, @DeliveryID, @PointActive, @OrderPosNo, @TablePosNo, @TypeOrderPos,
        @TypeReturn, @DateDelivery, @TimeDelivery, @BookingID, @TaxAmount, @PerTaxAmount, @PCTaxNo, @CustPoint, @PreparationID, @WaybillNo, @QrCode)
END
GO
CREATE PROCEDURE Insert_AllInvoicesDetails
    @InvoiceCode int, @ItemID nvarchar(50), @UnitID int, @WarehouseID int, @Quantity float, @QuantityBouns float,
    @QuantityFull float, @Price money, @TotalDetails money, @DiscountDetails money, @NetDetails money, @CostPrice money,
    @OtherPrice money, @OfferItem nvarchar(50), @ProductItem nvarchar(50), @SerialNo ntext, @NotesItem ntext,
    @TaxDetails money, @TaxPerItem float, @ItemSpID nvarchar(50), @UnitSpID int, @QuantitySpFull float,
    @EmployeeID nvarchar(50), @ComisEmp float, @BatchNo nvarchar(50), @SpecialNo int, @SpeciaQty float,
    @SpeciaPrice money, @SpeciaState nvarchar(50)
AS
BEGIN
    INSERT INTO AllInvoicesDetails (InvoiceCode, ItemID, UnitID, WarehouseID, Quantity, QuantityBouns, QuantityFull, Price,
        TotalDetails, DiscountDetails, NetDetails, CostPrice, OtherPrice, OfferItem, ProductItem, SerialNo, NotesItem, TaxDetails,
        TaxPerItem, ItemSpID, UnitSpID, QuantitySpFull, EmployeeID, ComisEmp, BatchNo, SpecialNo, SpeciaQty, SpeciaPrice, SpeciaState)
    VALUES (@InvoiceCode, @ItemID, @UnitID, @WarehouseID, @Quantity, @QuantityBouns, @QuantityFull, @Price,
        @TotalDetails, @DiscountDetails, @NetDetails, @CostPrice, @OtherPrice, @OfferItem, @ProductItem, @SerialNo, @NotesItem, @TaxDetails,
        @TaxPerItem, @ItemSpID, @UnitSpID, @QuantitySpFull, @EmployeeID, @ComisEmp, @BatchNo, @SpecialNo, @SpeciaQty, @SpeciaPrice, @SpeciaState)
END
GO
CREATE PROCEDURE Insert_TreeAccount
    @AccID nvarchar(50), @AccName nvarchar(100), @MainFinalAccount int, @MaxBalance money, @MainAccountNo nvarchar(50),
    @AccPeriod nvarchar(50), @MainOrSub int, @LevelAccount int, @JoinCostCenter bit, @AccNameEng nvarchar(100),
    @TaxNo nvarchar(50), @TypeCash int
AS
BEGIN
    INSERT INTO TreeAccount (AccID, AccName, MainFinalAccount, MaxBalance, MainAccountNo, AccPeriod, MainOrSub, LevelAccount,
        JoinCostCenter, AccNameEng, TaxNo, TypeCash)
    VALUES (@AccID, @AccName, @MainFinalAccount, @MaxBalance, @MainAccountNo, @AccPeriod, @MainOrSub, @LevelAccount,
        @JoinCostCenter, @AccNameEng, @TaxNo, @TypeCash)
END
GO
CREATE PROCEDURE Insert_AccountBalance
    @AccID nvarchar(50), @FinancialID int, @BranchID int, @StartDebit money, @StartCredit money, @BalanceDebit nvarchar(50),
    @BalanceCredit money, @MainAccountNo nvarchar(50), @VirualBalance money
AS
BEGIN
    INSERT INTO AccountBalance (AccID, FinancialID, BranchID, StartDebit, StartCredit, BalanceDebit, BalanceCredit, MainAccountNo, VirualBalance)
    VALUES (@AccID, @FinancialID, @BranchID, @StartDebit, @StartCredit, @BalanceDebit, @BalanceCredit, @MainAccountNo, @VirualBalance)
END
GO
CREATE PROCEDURE Delete_AllInvioces
    @InvoiceCode int
AS
BEGIN
    DELETE FROM AllInvoicesDetails WHERE InvoiceCode = @InvoiceCode
    DELETE FROM AllInvoices WHERE InvoiceCode = @InvoiceCode
END
GO
CREATE PROCEDURE Delete_MoveGaid
    @MoveID int
AS
BEGIN
    DELETE FROM MoveGaidDetail WHERE MoveID = @MoveID
    DELETE FROM MoveGaid WHERE MoveID = @MoveID
END
GO
CREATE PROCEDURE Delete_MoveGaidDetail
    @MoveID int, @DocNo int, @GT int
AS
BEGIN
    DELETE FROM MoveGaidDetail WHERE MoveID = @MoveID AND DocNo = @DocNo AND GaneralType = @GT
END
GO
CREATE TRIGGER AllInvoicesDetails_Stock ON AllInvoicesDetails AFTER INSERT, DELETE
AS
BEGIN
    -- Each Quantity row of an item, warehouse and batch that the lines touch is counted again as
    -- the year-end transfer counts it (FrmTransferBalance.GetSum, EditQtyStock): QuantityIn plus
    -- the inward lines less the outward lines, in base units. A line with no Quantity row changes none.
    SET NOCOUNT ON
    UPDATE Quantity SET QuantityAv = isnull(Round(QuantityIn,3),0)
        +isnull(Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and AllInvoicesDetails.InvoiceCode in (Select InvoiceCode from AllInvoices where BranchID=Quantity.BranchID and FrmValue in (1,3,6,10,12,24,25,26,28,30) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>30 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))
            +(Select isnull(SUM(QuantityBouns-Quantity),0) from AllInvoicesDetails where (QuantityBouns-Quantity)>=0 and AllInvoicesDetails.ItemID=Quantity.ItemID and AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and AllInvoicesDetails.InvoiceCode in (Select InvoiceCode from AllInvoices where BranchID=Quantity.BranchID and FrmValue =7)),3),0)
        -isnull(Round((Select isnull(SUM((Quantity+QuantityBouns)*QuantityFull),0) from AllInvoicesDetails where AllInvoicesDetails.ItemID=Quantity.ItemID and AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and AllInvoicesDetails.InvoiceCode in (Select InvoiceCode from AllInvoices where BranchID=Quantity.BranchID and FrmValue in (2,4,5,9,13,23,25,26,28,31) and (FrmValue<>25 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0') and (FrmValue<>31 OR isnull(AllInvoicesDetails.OfferItem,0)<>'0') and (FrmValue<>26 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>28 OR isnull(AllInvoicesDetails.ProductItem,0)='0') and (FrmValue<>23 OR isnull(AllInvoicesDetails.ProductItem,0)<>'0')))
            +(Select isnull(SUM(Quantity-QuantityBouns),0) from AllInvoicesDetails where (QuantityBouns-Quantity)<0 and AllInvoicesDetails.ItemID=Quantity.ItemID and AllInvoicesDetails.WarehouseID=Quantity.WarehouseID and AllInvoicesDetails.BatchNo=Quantity.BatchNo and AllInvoicesDetails.InvoiceCode in (Select InvoiceCode from AllInvoices where BranchID=Quantity.BranchID and FrmValue =7)),3),0)
    WHERE ItemID in (Select ItemID from Items where TypeItems not in (1,6))
        AND (EXISTS (SELECT 1 FROM inserted WHERE inserted.ItemID = Quantity.ItemID AND inserted.WarehouseID = Quantity.WareHouseID AND inserted.BatchNo = Quantity.BatchNo)
        OR EXISTS (SELECT 1 FROM deleted WHERE deleted.ItemID = Quantity.ItemID AND deleted.WarehouseID = Quantity.WareHouseID AND deleted.BatchNo = Quantity.BatchNo))
END
GO
INSERT INTO SettingSystem (TypeCalendarNo, ShowSetup, StatsCardNo, TypeCardNo, TypePayPoint, WarningDays, BookingDay, DayNoInstallement,
    BarcodeInvoice, ChRoundSales, PostType, ShowIcons, ShowDetailsForm, SendSMSCusto, ChSelectPrint, TableInvoice, SelectDepPos,
    PriceDeci, TimeOrder, CashierUnder, DisPercent, MinAmount, DisPoint, PassWordUser)
VALUES (0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 1, 0, 0, 0, 0, 0, '0.00', '00:00', '', 0, 0, 0, '')
GO
INSERT INTO CompanyInformation (CompanyCode, CINameArb, CINameEng, CIVATNo, CIAddressArb, CIAddressEng, CountryID, CConNameArb, CConNameEng,
    CityID, CityNameArb, CityNameEng, Phone, Fax, Emails, PBox)
VALUES (1, N'شركتي', N'My Company', '', '', '', 0, '', '', 0, '', '', '', '', '', '')
GO
INSERT INTO BranchsAndWarehouse (BWCode, BwCodeID, BWBrWaName, BWBrWaNameEng, BWType, BWPhone, BWFax, BWVatNo)
VALUES (1, '1', N'الفرع الرئيسي', N'Main Branch', 0, '', '', '')
GO
INSERT INTO BranchsAndWarehouse (BWCode, BwCodeID, BWBrWaName, BWBrWaNameEng, BWType, BWPhone, BWFax, BWVatNo)
VALUES (2, '2', N'المستودع الرئيسي', N'Main Warehouse', 1, '', '', '')
GO
INSERT INTO FinancialYear (FinancialID, FinancialName, BeginingFYGr, EndingFYGr, Status, Archive)
VALUES (1, '2026', '2026/01/01', '2026/12/31', 1, 0)
GO
INSERT INTO Currency (CurrencyCode, CurrencyCodeEng, CurrencyName, CurrencyNameEng, CurrencyPart, CurrencyPartEng, LocalOrForiegn)
VALUES (N'ر.س', 'SAR', N'ريال', 'Riyal', N'هللة', 'Halala', 0)
GO
INSERT INTO TreeAccount (AccID, AccName, AccNameEng, MainAccountNo, MainFinalAccount, MainOrSub, LevelAccount, MaxBalance, AccPeriod, JoinCostCenter, TaxNo, TypeCash)
VALUES ('0', N'شجرة الحسابات', N'Chart of Accounts', '0', 0, 0, 0, 0, '0', 0, '', 0)
GO
INSERT INTO MainAccCompany (AccountValue, AccountID) VALUES (17, '0')
GO
INSERT INTO MainAccCompany (AccountValue, AccountID) VALUES (19, '0')
GO
INSERT INTO MainAccCompany (AccountValue, AccountID) VALUES (27, '0')
GO
INSERT INTO MainData (MDCode, MName, MNameEng, MFrmValue, MBranchID, MNotes, PerNo, MAccID, PrintName, PrintName1)
VALUES (0, N'بدون', N'None', 0, 0, '', 0, '0', '', '')
GO
INSERT INTO MainDataDefault (MDDValueNo, MDDName, MDDNameEng, MDDFrmValue) VALUES (1, N'محلي', N'Dine in', 9)
GO
INSERT INTO MainDataDefault (MDDValueNo, MDDName, MDDNameEng, MDDFrmValue) VALUES (2, N'سفري', N'Takeaway', 9)
GO
INSERT INTO MainDataDefault (MDDValueNo, MDDName, MDDNameEng, MDDFrmValue) VALUES (3, N'توصيل', N'Delivery', 9)
GO
INSERT INTO MainDataDefault (MDDValueNo, MDDName, MDDNameEng, MDDFrmValue) VALUES (4, N'طلب غير معتمد', N'Not approved', 9)
GO
INSERT INTO MainDataDefault (MDDValueNo, MDDName, MDDNameEng, MDDFrmValue) VALUES (1, N'مدى', N'mada', 10)
GO
INSERT INTO MainDataDefault (MDDValueNo, MDDName, MDDNameEng, MDDFrmValue) VALUES (2, N'فيزا', N'Visa', 10)
GO
INSERT INTO MainDataDefault (MDDValueNo, MDDName, MDDNameEng, MDDFrmValue) VALUES (3, N'ماستركارد', N'MasterCard', 10)
GO
INSERT INTO MainDataDefault (MDDValueNo, MDDName, MDDNameEng, MDDFrmValue) VALUES (5, N'الشبكة الخليجية', N'GCCNET', 10)
GO
INSERT INTO MainDataDefault (MDDValueNo, MDDName, MDDNameEng, MDDFrmValue) VALUES (6, N'أمريكان إكسبريس', N'American Express', 10)
GO
INSERT INTO MainDataDefault (MDDValueNo, MDDName, MDDNameEng, MDDFrmValue) VALUES (7, N'مايسترو', N'Maestro', 10)
GO
INSERT INTO LeaveDays (DayID, DayValue, NameDayArb, NameDayEng, Status) VALUES (1, 0, N'الأحد', 'Sunday', 0)
GO
INSERT INTO LeaveDays (DayID, DayValue, NameDayArb, NameDayEng, Status) VALUES (2, 1, N'الاثنين', 'Monday', 0)
GO
INSERT INTO LeaveDays (DayID, DayValue, NameDayArb, NameDayEng, Status) VALUES (3, 2, N'الثلاثاء', 'Tuesday', 0)
GO
INSERT INTO LeaveDays (DayID, DayValue, NameDayArb, NameDayEng, Status) VALUES (4, 3, N'الأربعاء', 'Wednesday', 0)
GO
INSERT INTO LeaveDays (DayID, DayValue, NameDayArb, NameDayEng, Status) VALUES (5, 4, N'الخميس', 'Thursday', 0)
GO
INSERT INTO LeaveDays (DayID, DayValue, NameDayArb, NameDayEng, Status) VALUES (6, 5, N'الجمعة', 'Friday', 1)
GO
INSERT INTO LeaveDays (DayID, DayValue, NameDayArb, NameDayEng, Status) VALUES (7, 6, N'السبت', 'Saturday', 0)
