-- Stand-in for the program's Access database: the data service stand-in (DataServiceStub.vb)
-- runs this script once to make its SQLite file, with a few rows under Northwind's names.
CREATE TABLE Categories (
    CategoryID INTEGER PRIMARY KEY AUTOINCREMENT,
    CategoryName VARCHAR(15) NOT NULL,
    Description TEXT
);
CREATE TABLE Suppliers (
    SupplierID INTEGER PRIMARY KEY AUTOINCREMENT,
    CompanyName VARCHAR(40) NOT NULL,
    ContactName VARCHAR(30),
    City VARCHAR(15),
    Country VARCHAR(15)
);
CREATE TABLE Products (
    ProductID INTEGER PRIMARY KEY AUTOINCREMENT,
    ProductName VARCHAR(40) NOT NULL,
    SupplierID INT REFERENCES Suppliers (SupplierID),
    CategoryID INT REFERENCES Categories (CategoryID),
    QuantityPerUnit VARCHAR(20),
    UnitPrice MONEY,
    UnitsInStock SMALLINT,
    UnitsOnOrder SMALLINT,
    ReorderLevel SMALLINT,
    Discontinued BIT NOT NULL DEFAULT 0
);
INSERT INTO Categories (CategoryID, CategoryName, Description) VALUES
    (1, 'Beverages', 'Soft drinks, coffees, teas, beers, and ales'),
    (2, 'Condiments', 'Sweet and savory sauces, relishes, spreads, and seasonings'),
    (3, 'Confections', 'Desserts, candies, and sweet breads');
INSERT INTO Suppliers (SupplierID, CompanyName, ContactName, City, Country) VALUES
    (1, 'Exotic Liquids', 'Charlotte Cooper', 'London', 'UK'),
    (2, 'New Orleans Cajun Delights', 'Shelley Burke', 'New Orleans', 'USA'),
    (3, 'Grandma Kelly''s Homestead', 'Regina Murphy', 'Ann Arbor', 'USA');
INSERT INTO Products (ProductID, ProductName, SupplierID, CategoryID, QuantityPerUnit, UnitPrice, UnitsInStock, UnitsOnOrder, ReorderLevel, Discontinued) VALUES
    (1, 'Chai', 1, 1, '10 boxes x 20 bags', 18, 39, 0, 10, 0),
    (2, 'Chang', 1, 1, '24 - 12 oz bottles', 19, 17, 40, 25, 0),
    (3, 'Aniseed Syrup', 1, 2, '12 - 550 ml bottles', 10, 13, 70, 25, 0),
    (4, 'Chef Anton''s Cajun Seasoning', 2, 2, '48 - 6 oz jars', 22, 53, 0, 0, 0),
    (5, 'Chef Anton''s Gumbo Mix', 2, 2, '36 boxes', 21.35, 0, 0, 0, 1),
    (6, 'Grandma''s Boysenberry Spread', 3, 2, '12 - 8 oz jars', 25, 120, 0, 25, 0);
