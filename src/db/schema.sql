-- ERP database schema (Microsoft SQL Server). Tables and columns as the program uses them.

CREATE TABLE FTP資料夾管理 (
    資料夾名稱 nvarchar(50),
    指定頁面 nvarchar(max),
    備註 nvarchar(max),
    指定 nvarchar(50)
);

CREATE TABLE FTP資料庫管理 (
    FTP地址 nvarchar(max),
    FTP帳號 nvarchar(max),
    FTP密碼 nvarchar(max),
    地區 nvarchar(50) PRIMARY KEY,
    FTP物理位置 nvarchar(max)
);

CREATE TABLE MJ主管簽名檔管理 (
    圖片流水號 nvarchar(50) PRIMARY KEY,
    簽名檔人名 nvarchar(max),
    簽名檔圖片 varbinary(max)
);

CREATE TABLE MJ付款方式 (
    編號 nvarchar(50) PRIMARY KEY,
    付款方式 nvarchar(max)
);

CREATE TABLE MJ公司基本資料 (
    公司編號 nvarchar(50) PRIMARY KEY,
    公司名 nvarchar(max),
    統編 nvarchar(max),
    電話 nvarchar(max),
    地址 nvarchar(max)
);

CREATE TABLE MJ職別 (
    編號 nvarchar(50) PRIMARY KEY,
    職別 nvarchar(max)
);

CREATE TABLE MJ負責區域 (
    編號 nvarchar(50) PRIMARY KEY,
    負責區域 nvarchar(max)
);

CREATE TABLE MJ選擇按鈕 (
    按鈕 nvarchar(max),
    選擇 bit
);

CREATE TABLE 佣金比例 (
    比例 float
);

CREATE TABLE 使用者權限管理表 (
    姓名 nvarchar(max),
    帳號 nvarchar(50) PRIMARY KEY,
    密碼 nvarchar(max),
    CC00 bit,
    CC01 bit,
    CC02 bit,
    CC03 bit,
    CC04 bit,
    CC05 bit,
    CC06 bit,
    CC07 bit,
    CC08 bit,
    CC09 bit,
    CC10 bit,
    CC11 bit,
    CC12 bit,
    CC13 bit,
    CC14 bit,
    CC15 bit,
    CC16 bit,
    CC17 bit,
    CC18 bit,
    CC19 bit,
    CC20 bit,
    CC21 bit,
    CC22 bit,
    CC23 bit,
    CC24 bit,
    CC25 bit,
    CC26 bit,
    CC27 bit,
    CC28 bit,
    CC29 bit,
    CC30 bit,
    CC31 bit,
    CC32 bit,
    CC33 bit,
    CC34 bit,
    CC35 bit,
    CC36 bit,
    CC37 bit,
    CC38 bit,
    CC39 bit,
    CC40 bit,
    CC41 bit,
    CC42 bit,
    CC43 bit,
    CC44 bit,
    CC45 bit,
    CC46 bit,
    CC47 bit,
    CC48 bit,
    CC49 bit,
    CC50 bit,
    CC51 bit,
    CC52 bit,
    CC53 bit,
    CC54 bit,
    CC55 bit,
    CC56 bit,
    CC57 bit,
    CC58 bit,
    CC59 bit,
    CC60 bit,
    ID卡號 nvarchar(max)
);

CREATE TABLE 供應商資料表 (
    編號 nvarchar(50) PRIMARY KEY,
    名稱 nvarchar(max),
    簡稱 nvarchar(max),
    負責人 nvarchar(max),
    負責人電話 nvarchar(max),
    公司電話1 nvarchar(max),
    公司電話2 nvarchar(max),
    傳真1 nvarchar(max),
    傳真2 nvarchar(max),
    地址1 nvarchar(max),
    郵遞區號1 nvarchar(max),
    地址2 nvarchar(max),
    郵遞區號2 nvarchar(max),
    聯絡人1 nvarchar(max),
    聯絡人電話1 nvarchar(max),
    聯絡人1MAIL nvarchar(max),
    聯1LINE_唯信 nvarchar(max),
    聯絡人2 nvarchar(max),
    聯絡人電話2 nvarchar(max),
    聯絡人2MAIL nvarchar(max),
    聯2LINE_唯信 nvarchar(max),
    聯絡人3 nvarchar(max),
    聯絡人手機3 nvarchar(max),
    聯絡人3MAIL nvarchar(max),
    聯3LINE_唯信 nvarchar(max),
    統一編號 nvarchar(max),
    付款方式 nvarchar(max),
    請款日 int,
    票據日 int,
    折扣 float,
    稅率 float,
    幣別 nvarchar(max),
    備註 nvarchar(max),
    外貿對象 bit,
    停用 bit
);

