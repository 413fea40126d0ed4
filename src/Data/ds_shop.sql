-- ds_shop: the shop database that ralteNo reads and writes, local and remote alike.
CREATE TABLE Categories (
    CategoryID int IDENTITY(1,1) PRIMARY KEY,
    CategoryName nvarchar(50) NULL
);
CREATE TABLE Customers (
    CustomerID int IDENTITY(1,1) PRIMARY KEY,
    CompanyName nvarchar(255) NULL,
    ContactName nvarchar(255) NULL,
    Address nvarchar(255) NULL,
    AddressNumber nvarchar(50) NULL,
    City nvarchar(50) NULL,
    Region nvarchar(50) NULL,
    PostalCode nvarchar(50) NULL,
    Phone nvarchar(50) NULL,
    EmployeeID int NULL,
    Discount int NULL,
    PriceType int NULL,
    VIPID int NULL
);
CREATE TABLE Config (
    EmployeeID int IDENTITY(1,1) PRIMARY KEY,
    UserID nvarchar(50) NULL,
    UserPW nvarchar(50) NULL,
    Language nvarchar(50) NULL,
    OrderList bit NULL,
    Config bit NULL,
    ReportDay bit NULL,
    ReportMonth bit NULL,
    ReportHide bit NULL,
    DelDB bit NULL,
    EditProduct bit NULL,
    EditCustomer bit NULL,
    CustomerPay bit NULL
);
CREATE TABLE Orders (
    OrderID int IDENTITY(1,1) PRIMARY KEY,
    CustomerID int NULL,
    EmployeeID int NULL
);
CREATE TABLE Products (
    ProductID int IDENTITY(1,1) PRIMARY KEY,
    BarCode nvarchar(50) NULL UNIQUE,
    UserCode nvarchar(50) NOT NULL UNIQUE,
    ProductName nvarchar(255) NOT NULL,
    ProductName2 nvarchar(255) NULL,
    ProductName3 nvarchar(255) NULL,
    ProductName4 nvarchar(255) NULL,
    ProductName5 nvarchar(255) NULL,
    QuantityTotal float NULL,
    Tax real NULL,
    SupplierID int NULL,
    CategoryID int NULL,
    UnitPrice money NOT NULL,
    UnitsInStock float NULL,
    UnitsOnOrder float NULL,
    ReorderLevel float NULL,
    Discontinued bit NULL,
    MarketingNO int NULL,
    Picture ntext NULL,
    UnitPrice2 money NULL,
    UnitPrice3 money NULL,
    UnitPrice4 money NULL,
    PricePurchase money NULL,
    Remark ntext NULL,
    BigProductID nvarchar(50) NULL,
    UnitsOnPurchase float NULL,
    Image image NULL,
    QuantityPerUnit int NOT NULL,
    QuantityPerUnit2nd int NOT NULL,
    Discount int NULL,
    PriceTransport money NULL,
    PriceFactory money NULL,
    DtoExipDate datetime NULL,
    timestamp nvarchar(128) NULL
);
CREATE TABLE String (
    TaxType int NULL,
    LanguageName nvarchar(50) NULL
);
CREATE TABLE Sys_log_All (
    ID int IDENTITY(1,1) PRIMARY KEY,
    LogTime datetime NULL,
    LogID nvarchar(50) NULL,
    LogText nvarchar(4000) NULL,
    StepNo float NULL
);
CREATE TABLE CustomerOrdersOfPayStatus (
    OrderID int NOT NULL,
    CustomerID int NULL,
    CompanyName nvarchar(255) NULL,
    OrderDate datetime NULL,
    EmployeeID int NULL,
    Final nvarchar(10) NULL,
    Status nvarchar(50) NULL,
    FacturaID int NULL,
    AlbaranID int NULL,
    SubTotal money NULL,
    Receivd money NULL,
    Cash money NULL,
    VISA money NULL,
    PayOthers money NULL
);
INSERT INTO String (TaxType, LanguageName) VALUES (5, N'24');
