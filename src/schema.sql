CREATE TABLE Complaints (
    ComplaintID varchar(50),
    ComplaintType varchar(100),
    Category varchar(100),
    Urgent varchar(3),
    Description varchar(1000)
);

CREATE TABLE AdminMaintenance (
    UserID varchar(50),
    Maintenance decimal(10, 2),
    Electricity decimal(10, 2)
);
