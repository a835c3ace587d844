-- AppointmentBook database (SQLite). The OleDb stand-in runs this script when the database file
-- named in the connection string does not exist yet.
-- Autonumber keys, which the program reads back after each insert, are INTEGER PRIMARY KEY AUTOINCREMENT.
-- NOT NULL ON CONFLICT REPLACE DEFAULT x stores the default when an adapter writes NULL.

CREATE TABLE Customers (CustomerID TEXT NOT NULL PRIMARY KEY, FirstName TEXT, LastName TEXT, Title TEXT,
  BirthDate DATETIME, Address TEXT, City TEXT, State TEXT, PostCode TEXT, Country TEXT, Phone TEXT, Fax TEXT,
  Mobile TEXT);

CREATE TABLE Employees (EmployeeID INTEGER PRIMARY KEY AUTOINCREMENT, FirstName TEXT, LastName TEXT,
  TitleOfCourtesy TEXT, Title TEXT, BirthDate DATETIME, HireDate DATETIME, ReportsTo INTEGER, Address TEXT,
  City TEXT, State TEXT, PostCode TEXT, Country TEXT, HomePhone TEXT, Extension TEXT, Notes TEXT, Photo BLOB,
  Inactive BOOLEAN NOT NULL ON CONFLICT REPLACE DEFAULT 0);

CREATE TABLE Suppliers (SupplierID INTEGER PRIMARY KEY AUTOINCREMENT, CompanyName TEXT, ContactName TEXT,
  ContactTitle TEXT, Address TEXT, City TEXT, State TEXT, PostCode TEXT, Country TEXT, Phone TEXT, Fax TEXT,
  HomePage TEXT);

CREATE TABLE ProductCategories (ProductCategoryID INTEGER PRIMARY KEY AUTOINCREMENT, ProductCategoryName TEXT,
  Description TEXT, Picture BLOB, SmallIcon BLOB, LargeIcon BLOB);

CREATE TABLE Products (ProductID INTEGER PRIMARY KEY AUTOINCREMENT, ProductName TEXT, SupplierID INTEGER,
  ProductCategoryID INTEGER, QuantityPerUnit TEXT, UnitPrice NUMERIC,
  UnitsInStock SMALLINT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  UnitsOnOrder SMALLINT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  ReorderLevel SMALLINT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  Discontinued BOOLEAN NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  OnSale BOOLEAN NOT NULL ON CONFLICT REPLACE DEFAULT 0);

CREATE TABLE ServiceCategories (ServiceCategoryID INTEGER PRIMARY KEY AUTOINCREMENT, ServiceCategoryName TEXT,
  Description TEXT, SmallIcon BLOB, BackColour INTEGER NOT NULL ON CONFLICT REPLACE DEFAULT -1);

CREATE TABLE Services (ServiceID INTEGER PRIMARY KEY AUTOINCREMENT, ServiceCategoryID INTEGER, ServiceName TEXT,
  Price NUMERIC NOT NULL ON CONFLICT REPLACE DEFAULT 0, Time DATETIME, Break DATETIME);

CREATE TABLE Shippers (ShipperID INTEGER PRIMARY KEY AUTOINCREMENT, CompanyName TEXT, Phone TEXT, SmallIcon BLOB);

CREATE TABLE Orders (OrderID INTEGER PRIMARY KEY AUTOINCREMENT, CustomerID TEXT, EmployeeID INTEGER,
  OrderDate DATETIME, RequiredDate DATETIME, ShippedDate DATETIME, ShipVia INTEGER, Freight NUMERIC,
  ShipName TEXT, ShipAddress TEXT, ShipCity TEXT, ShipState TEXT, ShipPostCode TEXT, ShipCountry TEXT,
  Paid BOOLEAN NOT NULL ON CONFLICT REPLACE DEFAULT 0);

CREATE TABLE [Order Details] (OrderID INTEGER NOT NULL, ProductID INTEGER NOT NULL,
  UnitPrice NUMERIC NOT NULL ON CONFLICT REPLACE DEFAULT 0,
  Quantity SMALLINT NOT NULL ON CONFLICT REPLACE DEFAULT 1,
  Discount REAL NOT NULL ON CONFLICT REPLACE DEFAULT 0, PRIMARY KEY (OrderID, ProductID));

CREATE TABLE PaymentMethods (PaymentMethodID INTEGER PRIMARY KEY, Description TEXT);

CREATE TABLE PurchaseCategories (PurchaseCategoryID INTEGER PRIMARY KEY, Name TEXT, Description TEXT, Icon BLOB);

CREATE TABLE Discounts (DiscountID INTEGER PRIMARY KEY, Discount TEXT, CalcType TEXT, Rate DOUBLE NOT NULL DEFAULT 0);

CREATE TABLE Purchases (PurchaseID INTEGER PRIMARY KEY AUTOINCREMENT, CustomerID TEXT, EmployeeID INTEGER,
  PurchaseDate DATETIME, PaymentMethod INTEGER, Freight NUMERIC, TotalCost NUMERIC,
  Paid BOOLEAN NOT NULL ON CONFLICT REPLACE DEFAULT 0);

CREATE TABLE PurchaseDetails (PurchaseID INTEGER NOT NULL,
  PurchaseType INTEGER NOT NULL ON CONFLICT REPLACE DEFAULT 1, ItemID INTEGER,
  Quantity INTEGER NOT NULL ON CONFLICT REPLACE DEFAULT 1,
  UnitPrice NUMERIC NOT NULL ON CONFLICT REPLACE DEFAULT 0, PurchasePrice NUMERIC,
  DiscountID INTEGER NOT NULL ON CONFLICT REPLACE DEFAULT 1);

