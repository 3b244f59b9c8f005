-- Attendance database (GRAMS_ATT): the tables that the SQL sent through ConnOpen uses,
-- in 001_GRAMSSYS/src and 002_VELDATO/src alike (called and uncalled subs).
-- Dates that the code matches with LIKE 'yyyy/MM%' or joins on are text 'yyyy/MM/dd'.
-- Columns written as 'True'/'False' and compared with 0/1 are BIT.

CREATE TABLE ras_Users (
    UID INT,
    DIN INT,
    PIN NVARCHAR(50),
    UserName NVARCHAR(50),
    Sex NVARCHAR(10),
    Password NVARCHAR(50),
    PasswordQuestion NVARCHAR(255),
    PasswordAnswer NVARCHAR(255),
    IsApproved BIT,
    IsLockedOut BIT,
    CreateDate DATETIME,
    LastLoginDate DATETIME,
    DeptId INT,
    AttId INT,
    RuleId INT,
    WeekendId INT,
    LastUpdatedUID INT,
    LastUpdatedDate DATETIME,
    Comment NVARCHAR(255)
)
GO

CREATE TABLE ras_UserEx (
    UID INT,
    Email NVARCHAR(100),
    Title NVARCHAR(50),
    RegisterDate DATETIME,
    IDNumber NVARCHAR(50),
    HomeAddress NVARCHAR(255),
    PhoneNumber NVARCHAR(50),
    AttType INT,
    AccessControl INT,
    ValidityPeriod INT,
    UseUserGroupACTZ INT,
    UseUserGroupVM INT,
    Department INT,
    AccessTimeZone INT,
    ValidDate DATETIME,
    InvalidDate DATETIME,
    UserGroup INT
)
GO

CREATE TABLE ras_Enroll (
    DIN INT,
    BackupNumber INT,
    Privilege INT,
    Password NVARCHAR(50),
    Fingerprint NVARCHAR(MAX),
    Enable INT,
    AccessTimeZone INT,
    ValidDate DATETIME,
    InvalidDate DATETIME,
    UnlockGroup INT
)
GO

CREATE TABLE ras_AttRecord (
    ID INT IDENTITY(1,1) PRIMARY KEY,
    DN INT,
    DIN INT,
    Clock DATETIME,
    VerifyMode INT,
    Action INT,
    AttTypeId NVARCHAR(10),
    CollectDate DATETIME,
    JobCode INT,
    Antipassback INT,
    LastUpdatedUID INT,
    LastUpdatedDate DATETIME,
    Remark NVARCHAR(255)
)
GO

CREATE TABLE 使用者權限管理表 (
    DIN INT,
    姓名 NVARCHAR(50),
    CC01 BIT, CC02 BIT, CC03 BIT, CC04 BIT, CC05 BIT, CC06 BIT, CC07 BIT, CC08 BIT, CC09 BIT, CC10 BIT,
    CC11 BIT, CC12 BIT, CC13 BIT, CC14 BIT, CC15 BIT, CC16 BIT, CC17 BIT, CC18 BIT, CC19 BIT, CC20 BIT,
    CC21 BIT, CC22 BIT, CC23 BIT, CC24 BIT, CC25 BIT, CC26 BIT, CC27 BIT, CC28 BIT, CC29 BIT,
    月薪 FLOAT,
    時薪 FLOAT,
    主管加級 FLOAT,
    職務加級 FLOAT,
    勞保費 FLOAT,
    健保費 FLOAT,
    到職日 NVARCHAR(30),
    職位 NVARCHAR(50),
    性質 NVARCHAR(50),
    早班 NVARCHAR(50),
    晚班 NVARCHAR(50),
    崗位01 NVARCHAR(50),
    崗位02 NVARCHAR(50),
    崗位03 NVARCHAR(50),
    崗位04 NVARCHAR(50),
    崗位05 NVARCHAR(50),
    崗位06 NVARCHAR(50),
    崗位07 NVARCHAR(50),
    崗位08 NVARCHAR(50),
    穩定 NVARCHAR(50),
    人員備註 NVARCHAR(255)
)
GO

CREATE TABLE 萬年曆 (
    日期 NVARCHAR(10),
    星期 NVARCHAR(10),
    下診 NVARCHAR(20),
    班表簽認 NVARCHAR(10),
    值日生1 NVARCHAR(50),
    值日生2 NVARCHAR(50),
    位置1 NVARCHAR(50),
    面積1 NVARCHAR(50),
    位置2 NVARCHAR(50),
    面積2 NVARCHAR(50),
    位置3 NVARCHAR(50),
    面積3 NVARCHAR(50),
    位置4 NVARCHAR(50),
    面積4 NVARCHAR(50)
)
GO

CREATE TABLE 年份清單 (
    年份 NVARCHAR(10)
)
GO

