-- HC: the personnel catalogues (001 HC_frm*List, Libs ComboHR pickers): ethnic groups, job titles, hospitals, marital
-- states, religions, allowance types, time clocks, exceptions, degrees, salary items, pregnancy stages and shifts.
CREATE TABLE HC_tblEthnicList (
    EthnicID nvarchar(50) NOT NULL PRIMARY KEY,
    EthnicName nvarchar(250) NOT NULL DEFAULT '',
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HC_spEthnicList_Save @EthnicID nvarchar(50), @EthnicName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM HC_tblEthnicList WHERE EthnicID = @EthnicID)
        UPDATE HC_tblEthnicList SET EthnicName = @EthnicName, IsLocked = @IsLocked WHERE EthnicID = @EthnicID
    ELSE
        INSERT INTO HC_tblEthnicList (EthnicID, EthnicName, IsLocked, CreatorID)
        VALUES (@EthnicID, @EthnicName, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE HC_spEthnicList_Del @EthnicID nvarchar(50)
AS
    DELETE FROM HC_tblEthnicList WHERE EthnicID = @EthnicID
GO
CREATE TABLE HC_tblJobTitleList (
    JobTitleID nvarchar(50) NOT NULL PRIMARY KEY,
    JobTitleName nvarchar(250) NOT NULL DEFAULT '',
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HC_spJobTitleList_Save @JobTitleID nvarchar(50), @JobTitleName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM HC_tblJobTitleList WHERE JobTitleID = @JobTitleID)
        UPDATE HC_tblJobTitleList SET JobTitleName = @JobTitleName, IsLocked = @IsLocked WHERE JobTitleID = @JobTitleID
    ELSE
        INSERT INTO HC_tblJobTitleList (JobTitleID, JobTitleName, IsLocked, CreatorID)
        VALUES (@JobTitleID, @JobTitleName, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE HC_spJobTitleList_Del @JobTitleID nvarchar(50)
AS
    DELETE FROM HC_tblJobTitleList WHERE JobTitleID = @JobTitleID
GO
CREATE TABLE HC_tblHospitalList (
    HospitalID nvarchar(50) NOT NULL PRIMARY KEY,
    HospitalName nvarchar(250) NOT NULL DEFAULT '',
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HC_spHospitalList_Save @HospitalID nvarchar(50), @HospitalName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM HC_tblHospitalList WHERE HospitalID = @HospitalID)
        UPDATE HC_tblHospitalList SET HospitalName = @HospitalName, IsLocked = @IsLocked WHERE HospitalID = @HospitalID
    ELSE
        INSERT INTO HC_tblHospitalList (HospitalID, HospitalName, IsLocked, CreatorID)
        VALUES (@HospitalID, @HospitalName, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE HC_spHospitalList_Del @HospitalID nvarchar(50)
AS
    DELETE FROM HC_tblHospitalList WHERE HospitalID = @HospitalID
GO
CREATE TABLE HC_tblMaritalList (
    MaritalID nvarchar(50) NOT NULL PRIMARY KEY,
    MaritalName nvarchar(250) NOT NULL DEFAULT '',
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HC_spMaritalList_Save @MaritalID nvarchar(50), @MaritalName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM HC_tblMaritalList WHERE MaritalID = @MaritalID)
        UPDATE HC_tblMaritalList SET MaritalName = @MaritalName, IsLocked = @IsLocked WHERE MaritalID = @MaritalID
    ELSE
        INSERT INTO HC_tblMaritalList (MaritalID, MaritalName, IsLocked, CreatorID)
        VALUES (@MaritalID, @MaritalName, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE HC_spMaritalList_Del @MaritalID nvarchar(50)
AS
    DELETE FROM HC_tblMaritalList WHERE MaritalID = @MaritalID
GO
CREATE TABLE HC_tblReligionList (
    ReligionID nvarchar(50) NOT NULL PRIMARY KEY,
    ReligionName nvarchar(250) NOT NULL DEFAULT '',
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HC_spReligionList_Save @ReligionID nvarchar(50), @ReligionName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM HC_tblReligionList WHERE ReligionID = @ReligionID)
        UPDATE HC_tblReligionList SET ReligionName = @ReligionName, IsLocked = @IsLocked WHERE ReligionID = @ReligionID
    ELSE
        INSERT INTO HC_tblReligionList (ReligionID, ReligionName, IsLocked, CreatorID)
        VALUES (@ReligionID, @ReligionName, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE HC_spReligionList_Del @ReligionID nvarchar(50)
AS
    DELETE FROM HC_tblReligionList WHERE ReligionID = @ReligionID
GO
CREATE TABLE HC_tblAllowanceTypeList (
    AllowanceTypeID nvarchar(50) NOT NULL PRIMARY KEY,
    AllowanceTypeName nvarchar(250) NOT NULL DEFAULT '',
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HC_spAllowanceTypeList_Save @AllowanceTypeID nvarchar(50), @AllowanceTypeName nvarchar(250), @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM HC_tblAllowanceTypeList WHERE AllowanceTypeID = @AllowanceTypeID)
        UPDATE HC_tblAllowanceTypeList SET AllowanceTypeName = @AllowanceTypeName,
            IsLocked = @IsLocked WHERE AllowanceTypeID = @AllowanceTypeID
    ELSE
        INSERT INTO HC_tblAllowanceTypeList (AllowanceTypeID, AllowanceTypeName, IsLocked, CreatorID)
        VALUES (@AllowanceTypeID, @AllowanceTypeName, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE HC_spAllowanceTypeList_Del @AllowanceTypeID nvarchar(50)
AS
    DELETE FROM HC_tblAllowanceTypeList WHERE AllowanceTypeID = @AllowanceTypeID
GO
CREATE TABLE HC_tblMachineList (
    MachineID nvarchar(50) NOT NULL PRIMARY KEY,
    MachineName nvarchar(250) NOT NULL DEFAULT '',
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HC_spMachineList_Save @MachineID nvarchar(50), @MachineName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM HC_tblMachineList WHERE MachineID = @MachineID)
        UPDATE HC_tblMachineList SET MachineName = @MachineName, IsLocked = @IsLocked WHERE MachineID = @MachineID
    ELSE
        INSERT INTO HC_tblMachineList (MachineID, MachineName, IsLocked, CreatorID)
        VALUES (@MachineID, @MachineName, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE HC_spMachineList_Del @MachineID nvarchar(50)
AS
    DELETE FROM HC_tblMachineList WHERE MachineID = @MachineID
GO
CREATE TABLE HC_tblExceptionList (
    ExceptionID nvarchar(50) NOT NULL PRIMARY KEY,
    ExceptionName nvarchar(250) NOT NULL DEFAULT '',
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HC_spExceptionList_Save @ExceptionID nvarchar(50), @ExceptionName nvarchar(250), @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM HC_tblExceptionList WHERE ExceptionID = @ExceptionID)
        UPDATE HC_tblExceptionList SET ExceptionName = @ExceptionName, IsLocked = @IsLocked WHERE ExceptionID = @ExceptionID
    ELSE
        INSERT INTO HC_tblExceptionList (ExceptionID, ExceptionName, IsLocked, CreatorID)
        VALUES (@ExceptionID, @ExceptionName, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE HC_spExceptionList_Del @ExceptionID nvarchar(50)
AS
    DELETE FROM HC_tblExceptionList WHERE ExceptionID = @ExceptionID
GO
CREATE TABLE HC_tblDegreeList (
    DegreeID nvarchar(50) NOT NULL PRIMARY KEY,
    DegreeName nvarchar(250) NOT NULL DEFAULT '',
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HC_spDegreeList_Save @DegreeID nvarchar(50), @DegreeName nvarchar(250), @IsLocked bit, @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM HC_tblDegreeList WHERE DegreeID = @DegreeID)
        UPDATE HC_tblDegreeList SET DegreeName = @DegreeName, IsLocked = @IsLocked WHERE DegreeID = @DegreeID
    ELSE
        INSERT INTO HC_tblDegreeList (DegreeID, DegreeName, IsLocked, CreatorID)
        VALUES (@DegreeID, @DegreeName, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE HC_spDegreeList_Del @DegreeID nvarchar(50)
AS
    DELETE FROM HC_tblDegreeList WHERE DegreeID = @DegreeID
GO
-- The salary items a shift pays its hours under (HC_tblShiftList.SalaryOH ... SalaryOW).
CREATE TABLE HC_tblSalaryList (
    SalaryID nvarchar(50) NOT NULL PRIMARY KEY,
    SalaryName nvarchar(250) NOT NULL DEFAULT '',
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HC_spSalaryList_Save @SalaryID nvarchar(50), @SalaryName nvarchar(250), @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM HC_tblSalaryList WHERE SalaryID = @SalaryID)
        UPDATE HC_tblSalaryList SET SalaryName = @SalaryName WHERE SalaryID = @SalaryID
    ELSE
        INSERT INTO HC_tblSalaryList (SalaryID, SalaryName, CreatorID)
        VALUES (@SalaryID, @SalaryName, @CreatorID)
GO
CREATE PROCEDURE HC_spSalaryList_Del @SalaryID nvarchar(50)
AS
    DELETE FROM HC_tblSalaryList WHERE SalaryID = @SalaryID
GO
-- The alerts of a pregnancy's stages (HC_frmPregnantList through HC_clsPregnantList).
CREATE TABLE HC_tblPregnantList (
    PregnantID nvarchar(50) NOT NULL PRIMARY KEY,
    PregnantText nvarchar(250) NOT NULL DEFAULT '',
    AlertStep tinyint NOT NULL DEFAULT 0,
    AlertDay tinyint NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HC_spPregnantList_Find @Where nvarchar(max) = ''
AS
    EXEC ('SELECT * FROM HC_tblPregnantList' + ISNULL(@Where, '') + ' ORDER BY PregnantID')
GO
CREATE PROCEDURE HC_spPregnantList_Save @PregnantID nvarchar(50), @PregnantText nvarchar(250), @AlertStep tinyint, @AlertDay tinyint,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM HC_tblPregnantList WHERE PregnantID = @PregnantID)
        UPDATE HC_tblPregnantList SET PregnantText = @PregnantText, AlertStep = @AlertStep,
            AlertDay = @AlertDay WHERE PregnantID = @PregnantID
    ELSE
        INSERT INTO HC_tblPregnantList (PregnantID, PregnantText, AlertStep, AlertDay, CreatorID)
        VALUES (@PregnantID, @PregnantText, @AlertStep, @AlertDay, @CreatorID)
GO
CREATE PROCEDURE HC_spPregnantList_Del @PregnantID nvarchar(50)
AS
    DELETE FROM HC_tblPregnantList WHERE PregnantID = @PregnantID
GO
-- Shift kinds (ComboHR.JS_sHCShiftType, in iRow order).
CREATE TABLE HC_tblShiftType (
    ShiftTypeID nvarchar(50) NOT NULL PRIMARY KEY,
    ShiftTypeName nvarchar(250) NOT NULL,
    iRow int NOT NULL DEFAULT 0
)
GO
-- Shifts: hours, the hours before overtime and night work, the pay ratios of overtime (OT), night (ON), night overtime
-- (ONT), holidays (OH) and weekly rest (OW) with their PIT-free ratios, minutes of grace, and the salary items paid.
CREATE TABLE HC_tblShiftList (
    ShiftID nvarchar(50) NOT NULL PRIMARY KEY,
    ShiftName nvarchar(250) NOT NULL,
    Remarks nvarchar(500) NULL,
    ShiftTypeID nvarchar(50) NULL,
    ShiftHour decimal(28, 4) NOT NULL DEFAULT 8,
    HourBefOT decimal(28, 4) NOT NULL DEFAULT 0,
    HourBefON decimal(28, 4) NOT NULL DEFAULT 0,
    RatioOH decimal(28, 4) NOT NULL DEFAULT 0,
    RatioOT decimal(28, 4) NOT NULL DEFAULT 0,
    RatioON decimal(28, 4) NOT NULL DEFAULT 0,
    RatioONT decimal(28, 4) NOT NULL DEFAULT 0,
    RatioOW decimal(28, 4) NOT NULL DEFAULT 0,
    RatioPITOH decimal(28, 4) NOT NULL DEFAULT 0,
    RatioPITOT decimal(28, 4) NOT NULL DEFAULT 0,
    RatioPITON decimal(28, 4) NOT NULL DEFAULT 0,
    RatioPITONT decimal(28, 4) NOT NULL DEFAULT 0,
    RatioPITOW decimal(28, 4) NOT NULL DEFAULT 0,
    Weekday1 decimal(28, 4) NOT NULL DEFAULT 0,
    Weekday2 decimal(28, 4) NOT NULL DEFAULT 0,
    Minute1 int NOT NULL DEFAULT 0,
    Minute2 int NOT NULL DEFAULT 0,
    Relax int NOT NULL DEFAULT 0,
    LateIn int NOT NULL DEFAULT 0,
    EarlyOut int NOT NULL DEFAULT 0,
    EarlyIn int NOT NULL DEFAULT 0,
    LateOut int NOT NULL DEFAULT 0,
    MaxOT int NOT NULL DEFAULT 0,
    SalaryOH nvarchar(50) NULL,
    SalaryOT nvarchar(50) NULL,
    SalaryON nvarchar(50) NULL,
    SalaryOW nvarchar(50) NULL,
    IsNoneSalary bit NOT NULL DEFAULT 0,
    IsAbsence bit NOT NULL DEFAULT 0,
    IsBonusCalcTG bit NOT NULL DEFAULT 0,
    IsInsurSalary bit NOT NULL DEFAULT 0,
    IsShiftCalcSI bit NOT NULL DEFAULT 0,
    IsSalaryAVG bit NOT NULL DEFAULT 0,
    IsSalaryBSC bit NOT NULL DEFAULT 0,
    IsLocked bit NOT NULL DEFAULT 0,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
CREATE PROCEDURE HC_spShiftList_Save @ShiftID nvarchar(50), @ShiftName nvarchar(250), @Remarks nvarchar(500), @ShiftTypeID nvarchar(50),
    @ShiftHour decimal(28, 4), @HourBefOT decimal(28, 4), @HourBefON decimal(28, 4), @RatioOH decimal(28, 4), @RatioOT decimal(28, 4),
    @RatioON decimal(28, 4), @RatioONT decimal(28, 4), @RatioOW decimal(28, 4), @RatioPITOH decimal(28, 4), @RatioPITOT decimal(28, 4),
    @RatioPITON decimal(28, 4), @RatioPITONT decimal(28, 4), @RatioPITOW decimal(28, 4), @Minute1 int, @Minute2 int, @Relax int,
    @LateIn int, @EarlyOut int, @EarlyIn int, @LateOut int, @MaxOT int, @Weekday1 decimal(28, 4), @Weekday2 decimal(28, 4),
    @SalaryOH nvarchar(50), @SalaryOT nvarchar(50), @SalaryON nvarchar(50), @SalaryOW nvarchar(50), @IsNoneSalary bit, @IsAbsence bit,
    @IsBonusCalcTG bit, @IsInsurSalary bit, @IsShiftCalcSI bit, @IsSalaryAVG bit, @IsSalaryBSC bit, @IsLocked bit,
    @CreatorID nvarchar(50) = NULL
AS
    IF EXISTS (SELECT 1 FROM HC_tblShiftList WHERE ShiftID = @ShiftID)
        UPDATE HC_tblShiftList SET ShiftName = @ShiftName, Remarks = @Remarks, ShiftTypeID = @ShiftTypeID, ShiftHour = @ShiftHour,
            HourBefOT = @HourBefOT, HourBefON = @HourBefON, RatioOH = @RatioOH, RatioOT = @RatioOT, RatioON = @RatioON,
            RatioONT = @RatioONT, RatioOW = @RatioOW, RatioPITOH = @RatioPITOH, RatioPITOT = @RatioPITOT, RatioPITON = @RatioPITON,
            RatioPITONT = @RatioPITONT, RatioPITOW = @RatioPITOW, Minute1 = @Minute1, Minute2 = @Minute2, Relax = @Relax,
            LateIn = @LateIn, EarlyOut = @EarlyOut, EarlyIn = @EarlyIn, LateOut = @LateOut, MaxOT = @MaxOT, Weekday1 = @Weekday1,
            Weekday2 = @Weekday2, SalaryOH = @SalaryOH, SalaryOT = @SalaryOT, SalaryON = @SalaryON, SalaryOW = @SalaryOW,
            IsNoneSalary = @IsNoneSalary, IsAbsence = @IsAbsence, IsBonusCalcTG = @IsBonusCalcTG, IsInsurSalary = @IsInsurSalary,
            IsShiftCalcSI = @IsShiftCalcSI, IsSalaryAVG = @IsSalaryAVG, IsSalaryBSC = @IsSalaryBSC, IsLocked = @IsLocked
        WHERE ShiftID = @ShiftID
    ELSE
        INSERT INTO HC_tblShiftList (ShiftID, ShiftName, Remarks, ShiftTypeID, ShiftHour, HourBefOT, HourBefON, RatioOH, RatioOT, RatioON,
            RatioONT, RatioOW, RatioPITOH, RatioPITOT, RatioPITON, RatioPITONT, RatioPITOW, Minute1, Minute2, Relax, LateIn, EarlyOut,
            EarlyIn, LateOut, MaxOT, Weekday1, Weekday2, SalaryOH, SalaryOT, SalaryON, SalaryOW, IsNoneSalary, IsAbsence, IsBonusCalcTG,
            IsInsurSalary, IsShiftCalcSI, IsSalaryAVG, IsSalaryBSC, IsLocked, CreatorID)
        VALUES (@ShiftID, @ShiftName, @Remarks, @ShiftTypeID, @ShiftHour, @HourBefOT, @HourBefON, @RatioOH, @RatioOT, @RatioON,
            @RatioONT, @RatioOW, @RatioPITOH, @RatioPITOT, @RatioPITON, @RatioPITONT, @RatioPITOW, @Minute1, @Minute2, @Relax, @LateIn,
            @EarlyOut, @EarlyIn, @LateOut, @MaxOT, @Weekday1, @Weekday2, @SalaryOH, @SalaryOT, @SalaryON, @SalaryOW, @IsNoneSalary,
            @IsAbsence, @IsBonusCalcTG, @IsInsurSalary, @IsShiftCalcSI, @IsSalaryAVG, @IsSalaryBSC, @IsLocked, @CreatorID)
GO
CREATE PROCEDURE HC_spShiftList_Del @ShiftID nvarchar(50)
AS
    DELETE FROM HC_tblShiftList WHERE ShiftID = @ShiftID
GO
