-- The schema of the program: the tables and every stored procedure the jobs call.
-- Run once for each new database of a PAO.
-- NPS, NPS_OLD and DATANOTSEND are NPS-shaped: amt holds the contribution of the subscriber and the
-- government matches it, so SCB and GCB are computed from amt. The _OLD tables hold all the data
-- since installation, the others the current data. TBL marks the rows that spUpdatePAOALLDATA and
-- spUpdatePAOALLDATAmonthwise pick for the NSDL and EDP comparison lists.

CREATE TABLE NPS (PYear int, PMonth int, BillUnit nvarchar(10), NpsNumber nvarchar(50), Pay int, dp int, da int,
  amt int, [SCB] AS ([amt]), [GCB] AS ([amt]), arrear int, npa int, status nvarchar(5), FileName nvarchar(50),
  EmpName nvarchar(100), FINYEAR nvarchar(20), Remarks nvarchar(200), TBL nvarchar(10), updt datetime, PAO nvarchar(20));

CREATE TABLE NPS_OLD (PYear int, PMonth int, BillUnit nvarchar(10), NpsNumber nvarchar(50), Pay int, dp int, da int,
  amt int, [SCB] AS ([amt]), [GCB] AS ([amt]), arrear int, npa int, status nvarchar(5), FileName nvarchar(50),
  EmpName nvarchar(100), FINYEAR nvarchar(20), Remarks nvarchar(200), TBL nvarchar(10), updt datetime, PAO nvarchar(20),
  PRAN nvarchar(20));

CREATE TABLE DATANOTSEND (PYear int, PMonth int, BillUnit nvarchar(10), NpsNumber nvarchar(50), Pay int, dp int, da int,
  amt int, [SCB] AS ([amt]), [GCB] AS ([amt]), arrear int, npa int, status nvarchar(5), FileName nvarchar(50),
  EmpName nvarchar(100), FINYEAR nvarchar(20), Remarks nvarchar(200), TBL nvarchar(10), updt datetime, PAO nvarchar(20));

CREATE TABLE uploaddataNSDL (PYear int, PMonth int, DDO nvarchar(20), NpsNumber nvarchar(50), PRAN nvarchar(20),
  Emp_Name nvarchar(100), SCB int, GCB int, status nvarchar(5), Remarks nvarchar(200), UADATEDATE datetime,
  PAO nvarchar(20), TBL nvarchar(10));

CREATE TABLE uploaddataNSDL_OLD (PYear int, PMonth int, DDO nvarchar(20), NpsNumber nvarchar(50), PRAN nvarchar(20),
  Emp_Name nvarchar(100), SCB int, GCB int, status nvarchar(5), Remarks nvarchar(200), UADATEDATE datetime,
  PAO nvarchar(20), TBL nvarchar(10));

CREATE TABLE uploaddata (PYear int, PMonth int, DDO nvarchar(20), NpsNumber nvarchar(50), PRAN nvarchar(20),
  Emp_Name nvarchar(100), SCB int, GCB int, status nvarchar(5), Remarks nvarchar(200), UADATEDATE datetime,
  PAO nvarchar(20));

CREATE TABLE EmpDetail (Emp_Name nvarchar(100), [NPS Number] nvarchar(50), PRAN nvarchar(20) DEFAULT N'', Cur_Stat nvarchar(5),
  Remark nvarchar(200), updt datetime, PAO nvarchar(20));

CREATE TABLE allEMPDETAIL (emp_name nvarchar(100), [NPS Number] nvarchar(50), PRAN nvarchar(20), DOJ nvarchar(20),
  PAO nvarchar(20));

CREATE TABLE BillUnit (BillUnit nvarchar(10), [DDO code] nvarchar(20), Department nvarchar(100));

CREATE TABLE NpsReporttemp (BU nvarchar(10), EMPNO nvarchar(20), EMPNAME nvarchar(100), PENSIONACCNO nvarchar(50),
  DDONO nvarchar(20), PRANNO nvarchar(20), BASIC int, DA int, NPS int, NPSA int, CO6NUMBER nvarchar(30),
  CO6DATE nvarchar(30), CO7NUMBER nvarchar(30), CO7DATE nvarchar(30), BATCHID nvarchar(30), BOOKDATE nvarchar(30));

