-- HR: the payroll and personnel setup that Libs JS_HRSetup loads at start (HR programs read it through HR_spSetup_Get).

CREATE TABLE HR_tblSetup (
    IsActive bit NOT NULL DEFAULT 1,
    WorkHour decimal(28, 4) NOT NULL DEFAULT 8,
    DayStd decimal(28, 4) NOT NULL DEFAULT 26,
    DecHour tinyint NOT NULL DEFAULT 2,
    DecDay tinyint NOT NULL DEFAULT 2,
    iDayOff tinyint NOT NULL DEFAULT 0,
    MinInsurDay decimal(28, 4) NOT NULL DEFAULT 14,
    MinSalarySI decimal(28, 4) NOT NULL DEFAULT 0,
    MaxSalarySI decimal(28, 4) NOT NULL DEFAULT 0,
    InsurSocialE decimal(28, 4) NOT NULL DEFAULT 8,
    InsurSocialC decimal(28, 4) NOT NULL DEFAULT 17.5,
    MaxSalaryHI decimal(28, 4) NOT NULL DEFAULT 0,
    InsurHealthE decimal(28, 4) NOT NULL DEFAULT 1.5,
    InsurHealthC decimal(28, 4) NOT NULL DEFAULT 3,
    MaxSalaryJL decimal(28, 4) NOT NULL DEFAULT 0,
    InsurJoblessE decimal(28, 4) NOT NULL DEFAULT 1,
    InsurJoblessC decimal(28, 4) NOT NULL DEFAULT 1,
    iUF tinyint NOT NULL DEFAULT 0,
    MaxSalaryUF decimal(28, 4) NOT NULL DEFAULT 0,
    RatioUFE decimal(28, 4) NOT NULL DEFAULT 1,
    RatioUFC decimal(28, 4) NOT NULL DEFAULT 2,
    AmtUFE decimal(28, 4) NOT NULL DEFAULT 0,
    AmtUFC decimal(28, 4) NOT NULL DEFAULT 0,
    iPITFree tinyint NOT NULL DEFAULT 0,
    IsUseScale bit NOT NULL DEFAULT 0,
    IsBonusCalcTG bit NOT NULL DEFAULT 0,
    IsSumBonusRate bit NOT NULL DEFAULT 1,
    IsNullTimeIn bit NOT NULL DEFAULT 0,
    IsNullTimeOut bit NOT NULL DEFAULT 0,
    IsSkill2Bonus bit NOT NULL DEFAULT 0,
    iYearSN int NOT NULL DEFAULT 0,
    VLYearBal int NOT NULL DEFAULT 0,
    VLYearSave tinyint NOT NULL DEFAULT 3,
    iVLYearCalc tinyint NOT NULL DEFAULT 0,
    iBranch tinyint NOT NULL DEFAULT 0,
    SIAcctID nvarchar(50) NULL,
    HIAcctID nvarchar(50) NULL,
    JLAcctID nvarchar(50) NULL,
    UFAcctID nvarchar(50) NULL,
    PITAcctID nvarchar(50) NULL,
    CreatorID nvarchar(50) NULL,
    CreatedDate datetime NOT NULL DEFAULT GETDATE()
)
GO
-- The payroll periods a branch works in (the current one and the open range).
CREATE TABLE HR_tblPeriodLocked (
    BranchID nvarchar(50) NOT NULL PRIMARY KEY,
    PeriodID nvarchar(7) NOT NULL,
    PeriodID1 nvarchar(7) NOT NULL,
    PeriodID2 nvarchar(7) NOT NULL
)
GO
-- The active setup with the branch's payroll periods (NULL when the branch has none: JS_HRSetup then takes the AP
-- setup's); WorkDay is the standard working days of a month.
CREATE PROCEDURE HR_spSetup_Get @BranchID nvarchar(50)
AS
    SELECT TOP 1 S.WorkHour, S.DayStd, S.DecHour, S.DecDay, S.iDayOff, S.MinInsurDay, S.MinSalarySI, S.MaxSalarySI, S.InsurSocialE,
        S.InsurSocialC, S.MaxSalaryHI, S.InsurHealthE, S.InsurHealthC, S.MaxSalaryJL, S.InsurJoblessE, S.InsurJoblessC, S.iUF,
        S.MaxSalaryUF, S.RatioUFE, S.RatioUFC, S.AmtUFE, S.AmtUFC, S.iPITFree, S.IsUseScale, S.IsBonusCalcTG, S.IsSumBonusRate,
        S.IsNullTimeIn, S.IsNullTimeOut, S.IsSkill2Bonus, S.iYearSN, S.VLYearBal, S.VLYearSave, S.iVLYearCalc, S.iBranch,
        S.SIAcctID, S.HIAcctID, S.JLAcctID, S.UFAcctID, S.PITAcctID, P.PeriodID, P.PeriodID1, P.PeriodID2, S.DayStd AS WorkDay
    FROM HR_tblSetup S LEFT JOIN HR_tblPeriodLocked P ON P.BranchID = @BranchID
    WHERE (S.IsActive = 1)
