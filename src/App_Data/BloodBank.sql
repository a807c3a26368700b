-- The blood bank's database, in its plainest form: the screened donors, and the bleeding records.
-- The start command creates App_Data/BloodBank.db from this file when there is none.
CREATE TABLE ScreenedDonors (
    ScreeningCode TEXT PRIMARY KEY,
    DonorID TEXT,
    DonorType TEXT,
    DonorName TEXT,
    BloodGroup TEXT,
    MaxBloodDrawn REAL,
    Hemo REAL,
    BFtypes TEXT,
    Diagonise TEXT,
    Bsc_Examremarks TEXT,
    LabTechnician TEXT,
    BleedingRecommendation TEXT,
    DOC_NAME TEXT,
    DPC_DESC TEXT,
    Status TEXT,
    HoCode TEXT
);

CREATE TABLE BleedingRecords (
    BleedingRefernceCode INTEGER PRIMARY KEY,
    BleededDate DATETIME,
    ScreeningReferenceCode TEXT,
    ScreenedDate DATETIME,
    DonorID TEXT,
    DonorName TEXT,
    DonorType TEXT,
    Gender TEXT,
    BloodGroup TEXT,
    WholeBloodBagNo TEXT,
    BloodVolumeInBag REAL,
    BleedingApprovedDoctor TEXT,
    Department TEXT,
    LabTechnician TEXT,
    HoCode TEXT
);