CREATE TABLE NpsReport (BU nvarchar(10), EMPNO nvarchar(20), EMPNAME nvarchar(100), PENSIONACCNO nvarchar(50),
  DDONO nvarchar(20), PRANNO nvarchar(20), BASIC int, DA int, NPS int, NPSA int, CO6NUMBER nvarchar(30),
  CO6DATE nvarchar(30), CO7NUMBER nvarchar(30), CO7DATE nvarchar(30), BATCHID nvarchar(30), BOOKDATE nvarchar(30),
  [Month] int, [Year] int, PAO nvarchar(20));

CREATE TABLE ledger (PYear int, PMonth int, NpsNumber nvarchar(50), PRAN nvarchar(20), EmpName nvarchar(100),
  BillUnit nvarchar(10), FINYEAR nvarchar(20), SCB int, GCB int, Remarks nvarchar(200), PAO nvarchar(20));

CREATE TABLE updatepran (PPAN nvarchar(50), OLDPRAN nvarchar(20), NEWPRAN nvarchar(20), UPDATEDATE datetime,
  EmpName nvarchar(100), PAO nvarchar(20));

CREATE TABLE UTRdetail (PYear int, PMonth int, UTRNumber nvarchar(30), UTRDate datetime, Amount int, PAO nvarchar(20));

CREATE TABLE AllWorkShopBillUnit (BillUnit nvarchar(10), WorkShop nvarchar(100));
GO
CREATE PROCEDURE spConvertTotext @QRY nvarchar(4000), @OUTF nvarchar(4000)
AS
BEGIN
  DECLARE @cmd nvarchar(4000)
  SET @cmd = 'sqlcmd -Q ' + @QRY + @OUTF
  EXEC master..xp_cmdshell @cmd
END
GO
CREATE PROCEDURE [dbo].[spInsertSubscriber] @ppan nvarchar(50), @ename nvarchar(100), @pran nvarchar(20)
AS
BEGIN
  SET NOCOUNT ON;
  INSERT INTO EmpDetail (Emp_Name, [NPS Number], PRAN, Cur_Stat, Remark) VALUES (@ename, @ppan, @pran, '0', 'N/A');
END
GO
CREATE PROCEDURE [dbo].[spInsertBillUnit] @Billunit nvarchar(10), @ddo nvarchar(20), @dept nvarchar(100)
AS
BEGIN
  SET NOCOUNT ON;
  INSERT INTO BillUnit (BillUnit, [DDO code], Department) VALUES (@Billunit, @ddo, @dept);
END
GO
CREATE PROCEDURE [dbo].[spBillUnitList]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT BillUnit, [DDO code], Department FROM BillUnit ORDER BY BillUnit;
END
GO
CREATE PROCEDURE [dbo].[spRptBillUnitList]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT BillUnit, [DDO code], Department FROM BillUnit ORDER BY BillUnit;
END
GO
CREATE PROCEDURE [dbo].[spBUWiseList] @bu nvarchar(10)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT NPS.NpsNumber AS PPAN, NPS.EmpName, EmpDetail.PRAN, NPS.BillUnit
  FROM NPS LEFT OUTER JOIN EmpDetail ON EmpDetail.[NPS Number] = NPS.NpsNumber
  WHERE NPS.BillUnit = @bu
  GROUP BY NPS.NpsNumber, NPS.EmpName, EmpDetail.PRAN, NPS.BillUnit ORDER BY NPS.EmpName;
END
GO
CREATE PROCEDURE [dbo].[spAllEmpListBUWise]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT NPS.BillUnit, NPS.NpsNumber AS PPAN, NPS.EmpName, EmpDetail.PRAN
  FROM NPS LEFT OUTER JOIN EmpDetail ON EmpDetail.[NPS Number] = NPS.NpsNumber
  GROUP BY NPS.BillUnit, NPS.NpsNumber, NPS.EmpName, EmpDetail.PRAN ORDER BY NPS.BillUnit, NPS.EmpName;
END
GO
CREATE PROCEDURE [dbo].[spPPANWiseDetail] @PPAN nvarchar(50)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT e.[NPS Number] AS PPAN, isnull(e.Remark, '') AS Remark, isnull(a.DOJ, '') AS DOJ,
    isnull(e.Emp_Name, '') AS Name, isnull(e.PRAN, '') AS PRAN
  FROM EmpDetail e LEFT OUTER JOIN allEMPDETAIL a ON a.[NPS Number] = e.[NPS Number]
  WHERE e.[NPS Number] = @PPAN;
