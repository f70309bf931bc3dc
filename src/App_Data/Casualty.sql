-- The tables that the Bed Status page reads, in their plainest form; the start and the tests load this file.
CREATE TABLE IF NOT EXISTS HOSPITAL (
    MH_CODE varchar(10) PRIMARY KEY,
    MHC_DESC varchar(100) NOT NULL,
    HO_CODE varchar(10) NOT NULL
);

CREATE TABLE IF NOT EXISTS SCHEME (
    SC_CODE varchar(10) PRIMARY KEY,
    SCC_DESC varchar(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS PATIENT (
    PT_NO varchar(20) PRIMARY KEY,
    PTC_PTNAME varchar(100) NOT NULL,
    PTC_SEX varchar(1),
    AGE integer,
    PTC_LOADD1 varchar(100),
    PTC_LOADD2 varchar(100),
    PTC_LOADD3 varchar(100)
);

-- An admission occupies its bed from IPD_DATE until it is discharged (IPD_DISDATE).
-- OCCUPTYPE is P for the patient, B for a bystander.
CREATE TABLE IF NOT EXISTS ADMISSION (
    IP_NO varchar(20) PRIMARY KEY,
    PT_NO varchar(20) NOT NULL REFERENCES PATIENT,
    BED_NO varchar(10) NOT NULL,
    OCCUPTYPE varchar(1),
    SC_CODE varchar(10) REFERENCES SCHEME,
    IPD_DATE timestamp NOT NULL,
    IPD_DISDATE timestamp
);
