-- The hospital database that the page reads, in its plainest working form (PostgreSQL stands in for the hospital's Oracle server).

-- The hospital's settings: one row.
Create Table Hospital (
    Hs_Code Serial Primary Key,
    Hs_Name Varchar(100) Not Null,
    Hs_Decimal Integer Not Null Default 0
);
Insert Into Hospital (Hs_Name, Hs_Decimal) Values ('Hospital', 2);

Create Table Patient (
    Pt_No Varchar(10) Primary Key,
    Sac_Alias Varchar(10),
    Ptc_Ptname Varchar(100) Not Null
);

-- Lab & general (Bm_Module L) and radiology (R) bills of in- (Bm_Iptype I) and outpatients (O), with the name on the bill.
Create Table Billmast (
    Bm_Slno Serial Primary Key,
    Bm_No Varchar(6) Not Null,
    Bmd_Date Date Not Null,
    Bm_Module Char(1) Not Null,
    Bm_Iptype Char(1) Not Null,
    Pt_No Varchar(10) References Patient,
    Sac_Alias Varchar(10),
    Ptc_Name Varchar(100) Not Null,
    Bm_Paytype Varchar(20),
    Bm_Amount Numeric(12, 2) Not Null,
    Docname Varchar(100),
    Username Varchar(50)
);

Create Table Refundbillmast (
    Rf_Slno Serial Primary Key,
    Rf_No Varchar(6) Not Null,
    Rfd_Date Date Not Null,
    Bm_Slno Integer Not Null References Billmast,
    Rf_Amount Numeric(12, 2) Not Null,
    Username Varchar(50)
);

-- OP billing.
Create Table Receiptmast (
    Rp_Slno Serial Primary Key,
    Rp_No Varchar(6) Not Null,
    Rpd_Date Date Not Null,
    Pt_No Varchar(10) Not Null References Patient,
    Rp_Paytype Varchar(20),
    Rp_Amount Numeric(12, 2) Not Null,
    Docname Varchar(100),
    Username Varchar(50)
);

Create Table Refundreceiptmast (
    Rf_Slno Serial Primary Key,
    Rf_No Varchar(6) Not Null,
    Rfd_Date Date Not Null,
    Rp_Slno Integer Not Null References Receiptmast,
    Rf_Amount Numeric(12, 2) Not Null,
    Username Varchar(50)
);

-- Admissions, and the services entered for them.
Create Table Ipadmiss (
    Ip_No Varchar(10) Primary Key,
    Pt_No Varchar(10) Not Null References Patient,
    Docname Varchar(100)
);

Create Table Patservice (
    Sv_Slno Serial Primary Key,
    Svc_No Varchar(6) Not Null,
    Svd_Date Date Not Null,
    Ip_No Varchar(10) Not Null References Ipadmiss,
    Sv_Paytype Varchar(20),
    Sv_Amount Numeric(12, 2) Not Null,
    Username Varchar(50)
);