END
GO
CREATE PROCEDURE [dbo].[spPPANWISEDETAILFORPRAN] @PPAN nvarchar(50)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT e.[NPS Number] AS PPAN, isnull(e.PRAN, '') AS PRAN, isnull(a.DOJ, '') AS DOJ, isnull(e.Emp_Name, '') AS Name
  FROM EmpDetail e LEFT OUTER JOIN allEMPDETAIL a ON a.[NPS Number] = e.[NPS Number]
  WHERE e.[NPS Number] = @PPAN;
END
GO
CREATE PROCEDURE [dbo].[spPPANwiseDATASHOW] @PPAN nvarchar(50)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT isnull(e.Cur_Stat, '0') AS Status, isnull(e.Remark, '') AS Remark, isnull(a.DOJ, '') AS DOJ
  FROM EmpDetail e LEFT OUTER JOIN allEMPDETAIL a ON a.[NPS Number] = e.[NPS Number]
  WHERE e.[NPS Number] = @PPAN;
END
GO
CREATE PROCEDURE [dbo].[spPPANLIST]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT DISTINCT [NPS Number] FROM EmpDetail ORDER BY [NPS Number];
END
GO
CREATE PROCEDURE [dbo].[spEmployeeNameList]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT DISTINCT Emp_Name AS emp_name FROM EmpDetail ORDER BY Emp_Name;
END
GO
CREATE PROCEDURE [dbo].[spPRANList]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT DISTINCT PRAN FROM EmpDetail WHERE PRAN <> '' ORDER BY PRAN;
END
GO
CREATE PROCEDURE [dbo].[spPPANWisedatafromNPSTable] @PPAN nvarchar(50)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT PYear, PMonth, BillUnit, NpsNumber AS PPAN, EmpName, Pay, da, isnull(SCB, 0) AS [Subcriber Contribution],
    isnull(GCB, 0) AS [Govt. Contribution], status, FINYEAR, Remarks
  FROM NPS WHERE NpsNumber = @PPAN ORDER BY PYear, PMonth;
END
GO
CREATE PROCEDURE [dbo].[spPRANWisedatafromNPSTABLE] @PRAN nvarchar(20)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT NPS.PYear, NPS.PMonth, NPS.BillUnit, NPS.NpsNumber AS PPAN, NPS.EmpName, NPS.Pay, NPS.da,
    isnull(NPS.SCB, 0) AS [Subcriber Contribution], isnull(NPS.GCB, 0) AS [Govt. Contribution], NPS.status, NPS.FINYEAR, NPS.Remarks
  FROM NPS INNER JOIN EmpDetail ON EmpDetail.[NPS Number] = NPS.NpsNumber
  WHERE EmpDetail.PRAN = @PRAN ORDER BY NPS.PYear, NPS.PMonth;
END
GO
CREATE PROCEDURE [dbo].[spPPANWisedatafromNSDLUploadTable] @PPAN nvarchar(50)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT PYear, PMonth, DDO, NpsNumber AS PPAN, PRAN, Emp_Name, isnull(SCB, 0) AS [Subscriber Contribution],
    isnull(GCB, 0) AS [Govt. Contribution], status, Remarks, UADATEDATE
  FROM uploaddataNSDL WHERE NpsNumber = @PPAN ORDER BY PYear, PMonth;
END
GO
CREATE PROCEDURE [dbo].[spMorethenOneRecord] @YEAR nvarchar(10), @MONTH nvarchar(10)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT PYear, PMonth, NpsNumber AS PPAN, status, COUNT(*) AS [No of Entries]
  FROM NPS WHERE PYear = @YEAR AND PMonth = @MONTH
  GROUP BY PYear, PMonth, NpsNumber, status HAVING COUNT(*) > 1 ORDER BY NpsNumber;
