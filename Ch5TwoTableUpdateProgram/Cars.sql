CREATE TABLE dbo.CarSize (
    Size nvarchar(50) NULL,
    SizeCode nvarchar(2) NOT NULL PRIMARY KEY,
    DailyRate float NULL,
    MileageRate float NULL
);
CREATE TABLE dbo.Vehicle (
    Inv_ID nvarchar(5) NOT NULL PRIMARY KEY,
    Manuf_Name nvarchar(50) NULL,
    Model nvarchar(50) NULL,
    CarSize nvarchar(2) NULL,
    CONSTRAINT Vehicle_FK00 FOREIGN KEY (CarSize) REFERENCES CarSize (SizeCode)
);
