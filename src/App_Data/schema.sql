-- Doctor Incentive Updation: the tables the page reads and writes, with seed data; safe to apply again.
CREATE TABLE IF NOT EXISTS DoctorMaster (
    Do_Code varchar(10) PRIMARY KEY,
    Doc_Name varchar(100) NOT NULL,
    HoCode varchar(10) NOT NULL,
    Incentive_Per numeric(5,2)
);
CREATE TABLE IF NOT EXISTS BillDetail (
    Bill_No varchar(20) PRIMARY KEY,
    HoCode varchar(10) NOT NULL,
    Bill_Date date NOT NULL,
    Do_Code varchar(10) REFERENCES DoctorMaster,
    Service_Type varchar(10),
    Amount numeric(12,2) NOT NULL,
    Incentive_Amt numeric(12,2)
);
CREATE TABLE IF NOT EXISTS IncentiveUpdation (
    HoCode varchar(10) NOT NULL,
    From_Date date NOT NULL,
    To_Date date NOT NULL,
    Updation_Date timestamp NOT NULL
);
INSERT INTO DoctorMaster VALUES
    ('D01', 'Dr. Anand Kumar', 'H1', 10), ('D02', 'Dr. Priya Raman', 'H1', 5),
    ('D03', 'Dr. Kumaresan', 'H1', 8), ('D04', 'Dr. Anitha Kumari', 'H2', 12)
ON CONFLICT DO NOTHING;
INSERT INTO BillDetail (Bill_No, HoCode, Bill_Date, Do_Code, Service_Type, Amount) VALUES
    ('B001', 'H1', '2026-11-02', 'D01', 'OP', 1000), ('B002', 'H1', '2026-11-10', 'D01', 'RAD', 2000),
    ('B003', 'H1', '2026-11-15', 'D02', 'IP', 4000), ('B004', 'H1', '2026-11-20', 'D03', 'RAD', 500),
    ('B005', 'H1', '2026-12-05', 'D01', 'OP', 3000), ('B006', 'H2', '2026-11-12', 'D04', 'OP', 1500)
ON CONFLICT DO NOTHING;