END
GO
CREATE PROCEDURE [dbo].[spMonthlyBalaceProc] @YEAR nvarchar(10), @MONTH nvarchar(10), @pao nvarchar(20)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT isnull(BillUnit.[DDO code], '') AS [DDO Code], isnull(EmpDetail.PRAN, '') AS PRAN, NPS.EmpName AS [Employee Name],
    NPS.SCB AS [Subscriber Contribution], NPS.GCB AS [Govt. Contribution], NPS.SCB + NPS.GCB AS Total, NPS.PYear AS [Year],
    NPS.BillUnit AS [Bill Unit], CASE WHEN NPS.status = '1' THEN 'A' ELSE 'C' END AS [Contribution Type],
    isnull(NPS.Remarks, '') AS Remarks, NPS.status AS Status, NPS.PMonth AS [Month], NPS.NpsNumber AS PPAN
  FROM NPS LEFT OUTER JOIN EmpDetail ON EmpDetail.[NPS Number] = NPS.NpsNumber
    LEFT OUTER JOIN BillUnit ON BillUnit.BillUnit = NPS.BillUnit
  WHERE NPS.PYear = @YEAR AND NPS.PMonth = @MONTH AND (NPS.PAO = @pao OR NPS.PAO IS NULL)
    AND NOT EXISTS (SELECT * FROM uploaddataNSDL u WHERE u.NpsNumber = NPS.NpsNumber AND u.PYear = NPS.PYear
      AND u.PMonth = NPS.PMonth AND u.status = NPS.status)
  ORDER BY NPS.BillUnit, NPS.NpsNumber;
END
GO
CREATE PROCEDURE [dbo].[spInsertUplodeddataAll] @YEAR int, @MONTH int, @ddo nvarchar(20), @emp nvarchar(100),
  @pran nvarchar(20), @PPAN nvarchar(50), @samt int, @gamt int, @status nvarchar(5), @rem nvarchar(200),
  @UD datetime, @pao nvarchar(20)
AS
BEGIN
  SET NOCOUNT ON;
  INSERT INTO uploaddataNSDL (PYear, PMonth, DDO, NpsNumber, PRAN, Emp_Name, SCB, GCB, status, Remarks, UADATEDATE, PAO)
    VALUES (@YEAR, @MONTH, @ddo, @PPAN, @pran, @emp, @samt, @gamt, @status, @rem, @UD, @pao);
  INSERT INTO uploaddataNSDL_OLD (PYear, PMonth, DDO, NpsNumber, PRAN, Emp_Name, SCB, GCB, status, Remarks, UADATEDATE, PAO)
    VALUES (@YEAR, @MONTH, @ddo, @PPAN, @pran, @emp, @samt, @gamt, @status, @rem, @UD, @pao);
END
GO
CREATE PROCEDURE [dbo].[spMonthWiseNPSdata]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT PYear, PMonth, COUNT(*) AS [No of Rows], SUM(SCB) AS [Subscriber Contribution],
    SUM(GCB) AS [Govt. Contribution], SUM(SCB + GCB) AS Total
  FROM NPS GROUP BY PYear, PMonth ORDER BY PYear, PMonth;
END
GO
CREATE PROCEDURE [dbo].[spAllrecordMonthBasis] @YEAR int, @MONTH int
AS
BEGIN
  SET NOCOUNT ON;
  SELECT NPS.NpsNumber AS PPAN, NPS.EmpName AS Name, NPS.BillUnit, NPS.PYear, NPS.PMonth, NPS.Pay, NPS.da,
    NPS.SCB AS [Subscriber Contribution], NPS.GCB AS [Govt. Contribution], EmpDetail.PRAN, allEMPDETAIL.DOJ,
    CASE WHEN NPS.status = '1' THEN 'Arrear' ELSE 'Regular' END AS [Contribution Type], NPS.Remarks
  FROM NPS LEFT OUTER JOIN EmpDetail ON EmpDetail.[NPS Number] = NPS.NpsNumber
    LEFT OUTER JOIN allEMPDETAIL ON allEMPDETAIL.[NPS Number] = NPS.NpsNumber
  WHERE NPS.PYear = @YEAR AND NPS.PMonth = @MONTH ORDER BY NPS.NpsNumber;
END
GO
CREATE PROCEDURE [dbo].[spDualPPAN]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT PYear, PMonth, NpsNumber AS PPAN, status, COUNT(*) AS [No of Entries]
  FROM NPS GROUP BY PYear, PMonth, NpsNumber, status HAVING COUNT(*) > 1 ORDER BY PYear, PMonth, NpsNumber;
