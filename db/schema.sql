-- Schema of the sample CRM database, for MariaDB (which stands in for SQL Server here).
-- The database itself is created by the script that loads this file.
-- Tables and columns follow the business objects in src/: CustomersBO, CustomerCreditCardsBO,
-- ProductsBO, OrdersBO and OrderItemsBO. Column lengths are their FieldLengths; -1 (unlimited)
-- is TEXT or LONGBLOB. Every column is NOT NULL, since the business objects give every field of a
-- new row a value. Child rows (a customer's cards and orders, an order's items) go with their
-- parent when it is deleted.

CREATE TABLE Customers (
    cust_pk             INT          NOT NULL AUTO_INCREMENT,
    cust_Company        VARCHAR(100) NOT NULL DEFAULT '',
    cust_Prefix         VARCHAR(10)  NOT NULL DEFAULT '',
    cust_FirstName      VARCHAR(50)  NOT NULL DEFAULT '',
    cust_MiddleName     VARCHAR(50)  NOT NULL DEFAULT '',
    cust_LastName       VARCHAR(50)  NOT NULL DEFAULT '',
    cust_Suffix         VARCHAR(10)  NOT NULL DEFAULT '',
    cust_Address1       VARCHAR(100) NOT NULL DEFAULT '',
    cust_Address2       VARCHAR(100) NOT NULL DEFAULT '',
    cust_City           VARCHAR(50)  NOT NULL DEFAULT '',
    cust_State          VARCHAR(50)  NOT NULL DEFAULT '',
    cust_Postal         VARCHAR(20)  NOT NULL DEFAULT '',
    cust_Country        VARCHAR(50)  NOT NULL DEFAULT '',
    cust_Email          VARCHAR(100) NOT NULL DEFAULT '',
    cust_PhoneDay       VARCHAR(30)  NOT NULL DEFAULT '',
    -- A PhoneType value (src/PhoneType.vb): 0 Home, 1 Work, 2 Mobile, 3 Fax, 4 Other.
    cust_PhoneDayType   INT          NOT NULL DEFAULT 1,
    cust_PhoneNight     VARCHAR(30)  NOT NULL DEFAULT '',
    cust_PhoneNightType INT          NOT NULL DEFAULT 0,
    PRIMARY KEY (cust_pk),
    KEY IX_Customers_Name (cust_LastName, cust_FirstName)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE CustomerCreditCards (
    cc_pk               INT          NOT NULL AUTO_INCREMENT,
    cc_cust_pk          INT          NOT NULL,
    cc_NameOnCard       VARCHAR(50)  NOT NULL DEFAULT '',
    -- Encrypted card number text.
    cc_CardNumber       TEXT         NOT NULL DEFAULT '',
    cc_Expiration       DATETIME     NOT NULL DEFAULT CURRENT_TIMESTAMP,
    -- Encrypted verification code text.
    cc_VerificationCode TEXT         NOT NULL DEFAULT '',
    cc_Created          DATETIME     NOT NULL DEFAULT CURRENT_TIMESTAMP,
    cc_Version          INT          NOT NULL DEFAULT 0,
    PRIMARY KEY (cc_pk),
    CONSTRAINT FK_CustomerCreditCards_Customers FOREIGN KEY (cc_cust_pk)
        REFERENCES Customers (cust_pk) ON DELETE CASCADE
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE Products (
    prod_pk             INT           NOT NULL AUTO_INCREMENT,
    prod_SKU            VARCHAR(20)   NOT NULL DEFAULT '',
    prod_Name           VARCHAR(200)  NOT NULL DEFAULT '',
    prod_Desc           VARCHAR(2000) NOT NULL DEFAULT '',
    prod_Price          DECIMAL(19,4) NOT NULL DEFAULT 0,
    -- The image as ProductsBO.prod_Image serializes it; empty when there is none.
    prod_Image          LONGBLOB      NOT NULL DEFAULT '',
    prod_IsActive       TINYINT(1)    NOT NULL DEFAULT 1,
    prod_Created        DATETIME      NOT NULL DEFAULT CURRENT_TIMESTAMP,
    prod_Version        INT           NOT NULL DEFAULT 0,
    PRIMARY KEY (prod_pk),
    KEY IX_Products_SKU (prod_SKU)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE Orders (
    or_pk               INT          NOT NULL AUTO_INCREMENT,
    or_cust_pk          INT          NOT NULL,
    or_Created          DATETIME     NOT NULL DEFAULT CURRENT_TIMESTAMP,
    PRIMARY KEY (or_pk),
    CONSTRAINT FK_Orders_Customers FOREIGN KEY (or_cust_pk)
        REFERENCES Customers (cust_pk) ON DELETE CASCADE
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE OrderItems (
    orit_pk             INT          NOT NULL AUTO_INCREMENT,
    orit_or_pk          INT          NOT NULL,
    orit_prod_pk        INT          NOT NULL,
    orit_Quantity       INT          NOT NULL DEFAULT 1,
    PRIMARY KEY (orit_pk),
    KEY IX_OrderItems_Product (orit_prod_pk),
    CONSTRAINT FK_OrderItems_Orders FOREIGN KEY (orit_or_pk)
        REFERENCES Orders (or_pk) ON DELETE CASCADE
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;
