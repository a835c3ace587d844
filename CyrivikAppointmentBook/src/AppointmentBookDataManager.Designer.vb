Partial Public Class AppointmentBookDataManager
    Inherits System.ComponentModel.Component

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ApptBookConnection = New System.Data.OleDb.OleDbConnection
        Me.AppointmentBook1 = New AppointmentBook
        Me.daCustomers = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.daCustomerList = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand
        Me.daSuppliers = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand2 = New System.Data.OleDb.OleDbCommand
        Me.daSuppliersList = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand4 = New System.Data.OleDb.OleDbCommand
        Me.daEmployees = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand5 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand3 = New System.Data.OleDb.OleDbCommand
        Me.daEmployeeList = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand6 = New System.Data.OleDb.OleDbCommand
        Me.daProductCategories = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand7 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand4 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand4 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand4 = New System.Data.OleDb.OleDbCommand
        Me.daProducts = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand8 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand5 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand5 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand5 = New System.Data.OleDb.OleDbCommand
        Me.daProductList = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand9 = New System.Data.OleDb.OleDbCommand
        Me.daProductsList = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand10 = New System.Data.OleDb.OleDbCommand
        Me.daDiscounts = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand11 = New System.Data.OleDb.OleDbCommand
        Me.daServiceCategories = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand12 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand6 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand6 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand6 = New System.Data.OleDb.OleDbCommand
        Me.daServices = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand13 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand7 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand7 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand7 = New System.Data.OleDb.OleDbCommand
        Me.daServiceList = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand14 = New System.Data.OleDb.OleDbCommand
        Me.daShippers = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand15 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand8 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand8 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand8 = New System.Data.OleDb.OleDbCommand
        Me.daOrders = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand16 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand9 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand9 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand9 = New System.Data.OleDb.OleDbCommand
        Me.daOrderDetails = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand17 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand10 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand10 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand10 = New System.Data.OleDb.OleDbCommand
        Me.daPurchases = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand18 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand11 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand11 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand11 = New System.Data.OleDb.OleDbCommand
        Me.daPurchaseDetails = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand19 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand12 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand12 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand12 = New System.Data.OleDb.OleDbCommand
        Me.daPurchaseCategories = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand20 = New System.Data.OleDb.OleDbCommand
        Me.daPayMethods = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand21 = New System.Data.OleDb.OleDbCommand
        Me.daAppointments = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand22 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand13 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand13 = New System.Data.OleDb.OleDbCommand
        Me.OleDbDeleteCommand13 = New System.Data.OleDb.OleDbCommand
        Me.daPostCodes = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand23 = New System.Data.OleDb.OleDbCommand
        Me.daBusinessInfo = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand24 = New System.Data.OleDb.OleDbCommand
        Me.daCustomerHistory = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand25 = New System.Data.OleDb.OleDbCommand
        Me.daCustomerServiceHistory = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand26 = New System.Data.OleDb.OleDbCommand
        Me.daCustomerProductHistory = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand27 = New System.Data.OleDb.OleDbCommand
        CType(Me.AppointmentBook1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'AppointmentBook1
        '
        Me.AppointmentBook1.DataSetName = "AppointmentBook"
        Me.AppointmentBook1.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'daCustomers
        '
        Me.daCustomers.DeleteCommand = Me.OleDbDeleteCommand1
        Me.daCustomers.InsertCommand = Me.OleDbInsertCommand1
        Me.daCustomers.SelectCommand = Me.OleDbSelectCommand1
        Me.daCustomers.UpdateCommand = Me.OleDbUpdateCommand1
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM Customers WHERE (CustomerID = ?)"
        Me.OleDbDeleteCommand1.Connection = Me.ApptBookConnection
        Me.OleDbDeleteCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CustomerID", System.Data.OleDb.OleDbType.VarWChar, 5, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO Customers (CustomerID, FirstName, LastName, Title, BirthDate, Address, City, State, PostCode, " & _
            "Country, Phone, Fax, Mobile) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.ApptBookConnection
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CustomerID", System.Data.OleDb.OleDbType.VarWChar, 5, "CustomerID"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, "FirstName"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("LastName", System.Data.OleDb.OleDbType.VarWChar, 50, "LastName"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Title", System.Data.OleDb.OleDbType.VarWChar, 50, "Title"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("BirthDate", System.Data.OleDb.OleDbType.Date, 0, "BirthDate"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Address", System.Data.OleDb.OleDbType.VarWChar, 255, "Address"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("City", System.Data.OleDb.OleDbType.VarWChar, 50, "City"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("State", System.Data.OleDb.OleDbType.VarWChar, 50, "State"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("PostCode", System.Data.OleDb.OleDbType.VarWChar, 50, "PostCode"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Country", System.Data.OleDb.OleDbType.VarWChar, 50, "Country"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Phone", System.Data.OleDb.OleDbType.VarWChar, 50, "Phone"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Fax", System.Data.OleDb.OleDbType.VarWChar, 50, "Fax"))
        Me.OleDbInsertCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Mobile", System.Data.OleDb.OleDbType.VarWChar, 50, "Mobile"))
        Me.OleDbSelectCommand1.CommandText = "SELECT CustomerID, FirstName, LastName, Title, BirthDate, Address, City, State, PostCode, Country, Phone, Fax, " & _
            "Mobile FROM Customers"
        Me.OleDbSelectCommand1.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand1.CommandText = "UPDATE Customers SET CustomerID = ?, FirstName = ?, LastName = ?, Title = ?, BirthDate = ?, Address = ?, City " & _
            "= ?, State = ?, PostCode = ?, Country = ?, Phone = ?, Fax = ?, Mobile = ? WHERE (CustomerID = ?)"
        Me.OleDbUpdateCommand1.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("CustomerID", System.Data.OleDb.OleDbType.VarWChar, 5, "CustomerID"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, "FirstName"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("LastName", System.Data.OleDb.OleDbType.VarWChar, 50, "LastName"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Title", System.Data.OleDb.OleDbType.VarWChar, 50, "Title"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("BirthDate", System.Data.OleDb.OleDbType.Date, 0, "BirthDate"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Address", System.Data.OleDb.OleDbType.VarWChar, 255, "Address"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("City", System.Data.OleDb.OleDbType.VarWChar, 50, "City"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("State", System.Data.OleDb.OleDbType.VarWChar, 50, "State"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("PostCode", System.Data.OleDb.OleDbType.VarWChar, 50, "PostCode"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Country", System.Data.OleDb.OleDbType.VarWChar, 50, "Country"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Phone", System.Data.OleDb.OleDbType.VarWChar, 50, "Phone"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Fax", System.Data.OleDb.OleDbType.VarWChar, 50, "Fax"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Mobile", System.Data.OleDb.OleDbType.VarWChar, 50, "Mobile"))
        Me.OleDbUpdateCommand1.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_CustomerID", System.Data.OleDb.OleDbType.VarWChar, 5, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daCustomerList
        '
        Me.daCustomerList.SelectCommand = Me.OleDbSelectCommand2
        Me.OleDbSelectCommand2.CommandText = "SELECT CustomerID, Name FROM CustomerList"
        Me.OleDbSelectCommand2.Connection = Me.ApptBookConnection
        '
        'daSuppliers
        '
        Me.daSuppliers.DeleteCommand = Me.OleDbDeleteCommand2
        Me.daSuppliers.InsertCommand = Me.OleDbInsertCommand2
        Me.daSuppliers.SelectCommand = Me.OleDbSelectCommand3
        Me.daSuppliers.UpdateCommand = Me.OleDbUpdateCommand2
        Me.OleDbDeleteCommand2.CommandText = "DELETE FROM Suppliers WHERE (SupplierID = ?)"
        Me.OleDbDeleteCommand2.Connection = Me.ApptBookConnection
        Me.OleDbDeleteCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_SupplierID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SupplierID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbInsertCommand2.CommandText = "INSERT INTO Suppliers (CompanyName, ContactName, ContactTitle, Address, City, State, PostCode, Country, Phone, " & _
            "Fax, HomePage) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand2.Connection = Me.ApptBookConnection
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("CompanyName", System.Data.OleDb.OleDbType.VarWChar, 50, "CompanyName"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactName", System.Data.OleDb.OleDbType.VarWChar, 50, "ContactName"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactTitle", System.Data.OleDb.OleDbType.VarWChar, 50, "ContactTitle"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Address", System.Data.OleDb.OleDbType.VarWChar, 255, "Address"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("City", System.Data.OleDb.OleDbType.VarWChar, 50, "City"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("State", System.Data.OleDb.OleDbType.VarWChar, 50, "State"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("PostCode", System.Data.OleDb.OleDbType.VarWChar, 50, "PostCode"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Country", System.Data.OleDb.OleDbType.VarWChar, 50, "Country"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Phone", System.Data.OleDb.OleDbType.VarWChar, 50, "Phone"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Fax", System.Data.OleDb.OleDbType.VarWChar, 50, "Fax"))
        Me.OleDbInsertCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("HomePage", System.Data.OleDb.OleDbType.VarWChar, 255, "HomePage"))
        Me.OleDbSelectCommand3.CommandText = "SELECT SupplierID, CompanyName, ContactName, ContactTitle, Address, City, State, PostCode, Country, Phone, " & _
            "Fax, HomePage FROM Suppliers"
        Me.OleDbSelectCommand3.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand2.CommandText = "UPDATE Suppliers SET CompanyName = ?, ContactName = ?, ContactTitle = ?, Address = ?, City = ?, State = ?, " & _
            "PostCode = ?, Country = ?, Phone = ?, Fax = ?, HomePage = ? WHERE (SupplierID = ?)"
        Me.OleDbUpdateCommand2.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("CompanyName", System.Data.OleDb.OleDbType.VarWChar, 50, "CompanyName"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactName", System.Data.OleDb.OleDbType.VarWChar, 50, "ContactName"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("ContactTitle", System.Data.OleDb.OleDbType.VarWChar, 50, "ContactTitle"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Address", System.Data.OleDb.OleDbType.VarWChar, 255, "Address"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("City", System.Data.OleDb.OleDbType.VarWChar, 50, "City"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("State", System.Data.OleDb.OleDbType.VarWChar, 50, "State"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("PostCode", System.Data.OleDb.OleDbType.VarWChar, 50, "PostCode"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Country", System.Data.OleDb.OleDbType.VarWChar, 50, "Country"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Phone", System.Data.OleDb.OleDbType.VarWChar, 50, "Phone"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Fax", System.Data.OleDb.OleDbType.VarWChar, 50, "Fax"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("HomePage", System.Data.OleDb.OleDbType.VarWChar, 255, "HomePage"))
        Me.OleDbUpdateCommand2.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_SupplierID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SupplierID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daSuppliersList
        '
        Me.daSuppliersList.SelectCommand = Me.OleDbSelectCommand4
        Me.OleDbSelectCommand4.CommandText = "SELECT SupplierID, CompanyName, Country FROM SuppliersList"
        Me.OleDbSelectCommand4.Connection = Me.ApptBookConnection
        '
        'daEmployees
        '
        Me.daEmployees.DeleteCommand = Me.OleDbDeleteCommand3
        Me.daEmployees.InsertCommand = Me.OleDbInsertCommand3
        Me.daEmployees.SelectCommand = Me.OleDbSelectCommand5
        Me.daEmployees.UpdateCommand = Me.OleDbUpdateCommand3
        Me.OleDbDeleteCommand3.CommandText = "DELETE FROM Employees WHERE (EmployeeID = ?)"
        Me.OleDbDeleteCommand3.Connection = Me.ApptBookConnection
        Me.OleDbDeleteCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbInsertCommand3.CommandText = "INSERT INTO Employees (FirstName, LastName, TitleOfCourtesy, Title, BirthDate, HireDate, ReportsTo, Address, " & _
            "City, State, PostCode, Country, HomePhone, Extension, Notes, Photo, Inactive) VALUES (?, ?, ?, ?, ?, ?, ?, ?, " & _
            "?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand3.Connection = Me.ApptBookConnection
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, "FirstName"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("LastName", System.Data.OleDb.OleDbType.VarWChar, 50, "LastName"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("TitleOfCourtesy", System.Data.OleDb.OleDbType.VarWChar, 50, "TitleOfCourtesy"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Title", System.Data.OleDb.OleDbType.VarWChar, 50, "Title"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("BirthDate", System.Data.OleDb.OleDbType.Date, 0, "BirthDate"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("HireDate", System.Data.OleDb.OleDbType.Date, 0, "HireDate"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("ReportsTo", System.Data.OleDb.OleDbType.Integer, 0, "ReportsTo"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Address", System.Data.OleDb.OleDbType.VarWChar, 255, "Address"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("City", System.Data.OleDb.OleDbType.VarWChar, 50, "City"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("State", System.Data.OleDb.OleDbType.VarWChar, 50, "State"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("PostCode", System.Data.OleDb.OleDbType.VarWChar, 50, "PostCode"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Country", System.Data.OleDb.OleDbType.VarWChar, 50, "Country"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("HomePhone", System.Data.OleDb.OleDbType.VarWChar, 50, "HomePhone"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Extension", System.Data.OleDb.OleDbType.VarWChar, 50, "Extension"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 0, "Notes"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Photo", System.Data.OleDb.OleDbType.LongVarBinary, 0, "Photo"))
        Me.OleDbInsertCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Inactive", System.Data.OleDb.OleDbType.Boolean, 0, "Inactive"))
        Me.OleDbSelectCommand5.CommandText = "SELECT EmployeeID, FirstName, LastName, TitleOfCourtesy, Title, BirthDate, HireDate, ReportsTo, Address, City, " & _
            "State, PostCode, Country, HomePhone, Extension, Notes, Photo, Inactive FROM Employees"
        Me.OleDbSelectCommand5.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand3.CommandText = "UPDATE Employees SET FirstName = ?, LastName = ?, TitleOfCourtesy = ?, Title = ?, BirthDate = ?, HireDate = ?, " & _
            "ReportsTo = ?, Address = ?, City = ?, State = ?, PostCode = ?, Country = ?, HomePhone = ?, Extension = ?, " & _
            "Notes = ?, Photo = ?, Inactive = ? WHERE (EmployeeID = ?)"
        Me.OleDbUpdateCommand3.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("FirstName", System.Data.OleDb.OleDbType.VarWChar, 50, "FirstName"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("LastName", System.Data.OleDb.OleDbType.VarWChar, 50, "LastName"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("TitleOfCourtesy", System.Data.OleDb.OleDbType.VarWChar, 50, "TitleOfCourtesy"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Title", System.Data.OleDb.OleDbType.VarWChar, 50, "Title"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("BirthDate", System.Data.OleDb.OleDbType.Date, 0, "BirthDate"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("HireDate", System.Data.OleDb.OleDbType.Date, 0, "HireDate"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("ReportsTo", System.Data.OleDb.OleDbType.Integer, 0, "ReportsTo"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Address", System.Data.OleDb.OleDbType.VarWChar, 255, "Address"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("City", System.Data.OleDb.OleDbType.VarWChar, 50, "City"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("State", System.Data.OleDb.OleDbType.VarWChar, 50, "State"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("PostCode", System.Data.OleDb.OleDbType.VarWChar, 50, "PostCode"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Country", System.Data.OleDb.OleDbType.VarWChar, 50, "Country"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("HomePhone", System.Data.OleDb.OleDbType.VarWChar, 50, "HomePhone"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Extension", System.Data.OleDb.OleDbType.VarWChar, 50, "Extension"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Notes", System.Data.OleDb.OleDbType.VarWChar, 0, "Notes"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Photo", System.Data.OleDb.OleDbType.LongVarBinary, 0, "Photo"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Inactive", System.Data.OleDb.OleDbType.Boolean, 0, "Inactive"))
        Me.OleDbUpdateCommand3.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_EmployeeID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EmployeeID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daEmployeeList
        '
        Me.daEmployeeList.SelectCommand = Me.OleDbSelectCommand6
        Me.OleDbSelectCommand6.CommandText = "SELECT EmployeeID, Name, Photo, Inactive FROM EmployeeList"
        Me.OleDbSelectCommand6.Connection = Me.ApptBookConnection
        '
        'daProductCategories
        '
        Me.daProductCategories.DeleteCommand = Me.OleDbDeleteCommand4
        Me.daProductCategories.InsertCommand = Me.OleDbInsertCommand4
        Me.daProductCategories.SelectCommand = Me.OleDbSelectCommand7
        Me.daProductCategories.UpdateCommand = Me.OleDbUpdateCommand4
        Me.OleDbDeleteCommand4.CommandText = "DELETE FROM ProductCategories WHERE (ProductCategoryID = ?)"
        Me.OleDbDeleteCommand4.Connection = Me.ApptBookConnection
        Me.OleDbDeleteCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProductCategoryID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductCategoryID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbInsertCommand4.CommandText = "INSERT INTO ProductCategories (ProductCategoryName, Description, Picture, SmallIcon, LargeIcon) VALUES (?, ?, " & _
            "?, ?, ?)"
        Me.OleDbInsertCommand4.Connection = Me.ApptBookConnection
        Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProductCategoryName", System.Data.OleDb.OleDbType.VarWChar, 50, "ProductCategoryName"))
        Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 0, "Description"))
        Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Picture", System.Data.OleDb.OleDbType.LongVarBinary, 0, "Picture"))
        Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("SmallIcon", System.Data.OleDb.OleDbType.LongVarBinary, 0, "SmallIcon"))
        Me.OleDbInsertCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("LargeIcon", System.Data.OleDb.OleDbType.LongVarBinary, 0, "LargeIcon"))
        Me.OleDbSelectCommand7.CommandText = "SELECT ProductCategoryID, ProductCategoryName, Description, Picture, SmallIcon, LargeIcon FROM " & _
            "ProductCategories"
        Me.OleDbSelectCommand7.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand4.CommandText = "UPDATE ProductCategories SET ProductCategoryName = ?, Description = ?, Picture = ?, SmallIcon = ?, LargeIcon = " & _
            "? WHERE (ProductCategoryID = ?)"
        Me.OleDbUpdateCommand4.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProductCategoryName", System.Data.OleDb.OleDbType.VarWChar, 50, "ProductCategoryName"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 0, "Description"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Picture", System.Data.OleDb.OleDbType.LongVarBinary, 0, "Picture"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("SmallIcon", System.Data.OleDb.OleDbType.LongVarBinary, 0, "SmallIcon"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("LargeIcon", System.Data.OleDb.OleDbType.LongVarBinary, 0, "LargeIcon"))
        Me.OleDbUpdateCommand4.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProductCategoryID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductCategoryID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daProducts
        '
        Me.daProducts.DeleteCommand = Me.OleDbDeleteCommand5
        Me.daProducts.InsertCommand = Me.OleDbInsertCommand5
        Me.daProducts.SelectCommand = Me.OleDbSelectCommand8
        Me.daProducts.UpdateCommand = Me.OleDbUpdateCommand5
        Me.OleDbDeleteCommand5.CommandText = "DELETE FROM Products WHERE (ProductID = ?)"
        Me.OleDbDeleteCommand5.Connection = Me.ApptBookConnection
        Me.OleDbDeleteCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProductID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbInsertCommand5.CommandText = "INSERT INTO Products (ProductName, SupplierID, ProductCategoryID, QuantityPerUnit, UnitPrice, UnitsInStock, " & _
            "UnitsOnOrder, ReorderLevel, Discontinued, OnSale) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand5.Connection = Me.ApptBookConnection
        Me.OleDbInsertCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProductName", System.Data.OleDb.OleDbType.VarWChar, 50, "ProductName"))
        Me.OleDbInsertCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("SupplierID", System.Data.OleDb.OleDbType.Integer, 0, "SupplierID"))
        Me.OleDbInsertCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProductCategoryID", System.Data.OleDb.OleDbType.Integer, 0, "ProductCategoryID"))
        Me.OleDbInsertCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("QuantityPerUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "QuantityPerUnit"))
        Me.OleDbInsertCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("UnitPrice", System.Data.OleDb.OleDbType.Currency, 0, "UnitPrice"))
        Me.OleDbInsertCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("UnitsInStock", System.Data.OleDb.OleDbType.SmallInt, 0, "UnitsInStock"))
        Me.OleDbInsertCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("UnitsOnOrder", System.Data.OleDb.OleDbType.SmallInt, 0, "UnitsOnOrder"))
        Me.OleDbInsertCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("ReorderLevel", System.Data.OleDb.OleDbType.SmallInt, 0, "ReorderLevel"))
        Me.OleDbInsertCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Discontinued", System.Data.OleDb.OleDbType.Boolean, 0, "Discontinued"))
        Me.OleDbInsertCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("OnSale", System.Data.OleDb.OleDbType.Boolean, 0, "OnSale"))
        Me.OleDbSelectCommand8.CommandText = "SELECT ProductID, ProductName, SupplierID, ProductCategoryID, QuantityPerUnit, UnitPrice, UnitsInStock, " & _
            "UnitsOnOrder, ReorderLevel, Discontinued, OnSale FROM Products"
        Me.OleDbSelectCommand8.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand5.CommandText = "UPDATE Products SET ProductName = ?, SupplierID = ?, ProductCategoryID = ?, QuantityPerUnit = ?, UnitPrice = " & _
            "?, UnitsInStock = ?, UnitsOnOrder = ?, ReorderLevel = ?, Discontinued = ?, OnSale = ? WHERE (ProductID = ?)"
        Me.OleDbUpdateCommand5.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProductName", System.Data.OleDb.OleDbType.VarWChar, 50, "ProductName"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("SupplierID", System.Data.OleDb.OleDbType.Integer, 0, "SupplierID"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProductCategoryID", System.Data.OleDb.OleDbType.Integer, 0, "ProductCategoryID"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("QuantityPerUnit", System.Data.OleDb.OleDbType.VarWChar, 50, "QuantityPerUnit"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("UnitPrice", System.Data.OleDb.OleDbType.Currency, 0, "UnitPrice"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("UnitsInStock", System.Data.OleDb.OleDbType.SmallInt, 0, "UnitsInStock"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("UnitsOnOrder", System.Data.OleDb.OleDbType.SmallInt, 0, "UnitsOnOrder"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("ReorderLevel", System.Data.OleDb.OleDbType.SmallInt, 0, "ReorderLevel"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Discontinued", System.Data.OleDb.OleDbType.Boolean, 0, "Discontinued"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("OnSale", System.Data.OleDb.OleDbType.Boolean, 0, "OnSale"))
        Me.OleDbUpdateCommand5.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProductID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daProductList
        '
        Me.daProductList.SelectCommand = Me.OleDbSelectCommand9
        Me.OleDbSelectCommand9.CommandText = "SELECT ProductID, Name, UnitPrice FROM ProductList"
        Me.OleDbSelectCommand9.Connection = Me.ApptBookConnection
        '
        'daProductsList
        '
        Me.daProductsList.SelectCommand = Me.OleDbSelectCommand10
        Me.OleDbSelectCommand10.CommandText = "SELECT ProductID, ProductName FROM Products"
        Me.OleDbSelectCommand10.Connection = Me.ApptBookConnection
        '
        'daDiscounts
        '
        Me.daDiscounts.SelectCommand = Me.OleDbSelectCommand11
        Me.OleDbSelectCommand11.CommandText = "SELECT DiscountID, Discount, CalcType, Rate FROM Discounts"
        Me.OleDbSelectCommand11.Connection = Me.ApptBookConnection
        '
        'daServiceCategories
        '
        Me.daServiceCategories.DeleteCommand = Me.OleDbDeleteCommand6
        Me.daServiceCategories.InsertCommand = Me.OleDbInsertCommand6
        Me.daServiceCategories.SelectCommand = Me.OleDbSelectCommand12
        Me.daServiceCategories.UpdateCommand = Me.OleDbUpdateCommand6
        Me.OleDbDeleteCommand6.CommandText = "DELETE FROM ServiceCategories WHERE (ServiceCategoryID = ?)"
        Me.OleDbDeleteCommand6.Connection = Me.ApptBookConnection
        Me.OleDbDeleteCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ServiceCategoryID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ServiceCategoryID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbInsertCommand6.CommandText = "INSERT INTO ServiceCategories (ServiceCategoryName, Description, SmallIcon, BackColour) VALUES (?, ?, ?, ?)"
        Me.OleDbInsertCommand6.Connection = Me.ApptBookConnection
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("ServiceCategoryName", System.Data.OleDb.OleDbType.VarWChar, 50, "ServiceCategoryName"))
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 0, "Description"))
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("SmallIcon", System.Data.OleDb.OleDbType.LongVarBinary, 0, "SmallIcon"))
        Me.OleDbInsertCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("BackColour", System.Data.OleDb.OleDbType.Integer, 0, "BackColour"))
        Me.OleDbSelectCommand12.CommandText = "SELECT ServiceCategoryID, ServiceCategoryName, Description, SmallIcon, BackColour FROM ServiceCategories"
        Me.OleDbSelectCommand12.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand6.CommandText = "UPDATE ServiceCategories SET ServiceCategoryName = ?, Description = ?, SmallIcon = ?, BackColour = ? WHERE " & _
            "(ServiceCategoryID = ?)"
        Me.OleDbUpdateCommand6.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("ServiceCategoryName", System.Data.OleDb.OleDbType.VarWChar, 50, "ServiceCategoryName"))
        Me.OleDbUpdateCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 0, "Description"))
        Me.OleDbUpdateCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("SmallIcon", System.Data.OleDb.OleDbType.LongVarBinary, 0, "SmallIcon"))
        Me.OleDbUpdateCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("BackColour", System.Data.OleDb.OleDbType.Integer, 0, "BackColour"))
        Me.OleDbUpdateCommand6.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ServiceCategoryID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ServiceCategoryID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daServices
        '
        Me.daServices.DeleteCommand = Me.OleDbDeleteCommand7
        Me.daServices.InsertCommand = Me.OleDbInsertCommand7
        Me.daServices.SelectCommand = Me.OleDbSelectCommand13
        Me.daServices.UpdateCommand = Me.OleDbUpdateCommand7
        Me.OleDbDeleteCommand7.CommandText = "DELETE FROM Services WHERE (ServiceID = ?)"
        Me.OleDbDeleteCommand7.Connection = Me.ApptBookConnection
        Me.OleDbDeleteCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ServiceID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ServiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbInsertCommand7.CommandText = "INSERT INTO Services (ServiceCategoryID, ServiceName, Price, [Time], [Break]) VALUES (?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand7.Connection = Me.ApptBookConnection
        Me.OleDbInsertCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("ServiceCategoryID", System.Data.OleDb.OleDbType.Integer, 0, "ServiceCategoryID"))
        Me.OleDbInsertCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("ServiceName", System.Data.OleDb.OleDbType.VarWChar, 50, "ServiceName"))
        Me.OleDbInsertCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Price", System.Data.OleDb.OleDbType.Currency, 0, "Price"))
        Me.OleDbInsertCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Time", System.Data.OleDb.OleDbType.Date, 0, "Time"))
        Me.OleDbInsertCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Break", System.Data.OleDb.OleDbType.Date, 0, "Break"))
        Me.OleDbSelectCommand13.CommandText = "SELECT ServiceID, ServiceCategoryID, ServiceName, Price, [Time], [Break] FROM Services"
        Me.OleDbSelectCommand13.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand7.CommandText = "UPDATE Services SET ServiceCategoryID = ?, ServiceName = ?, Price = ?, [Time] = ?, [Break] = ? WHERE " & _
            "(ServiceID = ?)"
        Me.OleDbUpdateCommand7.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("ServiceCategoryID", System.Data.OleDb.OleDbType.Integer, 0, "ServiceCategoryID"))
        Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("ServiceName", System.Data.OleDb.OleDbType.VarWChar, 50, "ServiceName"))
        Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Price", System.Data.OleDb.OleDbType.Currency, 0, "Price"))
        Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Time", System.Data.OleDb.OleDbType.Date, 0, "Time"))
        Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Break", System.Data.OleDb.OleDbType.Date, 0, "Break"))
        Me.OleDbUpdateCommand7.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ServiceID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ServiceID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daServiceList
        '
        Me.daServiceList.SelectCommand = Me.OleDbSelectCommand14
        Me.OleDbSelectCommand14.CommandText = "SELECT ServiceID, Name, Price FROM ServiceList"
        Me.OleDbSelectCommand14.Connection = Me.ApptBookConnection
        '
        'daShippers
        '
        Me.daShippers.DeleteCommand = Me.OleDbDeleteCommand8
        Me.daShippers.InsertCommand = Me.OleDbInsertCommand8
        Me.daShippers.SelectCommand = Me.OleDbSelectCommand15
        Me.daShippers.UpdateCommand = Me.OleDbUpdateCommand8
        Me.OleDbDeleteCommand8.CommandText = "DELETE FROM Shippers WHERE (ShipperID = ?)"
        Me.OleDbDeleteCommand8.Connection = Me.ApptBookConnection
        Me.OleDbDeleteCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ShipperID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShipperID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbInsertCommand8.CommandText = "INSERT INTO Shippers (CompanyName, Phone, SmallIcon) VALUES (?, ?, ?)"
        Me.OleDbInsertCommand8.Connection = Me.ApptBookConnection
        Me.OleDbInsertCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("CompanyName", System.Data.OleDb.OleDbType.VarWChar, 50, "CompanyName"))
        Me.OleDbInsertCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Phone", System.Data.OleDb.OleDbType.VarWChar, 50, "Phone"))
        Me.OleDbInsertCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("SmallIcon", System.Data.OleDb.OleDbType.LongVarBinary, 0, "SmallIcon"))
        Me.OleDbSelectCommand15.CommandText = "SELECT ShipperID, CompanyName, Phone, SmallIcon FROM Shippers"
        Me.OleDbSelectCommand15.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand8.CommandText = "UPDATE Shippers SET CompanyName = ?, Phone = ?, SmallIcon = ? WHERE (ShipperID = ?)"
        Me.OleDbUpdateCommand8.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("CompanyName", System.Data.OleDb.OleDbType.VarWChar, 50, "CompanyName"))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Phone", System.Data.OleDb.OleDbType.VarWChar, 50, "Phone"))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("SmallIcon", System.Data.OleDb.OleDbType.LongVarBinary, 0, "SmallIcon"))
        Me.OleDbUpdateCommand8.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ShipperID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShipperID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daOrders
        '
        Me.daOrders.DeleteCommand = Me.OleDbDeleteCommand9
        Me.daOrders.InsertCommand = Me.OleDbInsertCommand9
        Me.daOrders.SelectCommand = Me.OleDbSelectCommand16
        Me.daOrders.UpdateCommand = Me.OleDbUpdateCommand9
        Me.OleDbDeleteCommand9.CommandText = "DELETE FROM Orders WHERE (OrderID = ?)"
        Me.OleDbDeleteCommand9.Connection = Me.ApptBookConnection
        Me.OleDbDeleteCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OrderID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrderID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbInsertCommand9.CommandText = "INSERT INTO Orders (CustomerID, EmployeeID, OrderDate, RequiredDate, ShippedDate, ShipVia, Freight, ShipName, " & _
            "ShipAddress, ShipCity, ShipState, ShipPostCode, ShipCountry, Paid) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, " & _
            "?, ?)"
        Me.OleDbInsertCommand9.Connection = Me.ApptBookConnection
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("CustomerID", System.Data.OleDb.OleDbType.VarWChar, 5, "CustomerID"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.Integer, 0, "EmployeeID"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("OrderDate", System.Data.OleDb.OleDbType.Date, 0, "OrderDate"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("RequiredDate", System.Data.OleDb.OleDbType.Date, 0, "RequiredDate"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("ShippedDate", System.Data.OleDb.OleDbType.Date, 0, "ShippedDate"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("ShipVia", System.Data.OleDb.OleDbType.Integer, 0, "ShipVia"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Freight", System.Data.OleDb.OleDbType.Currency, 0, "Freight"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("ShipName", System.Data.OleDb.OleDbType.VarWChar, 50, "ShipName"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("ShipAddress", System.Data.OleDb.OleDbType.VarWChar, 255, "ShipAddress"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("ShipCity", System.Data.OleDb.OleDbType.VarWChar, 50, "ShipCity"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("ShipState", System.Data.OleDb.OleDbType.VarWChar, 50, "ShipState"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("ShipPostCode", System.Data.OleDb.OleDbType.VarWChar, 50, "ShipPostCode"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("ShipCountry", System.Data.OleDb.OleDbType.VarWChar, 50, "ShipCountry"))
        Me.OleDbInsertCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Paid", System.Data.OleDb.OleDbType.Boolean, 0, "Paid"))
        Me.OleDbSelectCommand16.CommandText = "SELECT OrderID, CustomerID, EmployeeID, OrderDate, RequiredDate, ShippedDate, ShipVia, Freight, ShipName, " & _
            "ShipAddress, ShipCity, ShipState, ShipPostCode, ShipCountry, Paid FROM Orders"
        Me.OleDbSelectCommand16.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand9.CommandText = "UPDATE Orders SET CustomerID = ?, EmployeeID = ?, OrderDate = ?, RequiredDate = ?, ShippedDate = ?, ShipVia = " & _
            "?, Freight = ?, ShipName = ?, ShipAddress = ?, ShipCity = ?, ShipState = ?, ShipPostCode = ?, ShipCountry = ?, " & _
            "Paid = ? WHERE (OrderID = ?)"
        Me.OleDbUpdateCommand9.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("CustomerID", System.Data.OleDb.OleDbType.VarWChar, 5, "CustomerID"))
        Me.OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.Integer, 0, "EmployeeID"))
        Me.OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("OrderDate", System.Data.OleDb.OleDbType.Date, 0, "OrderDate"))
        Me.OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("RequiredDate", System.Data.OleDb.OleDbType.Date, 0, "RequiredDate"))
        Me.OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("ShippedDate", System.Data.OleDb.OleDbType.Date, 0, "ShippedDate"))
        Me.OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("ShipVia", System.Data.OleDb.OleDbType.Integer, 0, "ShipVia"))
        Me.OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Freight", System.Data.OleDb.OleDbType.Currency, 0, "Freight"))
        Me.OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("ShipName", System.Data.OleDb.OleDbType.VarWChar, 50, "ShipName"))
        Me.OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("ShipAddress", System.Data.OleDb.OleDbType.VarWChar, 255, "ShipAddress"))
        Me.OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("ShipCity", System.Data.OleDb.OleDbType.VarWChar, 50, "ShipCity"))
        Me.OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("ShipState", System.Data.OleDb.OleDbType.VarWChar, 50, "ShipState"))
        Me.OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("ShipPostCode", System.Data.OleDb.OleDbType.VarWChar, 50, "ShipPostCode"))
        Me.OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("ShipCountry", System.Data.OleDb.OleDbType.VarWChar, 50, "ShipCountry"))
        Me.OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Paid", System.Data.OleDb.OleDbType.Boolean, 0, "Paid"))
        Me.OleDbUpdateCommand9.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OrderID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrderID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daOrderDetails
        '
        Me.daOrderDetails.DeleteCommand = Me.OleDbDeleteCommand10
        Me.daOrderDetails.InsertCommand = Me.OleDbInsertCommand10
        Me.daOrderDetails.SelectCommand = Me.OleDbSelectCommand17
        Me.daOrderDetails.UpdateCommand = Me.OleDbUpdateCommand10
        Me.OleDbDeleteCommand10.CommandText = "DELETE FROM [Order Details] WHERE (OrderID = ?) AND (ProductID = ?)"
        Me.OleDbDeleteCommand10.Connection = Me.ApptBookConnection
        Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OrderID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrderID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProductID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbInsertCommand10.CommandText = "INSERT INTO [Order Details] (OrderID, ProductID, Quantity, UnitPrice, Discount) VALUES (?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand10.Connection = Me.ApptBookConnection
        Me.OleDbInsertCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("OrderID", System.Data.OleDb.OleDbType.Integer, 0, "OrderID"))
        Me.OleDbInsertCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProductID", System.Data.OleDb.OleDbType.Integer, 0, "ProductID"))
        Me.OleDbInsertCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Quantity", System.Data.OleDb.OleDbType.SmallInt, 0, "Quantity"))
        Me.OleDbInsertCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("UnitPrice", System.Data.OleDb.OleDbType.Currency, 0, "UnitPrice"))
        Me.OleDbInsertCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Discount", System.Data.OleDb.OleDbType.Single, 0, "Discount"))
        Me.OleDbSelectCommand17.CommandText = "SELECT OrderID, ProductID, Quantity, UnitPrice, Discount FROM [Order Details]"
        Me.OleDbSelectCommand17.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand10.CommandText = "UPDATE [Order Details] SET OrderID = ?, ProductID = ?, Quantity = ?, UnitPrice = ?, Discount = ? WHERE " & _
            "(OrderID = ?) AND (ProductID = ?)"
        Me.OleDbUpdateCommand10.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("OrderID", System.Data.OleDb.OleDbType.Integer, 0, "OrderID"))
        Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("ProductID", System.Data.OleDb.OleDbType.Integer, 0, "ProductID"))
        Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Quantity", System.Data.OleDb.OleDbType.SmallInt, 0, "Quantity"))
        Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("UnitPrice", System.Data.OleDb.OleDbType.Currency, 0, "UnitPrice"))
        Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Discount", System.Data.OleDb.OleDbType.Single, 0, "Discount"))
        Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_OrderID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrderID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand10.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ProductID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPurchases
        '
        Me.daPurchases.DeleteCommand = Me.OleDbDeleteCommand11
        Me.daPurchases.InsertCommand = Me.OleDbInsertCommand11
        Me.daPurchases.SelectCommand = Me.OleDbSelectCommand18
        Me.daPurchases.UpdateCommand = Me.OleDbUpdateCommand11
        Me.OleDbDeleteCommand11.CommandText = "DELETE FROM Purchases WHERE (PurchaseID = ?)"
        Me.OleDbDeleteCommand11.Connection = Me.ApptBookConnection
        Me.OleDbDeleteCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PurchaseID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbInsertCommand11.CommandText = "INSERT INTO Purchases (CustomerID, EmployeeID, PurchaseDate, PaymentMethod, Freight, TotalCost, Paid) VALUES " & _
            "(?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand11.Connection = Me.ApptBookConnection
        Me.OleDbInsertCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("CustomerID", System.Data.OleDb.OleDbType.VarWChar, 5, "CustomerID"))
        Me.OleDbInsertCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.Integer, 0, "EmployeeID"))
        Me.OleDbInsertCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("PurchaseDate", System.Data.OleDb.OleDbType.Date, 0, "PurchaseDate"))
        Me.OleDbInsertCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("PaymentMethod", System.Data.OleDb.OleDbType.Integer, 0, "PaymentMethod"))
        Me.OleDbInsertCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Freight", System.Data.OleDb.OleDbType.Currency, 0, "Freight"))
        Me.OleDbInsertCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("TotalCost", System.Data.OleDb.OleDbType.Currency, 0, "TotalCost"))
        Me.OleDbInsertCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Paid", System.Data.OleDb.OleDbType.Boolean, 0, "Paid"))
        Me.OleDbSelectCommand18.CommandText = "SELECT PurchaseID, CustomerID, EmployeeID, PurchaseDate, PaymentMethod, Freight, TotalCost, Paid FROM " & _
            "Purchases"
        Me.OleDbSelectCommand18.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand11.CommandText = "UPDATE Purchases SET CustomerID = ?, EmployeeID = ?, PurchaseDate = ?, PaymentMethod = ?, Freight = ?, " & _
            "TotalCost = ?, Paid = ? WHERE (PurchaseID = ?)"
        Me.OleDbUpdateCommand11.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("CustomerID", System.Data.OleDb.OleDbType.VarWChar, 5, "CustomerID"))
        Me.OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("EmployeeID", System.Data.OleDb.OleDbType.Integer, 0, "EmployeeID"))
        Me.OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("PurchaseDate", System.Data.OleDb.OleDbType.Date, 0, "PurchaseDate"))
        Me.OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("PaymentMethod", System.Data.OleDb.OleDbType.Integer, 0, "PaymentMethod"))
        Me.OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Freight", System.Data.OleDb.OleDbType.Currency, 0, "Freight"))
        Me.OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("TotalCost", System.Data.OleDb.OleDbType.Currency, 0, "TotalCost"))
        Me.OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Paid", System.Data.OleDb.OleDbType.Boolean, 0, "Paid"))
        Me.OleDbUpdateCommand11.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PurchaseID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPurchaseDetails
        '
        Me.daPurchaseDetails.DeleteCommand = Me.OleDbDeleteCommand12
        Me.daPurchaseDetails.InsertCommand = Me.OleDbInsertCommand12
        Me.daPurchaseDetails.SelectCommand = Me.OleDbSelectCommand19
        Me.daPurchaseDetails.UpdateCommand = Me.OleDbUpdateCommand12
        Me.OleDbDeleteCommand12.CommandText = "DELETE FROM PurchaseDetails WHERE (PurchaseID = ?) AND (PurchaseType = ?) AND (ItemID = ?)"
        Me.OleDbDeleteCommand12.Connection = Me.ApptBookConnection
        Me.OleDbDeleteCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PurchaseID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PurchaseType", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbDeleteCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ItemID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbInsertCommand12.CommandText = "INSERT INTO PurchaseDetails (PurchaseID, PurchaseType, ItemID, Quantity, UnitPrice, PurchasePrice, DiscountID) " & _
            "VALUES (?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand12.Connection = Me.ApptBookConnection
        Me.OleDbInsertCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("PurchaseID", System.Data.OleDb.OleDbType.Integer, 0, "PurchaseID"))
        Me.OleDbInsertCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("PurchaseType", System.Data.OleDb.OleDbType.Integer, 0, "PurchaseType"))
        Me.OleDbInsertCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("ItemID", System.Data.OleDb.OleDbType.Integer, 0, "ItemID"))
        Me.OleDbInsertCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("Quantity", System.Data.OleDb.OleDbType.Integer, 0, "Quantity"))
        Me.OleDbInsertCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("UnitPrice", System.Data.OleDb.OleDbType.Currency, 0, "UnitPrice"))
        Me.OleDbInsertCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("PurchasePrice", System.Data.OleDb.OleDbType.Currency, 0, "PurchasePrice"))
        Me.OleDbInsertCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("DiscountID", System.Data.OleDb.OleDbType.Integer, 0, "DiscountID"))
        Me.OleDbSelectCommand19.CommandText = "SELECT PurchaseID, PurchaseType, ItemID, Quantity, UnitPrice, PurchasePrice, DiscountID FROM PurchaseDetails"
        Me.OleDbSelectCommand19.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand12.CommandText = "UPDATE PurchaseDetails SET PurchaseID = ?, PurchaseType = ?, ItemID = ?, Quantity = ?, UnitPrice = ?, " & _
            "PurchasePrice = ?, DiscountID = ? WHERE (PurchaseID = ?) AND (PurchaseType = ?) AND (ItemID = ?)"
        Me.OleDbUpdateCommand12.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("PurchaseID", System.Data.OleDb.OleDbType.Integer, 0, "PurchaseID"))
        Me.OleDbUpdateCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("PurchaseType", System.Data.OleDb.OleDbType.Integer, 0, "PurchaseType"))
        Me.OleDbUpdateCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("ItemID", System.Data.OleDb.OleDbType.Integer, 0, "ItemID"))
        Me.OleDbUpdateCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("Quantity", System.Data.OleDb.OleDbType.Integer, 0, "Quantity"))
        Me.OleDbUpdateCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("UnitPrice", System.Data.OleDb.OleDbType.Currency, 0, "UnitPrice"))
        Me.OleDbUpdateCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("PurchasePrice", System.Data.OleDb.OleDbType.Currency, 0, "PurchasePrice"))
        Me.OleDbUpdateCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("DiscountID", System.Data.OleDb.OleDbType.Integer, 0, "DiscountID"))
        Me.OleDbUpdateCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PurchaseID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_PurchaseType", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseType", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbUpdateCommand12.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_ItemID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ItemID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPurchaseCategories
        '
        Me.daPurchaseCategories.SelectCommand = Me.OleDbSelectCommand20
        Me.OleDbSelectCommand20.CommandText = "SELECT PurchaseCategoryID, Name, Description, Icon FROM PurchaseCategories"
        Me.OleDbSelectCommand20.Connection = Me.ApptBookConnection
        '
        'daPayMethods
        '
        Me.daPayMethods.SelectCommand = Me.OleDbSelectCommand21
        Me.OleDbSelectCommand21.CommandText = "SELECT PaymentMethodID, Description FROM PaymentMethods"
        Me.OleDbSelectCommand21.Connection = Me.ApptBookConnection
        '
        'daAppointments
        '
        Me.daAppointments.DeleteCommand = Me.OleDbDeleteCommand13
        Me.daAppointments.InsertCommand = Me.OleDbInsertCommand13
        Me.daAppointments.SelectCommand = Me.OleDbSelectCommand22
        Me.daAppointments.UpdateCommand = Me.OleDbUpdateCommand13
        Me.OleDbDeleteCommand13.CommandText = "DELETE FROM Appointments WHERE (AppointmentID = ?)"
        Me.OleDbDeleteCommand13.Connection = Me.ApptBookConnection
        Me.OleDbDeleteCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppointmentID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppointmentID", System.Data.DataRowVersion.Original, Nothing))
        Me.OleDbInsertCommand13.CommandText = "INSERT INTO Appointments (Subject, ServiceCategoryID, OwnerID, Description, StartDate, EndDate, ReminderDate, " & _
            "CustomerID, ServiceID, Memo, SaleDone) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand13.Connection = Me.ApptBookConnection
        Me.OleDbInsertCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("Subject", System.Data.OleDb.OleDbType.VarWChar, 255, "Subject"))
        Me.OleDbInsertCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("ServiceCategoryID", System.Data.OleDb.OleDbType.Integer, 0, "ServiceCategoryID"))
        Me.OleDbInsertCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("OwnerID", System.Data.OleDb.OleDbType.Integer, 0, "OwnerID"))
        Me.OleDbInsertCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 0, "Description"))
        Me.OleDbInsertCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("StartDate", System.Data.OleDb.OleDbType.Date, 0, "StartDate"))
        Me.OleDbInsertCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("EndDate", System.Data.OleDb.OleDbType.Date, 0, "EndDate"))
        Me.OleDbInsertCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("ReminderDate", System.Data.OleDb.OleDbType.Date, 0, "ReminderDate"))
        Me.OleDbInsertCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("CustomerID", System.Data.OleDb.OleDbType.VarWChar, 5, "CustomerID"))
        Me.OleDbInsertCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("ServiceID", System.Data.OleDb.OleDbType.Integer, 0, "ServiceID"))
        Me.OleDbInsertCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("Memo", System.Data.OleDb.OleDbType.VarWChar, 0, "Memo"))
        Me.OleDbInsertCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("SaleDone", System.Data.OleDb.OleDbType.Boolean, 0, "SaleDone"))
        Me.OleDbSelectCommand22.CommandText = "SELECT AppointmentID, Subject, ServiceCategoryID, OwnerID, Description, StartDate, EndDate, ReminderDate, " & _
            "CustomerID, ServiceID, Memo, SaleDone FROM Appointments"
        Me.OleDbSelectCommand22.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand13.CommandText = "UPDATE Appointments SET Subject = ?, ServiceCategoryID = ?, OwnerID = ?, Description = ?, StartDate = ?, " & _
            "EndDate = ?, ReminderDate = ?, CustomerID = ?, ServiceID = ?, Memo = ?, SaleDone = ? WHERE (AppointmentID = ?)"
        Me.OleDbUpdateCommand13.Connection = Me.ApptBookConnection
        Me.OleDbUpdateCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("Subject", System.Data.OleDb.OleDbType.VarWChar, 255, "Subject"))
        Me.OleDbUpdateCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("ServiceCategoryID", System.Data.OleDb.OleDbType.Integer, 0, "ServiceCategoryID"))
        Me.OleDbUpdateCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("OwnerID", System.Data.OleDb.OleDbType.Integer, 0, "OwnerID"))
        Me.OleDbUpdateCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("Description", System.Data.OleDb.OleDbType.VarWChar, 0, "Description"))
        Me.OleDbUpdateCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("StartDate", System.Data.OleDb.OleDbType.Date, 0, "StartDate"))
        Me.OleDbUpdateCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("EndDate", System.Data.OleDb.OleDbType.Date, 0, "EndDate"))
        Me.OleDbUpdateCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("ReminderDate", System.Data.OleDb.OleDbType.Date, 0, "ReminderDate"))
        Me.OleDbUpdateCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("CustomerID", System.Data.OleDb.OleDbType.VarWChar, 5, "CustomerID"))
        Me.OleDbUpdateCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("ServiceID", System.Data.OleDb.OleDbType.Integer, 0, "ServiceID"))
        Me.OleDbUpdateCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("Memo", System.Data.OleDb.OleDbType.VarWChar, 0, "Memo"))
        Me.OleDbUpdateCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("SaleDone", System.Data.OleDb.OleDbType.Boolean, 0, "SaleDone"))
        Me.OleDbUpdateCommand13.Parameters.Add(New System.Data.OleDb.OleDbParameter("Original_AppointmentID", System.Data.OleDb.OleDbType.Integer, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AppointmentID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPostCodes
        '
        Me.daPostCodes.SelectCommand = Me.OleDbSelectCommand23
        Me.OleDbSelectCommand23.CommandText = "SELECT Suburb, State, Postcode, [Key] FROM PostcodeList"
        Me.OleDbSelectCommand23.Connection = Me.ApptBookConnection
        '
        'daBusinessInfo
        '
        Me.daBusinessInfo.SelectCommand = Me.OleDbSelectCommand24
        Me.OleDbSelectCommand24.CommandText = "SELECT BusinessName, BusinessABN, Address1, Address2, City, State, Postcode, Phone1, Phone2, Fax, eMail, " & _
            "HomePage FROM Business"
        Me.OleDbSelectCommand24.Connection = Me.ApptBookConnection
        '
        'daCustomerHistory
        '
        Me.daCustomerHistory.SelectCommand = Me.OleDbSelectCommand25
        Me.OleDbSelectCommand25.CommandText = "SELECT Customer, CustomerID, FirstName, Price, StartDate, Memo, ServiceCategoryName, ServiceName FROM " & _
            "CustomerHistory"
        Me.OleDbSelectCommand25.Connection = Me.ApptBookConnection
        '
        'daCustomerServiceHistory
        '
        Me.daCustomerServiceHistory.SelectCommand = Me.OleDbSelectCommand26
        Me.OleDbSelectCommand26.CommandText = "SELECT PurchaseID, PurchaseDate, FirstName, CustomerID, Quantity, ServiceCategoryName, ServiceName, UnitPrice, " & _
            "Discount, PurchasePrice, PurchaseType FROM ServiceSales"
        Me.OleDbSelectCommand26.Connection = Me.ApptBookConnection
        '
        'daCustomerProductHistory
        '
        Me.daCustomerProductHistory.SelectCommand = Me.OleDbSelectCommand27
        Me.OleDbSelectCommand27.CommandText = "SELECT PurchaseID, PurchaseDate, FirstName, CustomerID, Quantity, ServiceCategoryName, ServiceName, UnitPrice, " & _
            "Discount, PurchasePrice, PurchaseType FROM CustomerProductHistory"
        Me.OleDbSelectCommand27.Connection = Me.ApptBookConnection
        CType(Me.AppointmentBook1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