END
GO
CREATE PROCEDURE [dbo].[spDualPRAN]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT PRAN, [NPS Number] AS PPAN, Emp_Name FROM EmpDetail
  WHERE PRAN IN (SELECT PRAN FROM EmpDetail WHERE PRAN <> '' GROUP BY PRAN HAVING COUNT(*) > 1)
  ORDER BY PRAN, [NPS Number];
END
GO
CREATE PROCEDURE [dbo].[spUploadedData]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT PYear, PMonth, COUNT(*) AS [No of Rows], SUM(SCB) AS [Subscriber Contribution],
    SUM(GCB) AS [Govt. Contribution], SUM(SCB + GCB) AS Total
  FROM uploaddataNSDL GROUP BY PYear, PMonth ORDER BY PYear, PMonth;
END
GO
CREATE PROCEDURE [dbo].[spUplodedDatamonthwise] @YEAR int, @MONTH int
AS
BEGIN
  SET NOCOUNT ON;
  SELECT NpsNumber AS PPAN, isnull(Emp_Name, '') AS Emp_Name, isnull(PRAN, '') AS PRAN, DDO,
    SCB AS [Subscriber Contribution], GCB AS [Govt. Contribution], status, Remarks, UADATEDATE
  FROM uploaddataNSDL WHERE PYear = @YEAR AND PMonth = @MONTH ORDER BY NpsNumber;
END
GO
CREATE PROCEDURE [dbo].[spListofthePersondPRANALOT]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT [NPS Number] AS PPAN, Cur_Stat, isnull(Emp_Name, '') AS Emp_Name, PRAN, Remark
  FROM EmpDetail WHERE PRAN <> '' ORDER BY [NPS Number];
END
GO
CREATE PROCEDURE [dbo].[spBlankPRAN]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT [NPS Number] AS PPAN, isnull(Emp_Name, '') AS Emp_Name, Cur_Stat, Remark
  FROM EmpDetail WHERE PRAN = '' OR PRAN IS NULL ORDER BY [NPS Number];
END
GO
CREATE PROCEDURE [dbo].[spPPANNotAlloted]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT EmpName AS Name, BillUnit, PYear, PMonth, NpsNumber FROM NPS
  WHERE isnull(NpsNumber, '') NOT LIKE '%[^0 ]%' ORDER BY EmpName;
END
GO
CREATE PROCEDURE [dbo].[spListOfPRANUPDATED]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT PPAN, EmpName, OLDPRAN AS [Old PRAN], NEWPRAN AS [New PRAN], UPDATEDATE, PAO FROM updatepran ORDER BY UPDATEDATE;
END
GO
CREATE PROCEDURE [dbo].[spUpdatePRAN] @pran nvarchar(20), @nps nvarchar(50)
AS
BEGIN
  SET NOCOUNT ON;
  UPDATE EmpDetail SET PRAN = @pran, updt = GETDATE() WHERE [NPS Number] = @nps;
END
GO
CREATE PROCEDURE [dbo].[spUpdatePranTable] @PPAN nvarchar(50), @OLD nvarchar(20), @new nvarchar(20), @DT datetime,
  @nm nvarchar(100), @PAO nvarchar(20)
AS
BEGIN
  SET NOCOUNT ON;
  INSERT INTO updatepran (PPAN, OLDPRAN, NEWPRAN, UPDATEDATE, EmpName, PAO) VALUES (@PPAN, @OLD, @new, @DT, @nm, @PAO);
END
GO
CREATE PROCEDURE [dbo].[spInvalidLengthOfPPAN]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT [NPS Number] AS PPAN, Emp_Name, PRAN, LEN([NPS Number]) AS [Length] FROM EmpDetail
  WHERE LEN([NPS Number]) <> 16 OR [NPS Number] IS NULL ORDER BY [NPS Number];
END
GO
CREATE PROCEDURE [dbo].[spInvalidLengthOfPRAN]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT [NPS Number] AS PPAN, Emp_Name, PRAN, LEN(PRAN) AS [Length] FROM EmpDetail
  WHERE PRAN <> '' AND LEN(PRAN) <> 12 ORDER BY [NPS Number];
