CREATE TABLE SalesPerson (
    SalesPersonID int NOT NULL PRIMARY KEY,
    FirstName nvarchar(50) NULL,
    MiddleName nvarchar(50) NULL,
    LastName nvarchar(50) NULL,
    Title nvarchar(50) NULL,
    HireDate datetime NULL,
    SalesQuota money NULL,
    Bonus money NULL,
    SalesYTD money NULL,
    SalesLastYear money NULL
);

CREATE TABLE SalesOrder (
    SalesOrderID int NOT NULL PRIMARY KEY,
    OrderDate datetime NULL,
    Status tinyint NULL,
    OnlineOrderFlag bit NULL,
    AccountNumber nvarchar(15) NULL,
    TaxAmt money NULL,
    TotalDue money NULL,
    SalesPersonID int NULL,
    CONSTRAINT FK_SalesOrder_SalesPerson FOREIGN KEY (SalesPersonID) REFERENCES SalesPerson (SalesPersonID)
);
