-- Sample rows for FirstValues/V3.mdb (the initial database FirstRun and Options offer), added
-- to the schema of V3.sql: a few mouldings, mount boards and customers. Prices are per metre,
-- widths in mm; a markup or base of 0 means the default from the values file (User.xml).

INSERT INTO Mouldings (MolID, Supplier, [Supplier No], Width, Price, Notes, Waste, Used, Stock, [Current], MolMarkup, MolBase)
VALUES ('A101', 'Ashdown Mouldings', '2201', 20, 3.50, 'Plain oak', 10, 0, 30, -1, 0, 0),
       ('A102', 'Ashdown Mouldings', '2205', 35, 5.20, 'Black ash', 10, 0, 25, -1, 0, 0),
       ('B210', 'Brantwood Frames', 'GL-40', 40, 7.80, 'Gold leaf, swept', 12, 0, 12, -1, 0, 0),
       ('B215', 'Brantwood Frames', 'SL-15', 15, 2.90, 'Silver flat', 10, 0, 4, -1, 0, 0),
       ('C330', 'Carrow Supplies', 'W-330', 25, 4.10, 'White satin', 10, 0, 40, -1, 0, 0);

-- Colour is the board's ARGB colour as a signed integer.
INSERT INTO MountBd (MountBd, Supplier, SupplierNum, Colour, Type)
VALUES ('IVORY', 'Carrow Supplies', 'M-101', -16, 'Standard'),
       ('CREAM', 'Carrow Supplies', 'M-102', -560, 'Standard'),
       ('BLACK', 'Carrow Supplies', 'M-110', -16777216, 'Standard'),
       ('NAVY', 'Brantwood Frames', 'MB-7', -16777088, 'Conservation'),
       ('BURGUNDY', 'Brantwood Frames', 'MB-9', -8388576, 'Conservation');

INSERT INTO Customers (Name, StreetAddress, City, PostCode, Title, PhoneNumber, Notes, Initial, EMail, FirstName)
VALUES ('Hartley', '12 Mill Lane', 'Whitby', 'YO21 1AB', 'Mrs', '01947 600111', 'Prefers oak', 'J', 'jane.hartley@example.com', 'Jane'),
       ('Okafor', '3 Station Road', 'Malton', 'YO17 7CD', 'Mr', '01653 600222', '', 'D', '', 'David'),
       ('Lindqvist', 'The Old Forge', 'Pickering', 'YO18 8EF', 'Ms', '01751 600333', 'Trade customer', 'A', 'anna@example.com', 'Anna');