END
GO
CREATE PROCEDURE [dbo].[spUpdatePAOALLDATA] @PAO nvarchar(20)
AS
BEGIN
  SET NOCOUNT ON;
  UPDATE NPS SET TBL = NULL;
  UPDATE NPS SET TBL = 'C' WHERE PAO = @PAO OR PAO IS NULL;
  UPDATE uploaddataNSDL SET TBL = NULL;
  UPDATE uploaddataNSDL SET TBL = 'C' WHERE PAO = @PAO OR PAO IS NULL;
END
GO
CREATE PROCEDURE [dbo].[spUpdatePAOALLDATAmonthwise] @PAO nvarchar(20), @month nvarchar(10), @year nvarchar(10)
AS
BEGIN
  SET NOCOUNT ON;
  UPDATE NPS SET TBL = NULL;
  UPDATE NPS SET TBL = 'C' WHERE (PAO = @PAO OR PAO IS NULL) AND PYear = @year AND PMonth = @month;
  UPDATE uploaddataNSDL SET TBL = NULL;
  UPDATE uploaddataNSDL SET TBL = 'C' WHERE (PAO = @PAO OR PAO IS NULL) AND PYear = @year AND PMonth = @month;
END
GO
CREATE PROCEDURE [dbo].[spDATAFoundATNSDLButNotInOurRecords]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT u.PYear, u.PMonth, u.NpsNumber AS PPAN, u.Emp_Name, u.PRAN, u.SCB AS [Subscriber Contribution],
    u.GCB AS [Govt. Contribution], u.status
  FROM uploaddataNSDL u WHERE u.TBL = 'C'
    AND NOT EXISTS (SELECT * FROM NPS n WHERE n.NpsNumber = u.NpsNumber AND n.PYear = u.PYear
      AND n.PMonth = u.PMonth AND n.status = u.status)
  ORDER BY u.PYear, u.PMonth, u.NpsNumber;
END
GO
CREATE PROCEDURE [dbo].[spDATAFoundInOurRecordBuNotInNSDL]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT n.PYear, n.PMonth, n.NpsNumber AS PPAN, n.EmpName, n.BillUnit, n.SCB AS [Subscriber Contribution],
    n.GCB AS [Govt. Contribution], n.status
  FROM NPS n WHERE n.TBL = 'C'
    AND NOT EXISTS (SELECT * FROM uploaddataNSDL u WHERE u.NpsNumber = n.NpsNumber AND u.PYear = n.PYear
      AND u.PMonth = n.PMonth AND u.status = n.status)
  ORDER BY n.PYear, n.PMonth, n.NpsNumber;
END
GO
CREATE PROCEDURE [dbo].[spIndLedger] @PPAN nvarchar(50)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT NpsNumber AS PPAN, PRAN, EmpName, BillUnit, FINYEAR, PYear, PMonth, SCB AS [Subscriber Contribution],
    GCB AS [Govt. Contribution], SCB + GCB AS Total, Remarks
  FROM ledger WHERE NpsNumber = @PPAN ORDER BY PYear, PMonth;
END
GO
CREATE PROCEDURE [dbo].[spAllLedger]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT NpsNumber AS PPAN, PRAN, EmpName, BillUnit, FINYEAR, PYear, PMonth, SCB AS [Subscriber Contribution],
    GCB AS [Govt. Contribution], SCB + GCB AS Total, Remarks
  FROM ledger ORDER BY NpsNumber, PYear, PMonth;
END
GO
CREATE PROCEDURE [dbo].[spIndYearLedger] @year nvarchar(20), @PPAN nvarchar(50)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT NpsNumber AS PPAN, PRAN, EmpName, BillUnit, FINYEAR, PYear, PMonth, SCB AS [Subscriber Contribution],
    GCB AS [Govt. Contribution], SCB + GCB AS Total, Remarks
  FROM ledger WHERE NpsNumber = @PPAN AND LTRIM(FINYEAR) LIKE @year + '%' ORDER BY PYear, PMonth;
END
GO
CREATE PROCEDURE [dbo].[spYearlyLedger] @year nvarchar(20)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT NpsNumber AS PPAN, PRAN, EmpName, BillUnit, FINYEAR, PYear, PMonth, SCB AS [Subscriber Contribution],
    GCB AS [Govt. Contribution], SCB + GCB AS Total, Remarks
  FROM ledger WHERE LTRIM(FINYEAR) LIKE @year + '%' ORDER BY NpsNumber, PYear, PMonth;
