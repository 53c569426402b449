-- First-run rows for the ERP database (Microsoft SQL Server): enough for a new installation to log in.
INSERT INTO 版本號管理 (系統認證版本號, 系統鎖定) VALUES (N'2024120201', 0);
INSERT INTO FTP資料庫管理 (地區, FTP地址, FTP帳號, FTP密碼, FTP物理位置) VALUES (N'正式', N'ftp://127.0.0.1:2121/', N'erp', N'erp', N'/tmp/erp-ftp/');
INSERT INTO FTP資料庫管理 (地區, FTP地址, FTP帳號, FTP密碼, FTP物理位置) VALUES (N'設計', N'ftp://127.0.0.1:2121/', N'erp', N'erp', N'/tmp/erp-ftp/');
INSERT INTO FTP資料夾管理 (資料夾名稱, 指定頁面, 備註, 指定) VALUES (N'exe', N'系統執行檔版本管理', N'執行檔', N'AA00');
INSERT INTO FTP資料夾管理 (資料夾名稱, 指定頁面, 備註, 指定) VALUES (N'picture', N'物料資料庫', N'圖片', N'AA01');
INSERT INTO FTP資料夾管理 (資料夾名稱, 指定頁面, 備註, 指定) VALUES (N'doc', N'', N'文件', N'AA02');
INSERT INTO FTP資料夾管理 (資料夾名稱, 指定頁面, 備註, 指定) VALUES (N'excel', N'', N'報表', N'AA03');
INSERT INTO FTP資料夾管理 (資料夾名稱, 指定頁面, 備註, 指定) VALUES (N'signature', N'簽名檔管理', N'簽名檔', N'AA04');
INSERT INTO FTP資料夾管理 (資料夾名稱, 指定頁面, 備註, 指定) VALUES (N'backup', N'', N'備份', N'AA05');
INSERT INTO 使用者權限管理表 (姓名, 帳號, 密碼, ID卡號, CC00, CC01, CC02, CC03, CC04, CC05, CC06, CC07, CC08, CC09, CC10, CC11, CC12, CC13, CC14, CC15, CC16, CC17, CC18, CC19, CC20, CC21, CC22, CC23, CC24, CC25, CC26, CC27, CC28, CC29, CC30, CC31, CC32, CC33, CC34, CC35, CC36, CC37, CC38, CC39, CC40, CC41, CC42, CC43, CC44, CC45, CC46, CC47, CC48, CC49, CC50, CC51, CC52, CC53, CC54, CC55, CC56, CC57, CC58, CC59, CC60)
    VALUES (N'系統管理員', N'admin', N'1234', N'0000000001', 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1);
INSERT INTO MJ公司基本資料 (公司編號, 公司名, 統編, 電話, 地址) VALUES (N'C01', N'測試公司', N'12345678', N'02-1234-5678', N'台北市測試路1號');
INSERT INTO MJ公司基本資料 (公司編號, 公司名, 統編, 電話, 地址) VALUES (N'C02', N'測試二公司', N'87654321', N'02-8765-4321', N'台北市測試路2號');
INSERT INTO 倉儲分區控制表 (倉級, 倉名編號, 倉名) VALUES (N'1', N'N00', N'NA');
INSERT INTO 倉儲分區控制表 (倉級, 倉名編號, 倉名) VALUES (N'1', N'N01', N'總倉');
INSERT INTO 客戶資料表 (編號, 店名, 簡稱, 付款方式, 折扣, 發票額度, 建立日期) VALUES (N'CI00000000', N'其他-零售', N'零售客戶', N'', 1, 0, N'');
INSERT INTO 供應商資料表 (編號, 名稱, 簡稱, 請款日, 票據日, 折扣, 稅率, 幣別, 外貿對象, 停用) VALUES (N'FI00000000', N'無', N'無', 0, 0, 1, 0, N'NTD', 0, 0);
INSERT INTO 年份清單 (年份) VALUES (N'2026');
INSERT INTO 財務決算表合計預設 (項次, 名稱, 年度合計) VALUES (N'1', N'', 0), (N'2', N'', 0), (N'3', N'', 0), (N'4', N'', 0), (N'5', N'', 0), (N'6', N'', 0), (N'7', N'', 0);
INSERT INTO 出貨單套表欄位設定 (A, B, C, D, E, F, G, H, I, J, K, L, M, 表頭, 清單, 表尾) VALUES (7.33, 10, 28.83, 6, 6.67, 4.17, 11.67, 8.5, 17.17, 2, 0.91, 8.33, 8.33, 16, 16.5, 16);
