-- ERP database (GRAMS_ERP): the tables that the SQL sent through ConnOpen_ERP uses
-- (002_VELDATO/src, called and uncalled subs). 系統綁定電腦資訊 stays empty on a first start.
-- Sales months are ROC-calendar text ('yyyMM', dates 'yyyMMdd'); other dates are 'yyyy/MM/dd' text.

CREATE TABLE 系統綁定電腦資訊 (
    MAC碼 NVARCHAR(100),
    硬碟ID NVARCHAR(100),
    硬碟序列 NVARCHAR(100),
    磁盘型態 NVARCHAR(100),
    考勤綁定 BIT
)
GO

CREATE TABLE 醫師名單 (
    醫師 NVARCHAR(50)
)
GO

CREATE TABLE 客戶交易明細表 (
    流水號 NVARCHAR(20),
    銷售日期 NVARCHAR(20),
    客戶編號 NVARCHAR(50),
    客戶名稱 NVARCHAR(100),
    生日 NVARCHAR(20),
    品項 NVARCHAR(100),
    品名 NVARCHAR(100),
    單價 FLOAT,
    數量 FLOAT,
    折比 FLOAT,
    折讓 FLOAT,
    業績 FLOAT,
    備註 NVARCHAR(255),
    批價備註 NVARCHAR(255),
    醫師 NVARCHAR(50),
    排程人員 NVARCHAR(50),
    操作人員 NVARCHAR(50),
    產品銷售 NVARCHAR(50),
    收款人員 NVARCHAR(50),
    其他備註 NVARCHAR(255)
)
GO

CREATE TABLE 產品類別表 (
    流水號 INT,
    品名 NVARCHAR(100),
    類別 NVARCHAR(50),
    新類別 NVARCHAR(50)
)
GO

CREATE TABLE 產品銷售分析紀錄 (
    日期 NVARCHAR(10),
    商品類別 NVARCHAR(50),
    人數 INT,
    總銷售 FLOAT,
    平均 FLOAT
)
GO

CREATE TABLE 診所員工 (
    流水號 NVARCHAR(20),
    診所員工 NVARCHAR(50),
    時薪 FLOAT
)
GO

CREATE TABLE 資料延伸用 (
    字串 NVARCHAR(100),
    數值 INT
)
GO

CREATE TABLE 業績彙總 (
    日期 NVARCHAR(10),
    實收業績 FLOAT,
    償還業績 FLOAT,
    總業績 FLOAT
)
GO

CREATE TABLE 來客分析歷史資料 (
    月份 NVARCHAR(10),
    新客 INT,
    新客比 INT,
    舊客 INT,
    舊客比 INT,
    總來客數 INT,
    總來客比 INT
)
GO

CREATE TABLE 空白圖片用 (
    選擇 NVARCHAR(50),
    連接 NVARCHAR(100),
    圖片 VARBINARY(MAX)
)
GO

CREATE TABLE 文件控制表 (
    流水號 NVARCHAR(20),
    檔案名稱 NVARCHAR(255),
    選擇日期 NVARCHAR(30),
    主旨 NVARCHAR(255),
    說明 NVARCHAR(MAX),
    已儲存 BIT,
    已作廢 BIT,
    已發行 BIT,
    開單人 NVARCHAR(50),
    全選 BIT,
    圖片庫 NVARCHAR(50)
)
GO

CREATE TABLE 文件明細表 (
    控制表流水號 NVARCHAR(20),
    人員 NVARCHAR(50),
    圖片資料庫 NVARCHAR(50),
    圖片流水號 NVARCHAR(20),
    簽名日期 NVARCHAR(30)
)
GO

CREATE TABLE 會議記錄控制表 (
    會議編號 NVARCHAR(20),
    時間 NVARCHAR(30),
    地點 NVARCHAR(100),
    會議項目 NVARCHAR(255),
    細項說明 NVARCHAR(MAX),
    執行時間 NVARCHAR(50),
    執行情況 NVARCHAR(100),
    預計完成 NVARCHAR(50),
    備註 NVARCHAR(255),
    已完成 BIT,
    長期執行 BIT,
    圖片庫 NVARCHAR(50),
    核准 BIT,
    核准狀態 NVARCHAR(50)
)
GO

CREATE TABLE 會議記錄明細表 (
    控制表流水號 NVARCHAR(20),
    人員 NVARCHAR(50),
    圖片資料庫 NVARCHAR(50),
    圖片流水號 NVARCHAR(20),
    簽名日期 NVARCHAR(30),
    關閉 BIT
)
GO