END
GO
CREATE PROCEDURE [dbo].[spMonthlyZeroSalaryList] @year nvarchar(10), @month nvarchar(10)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT NpsNumber AS PPAN, EmpName, BillUnit, PYear, PMonth, Pay, da, amt, Remarks FROM NPS
  WHERE PYear = @year AND PMonth = @month AND (Pay = 0 OR amt = 0) ORDER BY BillUnit, NpsNumber;
END
GO
CREATE PROCEDURE [dbo].[spRptMonthWiseBlankPRAN] @year nvarchar(10), @month nvarchar(10)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT NPS.NpsNumber AS PPAN, NPS.EmpName, NPS.BillUnit, NPS.PYear, NPS.PMonth, NPS.SCB AS [Subscriber Contribution],
    NPS.GCB AS [Govt. Contribution]
  FROM NPS LEFT OUTER JOIN EmpDetail ON EmpDetail.[NPS Number] = NPS.NpsNumber
  WHERE NPS.PYear = @year AND NPS.PMonth = @month AND (EmpDetail.PRAN = '' OR EmpDetail.PRAN IS NULL)
  ORDER BY NPS.BillUnit, NPS.NpsNumber;
END
GO
CREATE PROCEDURE [dbo].[spRptListOfAllPRANALLOTED]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT [NPS Number] AS PPAN, Emp_Name, PRAN FROM EmpDetail WHERE PRAN <> '' ORDER BY [NPS Number];
END
GO
CREATE PROCEDURE [dbo].[spRptListOfPRANNotAlloted]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT [NPS Number] AS PPAN, Emp_Name, PRAN FROM EmpDetail WHERE PRAN = '' OR PRAN IS NULL ORDER BY [NPS Number];
END
GO
CREATE PROCEDURE [dbo].[spAllPaoData]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT PAO, PYear, PMonth, COUNT(*) AS [No of Rows], SUM(SCB) AS [Subscriber Contribution],
    SUM(GCB) AS [Govt. Contribution], SUM(SCB + GCB) AS Total
  FROM NPS GROUP BY PAO, PYear, PMonth ORDER BY PAO, PYear, PMonth;
END
GO
CREATE PROCEDURE [dbo].[spNonIRA] @PAo nvarchar(20)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT EmpDetail.[NPS Number] AS PPAN, EmpDetail.Emp_Name, SUM(NPS.SCB) AS [Subscriber Contribution],
    SUM(NPS.GCB) AS [Govt. Contribution], SUM(NPS.SCB + NPS.GCB) AS Total
  FROM EmpDetail LEFT OUTER JOIN NPS ON NPS.NpsNumber = EmpDetail.[NPS Number]
  WHERE (EmpDetail.PRAN = '' OR EmpDetail.PRAN IS NULL) AND (EmpDetail.PAO = @PAo OR EmpDetail.PAO IS NULL)
  GROUP BY EmpDetail.[NPS Number], EmpDetail.Emp_Name ORDER BY EmpDetail.[NPS Number];
END
GO
CREATE PROCEDURE [dbo].[spNameandPRAnwisecomprisionlist]
AS
BEGIN
  SET NOCOUNT ON;
  SELECT e.[NPS Number] AS PPAN, e.Emp_Name AS [Name as Recorded], a.emp_name AS [Name at NSDL],
    e.PRAN AS [PRAN as Recorded], a.PRAN AS [PRAN at NSDL]
  FROM EmpDetail e INNER JOIN allEMPDETAIL a ON a.[NPS Number] = e.[NPS Number]
  WHERE UPPER(LTRIM(RTRIM(isnull(e.Emp_Name, '')))) <> UPPER(LTRIM(RTRIM(isnull(a.emp_name, ''))))
    OR isnull(e.PRAN, '') <> isnull(a.PRAN, '')
  ORDER BY e.[NPS Number];