GO
CREATE PROCEDURE HR_spSetup_Save @WorkHour decimal(28, 4), @DayStd decimal(28, 4), @DecHour tinyint, @DecDay tinyint, @iDayOff tinyint,
    @MinInsurDay decimal(28, 4), @MinSalarySI decimal(28, 4), @MaxSalarySI decimal(28, 4), @InsurSocialE decimal(28, 4),
    @InsurSocialC decimal(28, 4), @MaxSalaryHI decimal(28, 4), @InsurHealthE decimal(28, 4), @InsurHealthC decimal(28, 4),
    @MaxSalaryJL decimal(28, 4), @InsurJoblessE decimal(28, 4), @InsurJoblessC decimal(28, 4), @iUF tinyint, @MaxSalaryUF decimal(28, 4),
    @RatioUFE decimal(28, 4), @RatioUFC decimal(28, 4), @AmtUFE decimal(28, 4), @AmtUFC decimal(28, 4), @iPITFree tinyint,
    @IsUseScale bit, @IsBonusCalcTG bit, @IsSumBonusRate bit, @IsNullTimeIn bit, @IsNullTimeOut bit, @IsSkill2Bonus bit,
    @iYearSN int, @VLYearBal int, @VLYearSave tinyint, @iVLYearCalc tinyint, @iBranch tinyint, @SIAcctID nvarchar(50),
    @HIAcctID nvarchar(50), @JLAcctID nvarchar(50), @UFAcctID nvarchar(50), @PITAcctID nvarchar(50), @CreatorID nvarchar(50)
AS
BEGIN
    IF NOT EXISTS (SELECT 1 FROM HR_tblSetup WHERE IsActive = 1) INSERT INTO HR_tblSetup (IsActive) VALUES (1)
    UPDATE HR_tblSetup SET WorkHour = @WorkHour, DayStd = @DayStd, DecHour = @DecHour, DecDay = @DecDay, iDayOff = @iDayOff,
        MinInsurDay = @MinInsurDay, MinSalarySI = @MinSalarySI, MaxSalarySI = @MaxSalarySI, InsurSocialE = @InsurSocialE,
        InsurSocialC = @InsurSocialC, MaxSalaryHI = @MaxSalaryHI, InsurHealthE = @InsurHealthE, InsurHealthC = @InsurHealthC,
        MaxSalaryJL = @MaxSalaryJL, InsurJoblessE = @InsurJoblessE, InsurJoblessC = @InsurJoblessC, iUF = @iUF, MaxSalaryUF = @MaxSalaryUF,
        RatioUFE = @RatioUFE, RatioUFC = @RatioUFC, AmtUFE = @AmtUFE, AmtUFC = @AmtUFC, iPITFree = @iPITFree, IsUseScale = @IsUseScale,
        IsBonusCalcTG = @IsBonusCalcTG, IsSumBonusRate = @IsSumBonusRate, IsNullTimeIn = @IsNullTimeIn, IsNullTimeOut = @IsNullTimeOut,
        IsSkill2Bonus = @IsSkill2Bonus, iYearSN = @iYearSN, VLYearBal = @VLYearBal, VLYearSave = @VLYearSave, iVLYearCalc = @iVLYearCalc,
        iBranch = @iBranch, SIAcctID = @SIAcctID, HIAcctID = @HIAcctID, JLAcctID = @JLAcctID, UFAcctID = @UFAcctID, PITAcctID = @PITAcctID,
        CreatorID = @CreatorID
    WHERE IsActive = 1
END
GO
CREATE PROCEDURE HR_spPeriodLocked_Save @BranchID nvarchar(50), @PeriodID nvarchar(7), @PeriodID1 nvarchar(7), @PeriodID2 nvarchar(7)
AS
    IF EXISTS (SELECT 1 FROM HR_tblPeriodLocked WHERE BranchID = @BranchID)
        UPDATE HR_tblPeriodLocked SET PeriodID = @PeriodID, PeriodID1 = @PeriodID1, PeriodID2 = @PeriodID2 WHERE BranchID = @BranchID
    ELSE
        INSERT INTO HR_tblPeriodLocked (BranchID, PeriodID, PeriodID1, PeriodID2) VALUES (@BranchID, @PeriodID, @PeriodID1, @PeriodID2)
GO