CREATE TABLE 會議決議執行人 (
    會議編號 NVARCHAR(20),
    項次 INT,
    執行人 NVARCHAR(50)
)
GO

CREATE TABLE 員工薪資表 (
    流水號 INT,
    日期 NVARCHAR(10),
    到職日 NVARCHAR(30),
    姓名 NVARCHAR(50),
    當月天數 FLOAT,
    實上基數 FLOAT,
    實上工時 FLOAT,
    薪資 FLOAT,
    轉時薪 FLOAT,
    全勤 FLOAT,
    主管加給 FLOAT,
    執照 FLOAT,
    特休未修 FLOAT,
    特修補錢 FLOAT,
    時薪特休 FLOAT,
    婚假 FLOAT,
    喪假 FLOAT,
    其他說明 NVARCHAR(255),
    其他 FLOAT,
    未到離職 FLOAT,
    月薪 FLOAT,
    時薪 FLOAT,
    本薪 FLOAT,
    一段加班 FLOAT,
    二段加班 FLOAT,
    國定假日1 FLOAT,
    超時或不足 FLOAT,
    加項小計 FLOAT,
    一段加班2 FLOAT,
    二段加班2 FLOAT,
    國定假日2 FLOAT,
    超時或不足2 FLOAT,
    加項小計2 FLOAT,
    勞保費 FLOAT,
    健保費 FLOAT,
    事假 FLOAT,
    病假 FLOAT,
    其他說明減 NVARCHAR(255),
    其他減 FLOAT,
    減項小計1 FLOAT,
    減項小計2 FLOAT,
    實付小計1 FLOAT,
    實付小計2 FLOAT
)
GO

CREATE TABLE 業務銷售控制表 (
    流水號 NVARCHAR(20),
    日期 NVARCHAR(10),
    醫師 NVARCHAR(50),
    病歷號 NVARCHAR(50),
    銷售人員 NVARCHAR(50),
    銷售指定 NVARCHAR(10),
    銷售成功 NVARCHAR(20),
    銷售狀態 NVARCHAR(20),
    備註 NVARCHAR(255)
)
GO

CREATE TABLE 業務銷售明細表 (
    流水號 NVARCHAR(20),
    適應症號 NVARCHAR(50),
    症狀 NVARCHAR(100),
    備註 NVARCHAR(255)
)
GO

CREATE TABLE 業務銷售產品表 (
    流水號 NVARCHAR(20),
    產品 NVARCHAR(100),
    品牌 NVARCHAR(100),
    備註 NVARCHAR(255)
)
GO

CREATE TABLE 業務對應適應症 (
    編號 NVARCHAR(20)
)
GO

CREATE TABLE 適應症 (
    流水號 INT,
    適應症 NVARCHAR(100),
    治療建議 NVARCHAR(255)
)
GO

CREATE TABLE 適應產品 (
    流水號 INT,
    品牌 NVARCHAR(100),
    產品 NVARCHAR(100)
)
GO

CREATE TABLE 到期LINE通知 (
    發訊日期 NVARCHAR(10)
)
GO

-- One table per year, named "<yyyy>-溫控歷史記錄表" (SQL_溫度紀錄, SQL_當前溫度); the years of 年份清單.
CREATE TABLE [2025-溫控歷史記錄表] (
    上傳時間 NVARCHAR(30),
    感測器1溫度 FLOAT,
    感測器1濕度 FLOAT,
    感測器1露點溫度 FLOAT,
    感測器2溫度 FLOAT,
    感測器2濕度 FLOAT,
    感測器2露點溫度 FLOAT
)
GO

CREATE TABLE [2026-溫控歷史記錄表] (
    上傳時間 NVARCHAR(30),
    感測器1溫度 FLOAT,
    感測器1濕度 FLOAT,
    感測器1露點溫度 FLOAT,
    感測器2溫度 FLOAT,
    感測器2濕度 FLOAT,
    感測器2露點溫度 FLOAT
)
GO

CREATE TABLE [2027-溫控歷史記錄表] (
    上傳時間 NVARCHAR(30),
    感測器1溫度 FLOAT,
    感測器1濕度 FLOAT,
    感測器1露點溫度 FLOAT,
    感測器2溫度 FLOAT,
    感測器2濕度 FLOAT,
    感測器2露點溫度 FLOAT
)
GO