END
GO
CREATE PROCEDURE [dbo].[spPersonsOutofNER] @year nvarchar(10), @month nvarchar(10)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT NpsNumber AS PPAN, EmpName, BillUnit, PYear, PMonth, SCB AS [Subscriber Contribution], GCB AS [Govt. Contribution]
  FROM NPS WHERE PYear = @year AND PMonth = @month AND NpsNumber NOT LIKE '2%' ORDER BY NpsNumber;
END
GO
CREATE PROCEDURE [dbo].[spPersonsOutofPAO] @year nvarchar(10), @month nvarchar(10), @pao nvarchar(20)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT NpsNumber AS PPAN, EmpName, BillUnit, PYear, PMonth, SCB AS [Subscriber Contribution], GCB AS [Govt. Contribution]
  FROM NPS WHERE PYear = @year AND PMonth = @month AND NpsNumber NOT LIKE @pao + '%' ORDER BY NpsNumber;
END
GO
CREATE PROCEDURE [dbo].[spBUWithoutDDO] @year nvarchar(10), @month nvarchar(10)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT NPS.BillUnit, COUNT(*) AS [No of Rows], SUM(NPS.SCB) AS [Subscriber Contribution], SUM(NPS.GCB) AS [Govt. Contribution]
  FROM NPS LEFT OUTER JOIN BillUnit ON BillUnit.BillUnit = NPS.BillUnit
  WHERE NPS.PYear = @year AND NPS.PMonth = @month AND (BillUnit.[DDO code] IS NULL OR BillUnit.[DDO code] = '')
  GROUP BY NPS.BillUnit ORDER BY NPS.BillUnit;
END
GO
CREATE PROCEDURE [dbo].[spMonthwiseBUTotal] @year nvarchar(10), @month nvarchar(10)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT NPS.BillUnit, BillUnit.[DDO code], COUNT(*) AS [No of Rows], SUM(NPS.SCB) AS [Subscriber Contribution],
    SUM(NPS.GCB) AS [Govt. Contribution], SUM(NPS.SCB + NPS.GCB) AS Total
  FROM NPS LEFT OUTER JOIN BillUnit ON BillUnit.BillUnit = NPS.BillUnit
  WHERE NPS.PYear = @year AND NPS.PMonth = @month
  GROUP BY NPS.BillUnit, BillUnit.[DDO code] ORDER BY NPS.BillUnit;
END
GO
CREATE PROCEDURE [dbo].[spMonthwiseUploaddetail] @year nvarchar(20), @month nvarchar(20), @dy nvarchar(50)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT PYear, PMonth, DDO, NpsNumber AS PPAN, PRAN, Emp_Name, SCB AS [Subscriber Contribution],
    GCB AS [Govt. Contribution], status, UADATEDATE
  FROM uploaddataNSDL_OLD WHERE PYear LIKE @year AND PMonth LIKE @month AND UADATEDATE LIKE @dy
  ORDER BY PYear, PMonth, NpsNumber;
END
GO
CREATE PROCEDURE [dbo].[spYearlySummry] @FinYear nvarchar(20)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT PYear, PMonth, COUNT(*) AS [No of Rows], SUM(SCB) AS [Subscriber Contribution],
    SUM(GCB) AS [Govt. Contribution], SUM(SCB + GCB) AS Total
  FROM NPS_OLD
  WHERE (PYear = CAST(SUBSTRING(@FinYear, 1, 4) AS int) AND PMonth >= 4)
    OR (PYear = CAST(SUBSTRING(@FinYear, 1, 4) AS int) + 1 AND PMonth <= 3)
  GROUP BY PYear, PMonth ORDER BY PYear, PMonth;
END
GO
CREATE PROCEDURE [dbo].[spYearlySummryOut] @FinYear nvarchar(20)
AS
BEGIN
  SET NOCOUNT ON;
  SELECT PYear, PMonth, COUNT(*) AS [No of Rows], SUM(SCB) AS [Subscriber Contribution],
    SUM(GCB) AS [Govt. Contribution], SUM(SCB + GCB) AS Total
  FROM uploaddataNSDL_OLD
  WHERE (PYear = CAST(SUBSTRING(@FinYear, 1, 4) AS int) AND PMonth >= 4)
    OR (PYear = CAST(SUBSTRING(@FinYear, 1, 4) AS int) + 1 AND PMonth <= 3)
  GROUP BY PYear, PMonth ORDER BY PYear, PMonth;
END
GO