CREATE TABLE Appointments (AppointmentID INTEGER PRIMARY KEY AUTOINCREMENT, Subject TEXT, ServiceCategoryID INTEGER,
  OwnerID INTEGER, Description TEXT, StartDate DATETIME NOT NULL, EndDate DATETIME NOT NULL, ReminderDate DATETIME,
  CustomerID TEXT, ServiceID INTEGER, Memo TEXT, SaleDone BOOLEAN NOT NULL ON CONFLICT REPLACE DEFAULT 0);

CREATE TABLE Postcodes (Suburb TEXT, State TEXT, Postcode TEXT, Inactive BOOLEAN NOT NULL ON CONFLICT REPLACE DEFAULT 0);

CREATE TABLE Business (BusinessName TEXT, BusinessABN TEXT, Address1 TEXT, Address2 TEXT, City TEXT, State TEXT,
  Postcode TEXT, Phone1 TEXT, Phone2 TEXT, Fax TEXT, eMail TEXT, HomePage TEXT);

CREATE TABLE Categories (CategoryID INTEGER PRIMARY KEY AUTOINCREMENT, CategoryName TEXT, Description TEXT,
  Picture BLOB, SmallPicture BLOB);

-- Saved queries
CREATE VIEW CustomerList AS SELECT CustomerID, TRIM(IFNULL(FirstName, '') || ' ' || IFNULL(LastName, '')) AS Name
  FROM Customers;

CREATE VIEW EmployeeList AS SELECT EmployeeID, TRIM(IFNULL(FirstName, '') || ' ' || IFNULL(LastName, '')) AS Name,
  Photo, Inactive FROM Employees;

CREATE VIEW SuppliersList AS SELECT SupplierID, CompanyName, Country FROM Suppliers;

CREATE VIEW ProductList AS SELECT ProductID, ProductName AS Name, UnitPrice FROM Products;

CREATE VIEW ServiceList AS SELECT ServiceID, ServiceName AS Name, Price, ServiceCategoryID FROM Services;

CREATE VIEW PostcodeList AS SELECT Suburb, State, Postcode,
  IFNULL(Suburb, '') || ' ' || IFNULL(State, '') || ' ' || IFNULL(Postcode, '') AS [Key]
  FROM Postcodes WHERE Inactive = 0;

CREATE VIEW CustomerHistory AS SELECT TRIM(IFNULL(c.FirstName, '') || ' ' || IFNULL(c.LastName, '')) AS Customer,
  a.CustomerID, e.FirstName, s.Price, a.StartDate, a.Memo, sc.ServiceCategoryName, s.ServiceName
  FROM Appointments a LEFT JOIN Customers c ON c.CustomerID = a.CustomerID
  LEFT JOIN Employees e ON e.EmployeeID = a.OwnerID LEFT JOIN Services s ON s.ServiceID = a.ServiceID
  LEFT JOIN ServiceCategories sc ON sc.ServiceCategoryID = IFNULL(a.ServiceCategoryID, s.ServiceCategoryID);

-- ServiceSales and ProductSales are UNIONed: same columns, same order.
CREATE VIEW ServiceSales AS SELECT p.PurchaseID, p.PurchaseDate, e.FirstName, p.CustomerID, d.Quantity,
  sc.ServiceCategoryName, s.ServiceName, d.UnitPrice, di.Discount, d.PurchasePrice, d.PurchaseType
  FROM Purchases p INNER JOIN PurchaseDetails d ON d.PurchaseID = p.PurchaseID
  LEFT JOIN Employees e ON e.EmployeeID = p.EmployeeID LEFT JOIN Services s ON s.ServiceID = d.ItemID
  LEFT JOIN ServiceCategories sc ON sc.ServiceCategoryID = s.ServiceCategoryID
  LEFT JOIN Discounts di ON di.DiscountID = d.DiscountID WHERE d.PurchaseType = 1;

CREATE VIEW ProductSales AS SELECT p.PurchaseID, p.PurchaseDate, e.FirstName, p.CustomerID, d.Quantity,
  pc.ProductCategoryName AS ServiceCategoryName, pr.ProductName AS ServiceName, d.UnitPrice, di.Discount,
  d.PurchasePrice, d.PurchaseType
  FROM Purchases p INNER JOIN PurchaseDetails d ON d.PurchaseID = p.PurchaseID
  LEFT JOIN Employees e ON e.EmployeeID = p.EmployeeID LEFT JOIN Products pr ON pr.ProductID = d.ItemID
  LEFT JOIN ProductCategories pc ON pc.ProductCategoryID = pr.ProductCategoryID
  LEFT JOIN Discounts di ON di.DiscountID = d.DiscountID WHERE d.PurchaseType = 2;

CREATE VIEW CustomerProductHistory AS SELECT * FROM ProductSales;

-- Rows the program itself needs
INSERT INTO Business (BusinessName, BusinessABN, Address1, City, State) VALUES ('Cyrivik', '', '', '', '');
INSERT INTO PaymentMethods (PaymentMethodID, Description) VALUES (1, 'Cash');
INSERT INTO PurchaseCategories (PurchaseCategoryID, Name) VALUES (1, 'Service');
INSERT INTO PurchaseCategories (PurchaseCategoryID, Name) VALUES (2, 'Product');
INSERT INTO Discounts (DiscountID, Discount, CalcType, Rate) VALUES (1, 'None', 'P', 0);