CREATE TABLE 供應商銷售物料明細 (
    廠商編號 nvarchar(max),
    料號 nvarchar(max),
    成本 float,
    售價 float,
    選擇 bit
);

CREATE TABLE 倉儲分區控制表 (
    倉級 nvarchar(max),
    倉名編號 nvarchar(50) PRIMARY KEY,
    倉名 nvarchar(max)
);

CREATE TABLE 倉儲明細表 (
    資料流水號 nvarchar(50),
    單據編號 nvarchar(50),
    供應商編號 nvarchar(max),
    料號 nvarchar(max),
    金額 float,
    匯率 float,
    入庫 int,
    出庫 int,
    狀態 nvarchar(max),
    採購下單 nvarchar(50),
    入庫日期 nvarchar(50),
    出庫日期 nvarchar(50),
    備註 nvarchar(max),
    倉儲作業 nvarchar(50),
    客戶編號 nvarchar(max),
    售價 float,
    公司編號 nvarchar(max),
    倉名編號 nvarchar(max),
    交期 nvarchar(50),
    業務 nvarchar(max),
    業務比例 float,
    司機 nvarchar(max),
    司機比例 float,
    已立帳 bit,
    已轉帳 bit,
    應付立帳 bit,
    應收立帳 bit,
    訂單流水號 nvarchar(max),
    財務單號 nvarchar(max)
);

CREATE TABLE 出貨單套表欄位設定 (
    A float,
    B float,
    C float,
    D float,
    E float,
    F float,
    G float,
    H float,
    I float,
    J float,
    K float,
    L float,
    M float,
    清單 float,
    表尾 float,
    表頭 float
);

CREATE TABLE 員工資料表 (
    編號 nvarchar(50) PRIMARY KEY,
    名稱 nvarchar(max),
    性別 nvarchar(max),
    身分證 nvarchar(max),
    出生日期 nvarchar(50),
    居住址1 nvarchar(max),
    手機 nvarchar(max),
    配偶 nvarchar(max),
    配偶手機 nvarchar(max),
    住家連絡電話 nvarchar(max),
    職別 nvarchar(max),
    到職日期 nvarchar(50),
    薪水 float,
    LineID nvarchar(max),
    負責區域 nvarchar(max)
);

CREATE TABLE 客戶資料表 (
    編號 nvarchar(50) PRIMARY KEY,
    店名 nvarchar(max),
    簡稱 nvarchar(max),
    店面地址 nvarchar(max),
    店面地址郵遞區號 nvarchar(max),
    送貨地址 nvarchar(max),
    負責人 nvarchar(max),
    聯絡人 nvarchar(max),
    電話 nvarchar(max),
    手機 nvarchar(max),
    傳真 nvarchar(max),
    統編 nvarchar(max),
    發票抬頭 nvarchar(max),
    發票地址 nvarchar(max),
    發票地址郵遞區號 nvarchar(max),
    發票額度 float,
    LineID nvarchar(max),
    付款方式 nvarchar(max),
    折扣 float,
    負責業務 nvarchar(max),
    建立日期 nvarchar(50),
    備註 nvarchar(max)
);

CREATE TABLE 年份清單 (
    年份 nvarchar(50) PRIMARY KEY
);

CREATE TABLE 應收應付單號連接暫存檔 (
    流水單號 nvarchar(max)
);

CREATE TABLE 會計科目 (
    會計科目 nvarchar(max),
    編號 nvarchar(50) PRIMARY KEY,
    層級 nvarchar(max),
    英文名稱 nvarchar(max),
    統制科目 bit,
    抵銷科目 bit,
    停用 bit,
    附註 nvarchar(max),
    第一階 nvarchar(max),
    第二階 nvarchar(max),
    顯示 bit
);

