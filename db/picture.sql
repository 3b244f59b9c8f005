-- Picture database tables (loaded into each picture database named in 圖片資料庫管理, e.g. GRAMS_PIC1).
-- 流水號 values are 'IR' + 8 zero-padded digits, so text order is number order.

CREATE TABLE 加班圖片庫 (
    流水號 NVARCHAR(20),
    圖片 VARBINARY(MAX)
)
GO

CREATE TABLE 請假圖片庫 (
    流水號 NVARCHAR(20),
    圖片 VARBINARY(MAX)
)
GO

CREATE TABLE 簽名圖片庫 (
    圖片流水號 NVARCHAR(20),
    圖片 VARBINARY(MAX)
)
GO

CREATE TABLE 會議記錄圖片 (
    會議編號 NVARCHAR(20),
    項次 INT,
    檔案 NVARCHAR(255),
    圖片 VARBINARY(MAX)
)
GO

CREATE TABLE 文件圖片庫 (
    文件編號 NVARCHAR(20),
    項次 INT,
    檔案 NVARCHAR(255),
    圖片 VARBINARY(MAX)
)
GO