CREATE TABLE 人事請假單 (
    員工編號 INT,
    日期 NVARCHAR(30),
    請假類別 NVARCHAR(50),
    事由 NVARCHAR(255),
    是否生效 NVARCHAR(20),
    核准人 NVARCHAR(50),
    核准日期 NVARCHAR(30),
    圖片資料庫 NVARCHAR(50),
    圖片編號 NVARCHAR(20),
    申請時數 NVARCHAR(10),
    申請時間 NVARCHAR(30)
)
GO

CREATE TABLE 加班申請單 (
    員工編號 INT,
    日期 NVARCHAR(30),
    加班狀態 NVARCHAR(50),
    事由紀錄 NVARCHAR(255),
    是否生效 NVARCHAR(20),
    核准人1 NVARCHAR(50),
    核准日期1 NVARCHAR(30),
    核准人2 NVARCHAR(50),
    核准日期2 NVARCHAR(30),
    圖片資料庫 NVARCHAR(50),
    圖片編號 NVARCHAR(20)
)
GO

CREATE TABLE 補打卡申請 (
    員工編號 INT,
    日期 NVARCHAR(30),
    狀態 NVARCHAR(50),
    事由紀錄 NVARCHAR(255),
    是否生效 NVARCHAR(20),
    核准人1 NVARCHAR(50),
    核准日期1 NVARCHAR(30),
    核准人2 NVARCHAR(50),
    核准日期2 NVARCHAR(30),
    圖片資料庫 NVARCHAR(50),
    圖片編號 NVARCHAR(20)
)
GO

CREATE TABLE 排班資料表 (
    日期 NVARCHAR(10),
    項次 INT,
    姓名 NVARCHAR(50),
    班別 NVARCHAR(50),
    上班時段 NVARCHAR(100),
    時數 FLOAT,
    半天 BIT,
    休息 FLOAT,
    一段 NVARCHAR(50),
    二段 NVARCHAR(50),
    排時 FLOAT,
    顏色1 NVARCHAR(10),
    顏色2 NVARCHAR(10),
    後段 FLOAT
)
GO

CREATE TABLE 時段設定 (
    ID INT,
    時段 NVARCHAR(50),
    時段1 NVARCHAR(20),
    時段2 NVARCHAR(20),
    時段3 NVARCHAR(20),
    時段4 NVARCHAR(20),
    時段5 NVARCHAR(20),
    時段6 NVARCHAR(20),
    時段7 NVARCHAR(20),
    時段8 NVARCHAR(20),
    上午上班 NVARCHAR(20),
    下午上班 NVARCHAR(20),
    加班上班 NVARCHAR(20),
    一段休息 NVARCHAR(20),
    二段休息 NVARCHAR(20)
)
GO

CREATE TABLE 工作職務 (
    職務 NVARCHAR(50)
)
GO

CREATE TABLE 門診資料 (
    日期 NVARCHAR(10),
    星期 NVARCHAR(10),
    診別 NVARCHAR(20),
    早 NVARCHAR(100),
    中 NVARCHAR(100),
    晚 NVARCHAR(100)
)
GO

CREATE TABLE 掛號日曆表 (
    日期 NVARCHAR(10),
    醫師 NVARCHAR(50),
    患者 NVARCHAR(100),
    治療 NVARCHAR(100),
    開始時間 NVARCHAR(10),
    結束時間 NVARCHAR(10),
    內容 NVARCHAR(255)
)
GO

CREATE TABLE 圖片資料庫管理 (
    圖片資料庫 NVARCHAR(50),
    是否可用 BIT
)
GO

CREATE TABLE 版本號管理 (
    系統認證版本號 NVARCHAR(50)
)
GO

CREATE TABLE FTP資料庫管理 (
    FTP地址 NVARCHAR(255),
    FTP帳號 NVARCHAR(50),
    FTP密碼 NVARCHAR(50),
    地區 NVARCHAR(50),
    FTP物理位置 NVARCHAR(255)
)
GO

CREATE TABLE FTP資料夾管理 (
    資料夾名稱 NVARCHAR(100),
    指定頁面 NVARCHAR(100),
    備註 NVARCHAR(255),
    指定 NVARCHAR(100)
)
GO

CREATE TABLE 手機打卡考勤表 (
    機碼 INT,
    打卡時間 NVARCHAR(30),
    主管機台 NVARCHAR(50),
    經度 NVARCHAR(30),
    緯度 NVARCHAR(30),
    狀態 NVARCHAR(20)
)
GO

CREATE TABLE 手機打卡驗證管理 (
    帳號 NVARCHAR(50),
    機碼 INT,
    獨立打卡 NVARCHAR(10),
    不鎖定 NVARCHAR(10)
)
GO

CREATE TABLE 考勤位置設定 (
    地點 NVARCHAR(50),
    經度 NVARCHAR(30),
    緯度 NVARCHAR(30),
    容許誤差 FLOAT
)
GO

CREATE TABLE 空白選擇 (
    選擇 BIT
)
GO
