-- The tables of the Addendum Entry page (MariaDB). Loaded by start.sh into a database that has none of them.
CREATE TABLE Hospital (Ho_Code VARCHAR(10) PRIMARY KEY, Hoc_Name VARCHAR(100) NOT NULL);
CREATE TABLE Salutation (Sa_Code VARCHAR(10) PRIMARY KEY, Sac_Alias VARCHAR(20) NOT NULL);
CREATE TABLE Doctor (Do_Code VARCHAR(10) PRIMARY KEY, Doc_Name VARCHAR(100) NOT NULL);
CREATE TABLE Patient (Pt_No VARCHAR(20) PRIMARY KEY, Sa_Code VARCHAR(10), Ptc_Name VARCHAR(100) NOT NULL, Ptc_Sex VARCHAR(1));
-- Bmc_Ipop: I (in-patient), O (out-patient), empty or NULL; the age is the patient's on the bill date.
CREATE TABLE Bill (
    Bmc_Slno INT NOT NULL, Bmc_Cnt INT NOT NULL, Bm_No VARCHAR(20) NOT NULL, Bmd_Date DATETIME, Ho_Code VARCHAR(10),
    Pt_No VARCHAR(20) NOT NULL, Ptn_Yearage INT, Ptn_Monthage INT, Ptn_Dayage INT, Bmc_Ipop VARCHAR(1),
    Do_Code VARCHAR(10), Bmc_Docode VARCHAR(10),
    PRIMARY KEY (Bmc_Slno, Bmc_Cnt));
CREATE TABLE LabProcedure (Pd_Code VARCHAR(10) PRIMARY KEY, Pdc_Name VARCHAR(100) NOT NULL, Pdc_Reptype VARCHAR(10));
CREATE TABLE Testresult (
    Bmc_Slno INT NOT NULL, Bmc_Cnt INT NOT NULL, Pd_Code VARCHAR(10) NOT NULL, Tsc_Pdcodesub VARCHAR(10) NOT NULL,
    Ho_Code VARCHAR(10) NOT NULL, Lb_Code VARCHAR(10) NOT NULL, Smc_Slno VARCHAR(20), Tsc_Worklistno VARCHAR(20),
    PRIMARY KEY (Bmc_Slno, Bmc_Cnt, Pd_Code, Tsc_Pdcodesub));
CREATE TABLE LabTechnician (Lt_Code VARCHAR(10) PRIMARY KEY, Ltc_Desc VARCHAR(100) NOT NULL, Us_Code VARCHAR(20));
-- Y or N for each.
CREATE TABLE LabParameter (Ho_Code VARCHAR(10) NOT NULL, Lb_Code VARCHAR(10) NOT NULL, Lpc_Worklistreq VARCHAR(1) NOT NULL, Lpc_Screq VARCHAR(1) NOT NULL,
    PRIMARY KEY (Ho_Code, Lb_Code));
CREATE TABLE UserMenu (Ho_Code VARCHAR(10) NOT NULL, Us_Code VARCHAR(20) NOT NULL, Cmenu_Module VARCHAR(10) NOT NULL, Cmenu_Type VARCHAR(1) NOT NULL,
    Cmenu_Uniqueid VARCHAR(50) NOT NULL);
CREATE TABLE Addendum (
    Aec_No INT AUTO_INCREMENT PRIMARY KEY, Bmc_Slno INT NOT NULL, Bmc_Cnt INT NOT NULL, Pd_Code VARCHAR(10) NOT NULL,
    Tsc_Pdcodesub VARCHAR(10) NOT NULL, Aec_Data TEXT NOT NULL, Aec_Ltcode VARCHAR(10), Aec_Entuscode VARCHAR(20), Aec_Mhcode VARCHAR(10));