CREATE TABLE 營運成本控制表 (
    支付單號 nvarchar(50) PRIMARY KEY,
    申請人 nvarchar(max),
    申請日期 nvarchar(50),
    審核人 nvarchar(max),
    審核日期 nvarchar(50),
    會計 nvarchar(max),
    作帳日期 nvarchar(50),
    出納 nvarchar(max),
    出納日期 nvarchar(50),
    備註 nvarchar(max),
    公司編號 nvarchar(max),
    核准圖檔 nvarchar(max),
    簽名編碼 nvarchar(max)
);

CREATE TABLE 營運成本明細表 (
    流水號 nvarchar(50),
    項次 nvarchar(50),
    會計科目 nvarchar(max),
    用途 nvarchar(max),
    金額 float,
    備註 nvarchar(max),
    收款 float,
    會計 bit,
    出納 bit,
    現金 bit,
    備用金 bit,
    公帳 bit,
    支票 bit,
    作帳日期 nvarchar(50),
    出納日期 nvarchar(50),
    零用金 float,
    支票數 float,
    公司編號 nvarchar(max),
    倉儲單號 nvarchar(max),
    支票號碼 nvarchar(max),
    狀態 nvarchar(max),
    到期日 nvarchar(50),
    預定兌現日 nvarchar(50),
    開收票日 nvarchar(50),
    託收已付日 nvarchar(50),
    兌現科目 nvarchar(max),
    付款銀行 nvarchar(max),
    開票人 nvarchar(max),
    登錄人 nvarchar(max),
    發票人帳號 nvarchar(max)
);

CREATE TABLE 版本號管理 (
    系統認證版本號 nvarchar(max),
    系統鎖定 bit
);

CREATE TABLE 物料圖庫 (
    圖片編碼 nvarchar(50) PRIMARY KEY,
    圖片 varbinary(max)
);

CREATE TABLE 物料資料庫 (
    料號 nvarchar(50) PRIMARY KEY,
    頁碼 nvarchar(max),
    品名 nvarchar(max),
    成本 float,
    售價 float,
    件數 int,
    尺寸 nvarchar(max),
    材質 nvarchar(max),
    圖片編碼 nvarchar(max),
    備註 nvarchar(max),
    停用 bit,
    最低庫存量 int
);

CREATE TABLE 系統綁定電腦資訊 (
    MAC碼 nvarchar(max),
    硬碟ID nvarchar(max),
    硬碟序列 nvarchar(max),
    磁盘型態 nvarchar(max)
);

CREATE TABLE 訂單控制表 (
    訂單流水號 nvarchar(50) PRIMARY KEY,
    客戶編號 nvarchar(max),
    下單日 nvarchar(50),
    接單人員 nvarchar(max),
    交期 nvarchar(50),
    出貨備齊 bit,
    出貨情況 nvarchar(max),
    公司編號 nvarchar(max)
);

CREATE TABLE 訂單明細表 (
    資料流水號 nvarchar(50) PRIMARY KEY,
    訂單流水號 nvarchar(max),
    料號 nvarchar(max),
    數量 int,
    出貨情況 nvarchar(max),
    採購單號 nvarchar(max),
    出貨單號 nvarchar(max),
    狀態 nvarchar(max),
    備註 nvarchar(max)
);

CREATE TABLE 財務決算表合計預設 (
    名稱 nvarchar(max),
    年度合計 bit,
    項次 nvarchar(50) PRIMARY KEY
);

CREATE TABLE 車輛保養紀錄表 (
    流水號 nvarchar(50) PRIMARY KEY,
    車牌號碼 nvarchar(max),
    保養日期 nvarchar(50),
    預保日期 nvarchar(50),
    里程數 int,
    圖片 varbinary(max)
);

CREATE TABLE 通用預設值管理表一 (
    流水號 nvarchar(50) PRIMARY KEY,
    使用介面 nvarchar(max),
    說明 nvarchar(max),
    預設值 nvarchar(max)
);

CREATE TABLE 零售客戶記錄表 (
    零售流水號 nvarchar(50) PRIMARY KEY,
    客戶名稱 nvarchar(max),
    統一編號 nvarchar(max),
    郵遞區號 nvarchar(max),
    店面地址 nvarchar(max),
    送貨地址 nvarchar(max),
    手機 nvarchar(max),
    電話 nvarchar(max),
    傳真 nvarchar(max),
    出貨單號 nvarchar(max),
    公司編號 nvarchar(max)
);
