Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ZENLATO
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents WindowsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileVerticalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TileHorizontalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrangeIconsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 資料庫系統管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系統使用者管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系統通用變數管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系統編碼規則1_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系統執行檔版本管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 人事系統管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 員工資料表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ID卡配置設定_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 業務系統管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 客戶資料管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 採購系統管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 供應商資料管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents 倉儲系統管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 物料資料庫_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 財務系統管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 現金收支單申請_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 財務收支單審核_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 收支單一覽表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 收支單對帳表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 採購單申請_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 倉儲控制表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 倉儲入庫驗收_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 出貨單申請_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 出貨確認_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 銷售控制表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 生產系統管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 生產控制表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 生產領料_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 完工入庫_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 採購控制表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 財務收支決算表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 簽名檔管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 公司名稱_cb As System.Windows.Forms.ComboBox
    Friend WithEvents 倉儲分區控制表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 總務系統管理_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 車輛保養紀錄表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 訂單管理控制表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 訂單出貨控制表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 訂單採購需求申請_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 採購需求申請_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 倉儲庫存清單_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 零售客戶記錄表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 盤盈盤損控制表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 盤盈盤損審核_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 營運狀態檢視表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 業務佣金計算_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 司機佣金計算_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 維修單申請_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 維修單出庫確認_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 應付賬款控制表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 應收帳款控制表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 採購退貨申請_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 採購退貨清單_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 採購退貨審核_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 銷售退貨清單_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 銷售退貨申請_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 銷售退貨確認_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 支票收支單申請_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 票務控制表_tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 流程空間_p As System.Windows.Forms.Panel
    Friend WithEvents 銷售控制表_bt As System.Windows.Forms.Button
    Friend WithEvents 銷售控制表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 訂單管理控制表_bt As System.Windows.Forms.Button
    Friend WithEvents 訂單管理控制表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 銷售退貨申請_bt As System.Windows.Forms.Button
    Friend WithEvents 銷售退貨申請_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 維修單出庫確認_bt As System.Windows.Forms.Button
    Friend WithEvents 維修單出庫確認_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 維修單申請_bt As System.Windows.Forms.Button
    Friend WithEvents 維修單申請_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 零售客戶記錄表_bt As System.Windows.Forms.Button
    Friend WithEvents 零售客戶記錄表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 銷售退貨確認_bt As System.Windows.Forms.Button
    Friend WithEvents 銷售退貨確認_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 出貨確認_bt As System.Windows.Forms.Button
    Friend WithEvents 出貨確認_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 訂單採購需求申請_bt As System.Windows.Forms.Button
    Friend WithEvents 訂單採購需求申請_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 客戶資料管理_bt As System.Windows.Forms.Button
    Friend WithEvents 客戶資料管理_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 訂單出貨控制表_bt As System.Windows.Forms.Button
    Friend WithEvents 訂單出貨控制表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 出貨單申請_bt As System.Windows.Forms.Button
    Friend WithEvents 出貨單申請_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 銷售退貨清單_bt As System.Windows.Forms.Button
    Friend WithEvents 銷售退貨清單_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 採購退貨審核_bt As System.Windows.Forms.Button
    Friend WithEvents 採購退貨審核_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 倉儲入庫驗收_bt As System.Windows.Forms.Button
    Friend WithEvents 倉儲入庫驗收_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 盤盈盤損控制表_bt As System.Windows.Forms.Button
    Friend WithEvents 盤盈盤損控制表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 倉儲庫存清單_bt As System.Windows.Forms.Button
    Friend WithEvents 倉儲庫存清單_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 倉儲分區控制表_bt As System.Windows.Forms.Button
    Friend WithEvents 倉儲分區控制表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 物料資料庫_bt As System.Windows.Forms.Button
    Friend WithEvents 物料資料庫_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 倉儲控制表_bt As System.Windows.Forms.Button
    Friend WithEvents 倉儲控制表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents 員工資料表_bt As System.Windows.Forms.Button
    Friend WithEvents 員工資料表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 完工入庫_bt As System.Windows.Forms.Button
    Friend WithEvents 完工入庫_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 生產領料_bt As System.Windows.Forms.Button
    Friend WithEvents 生產領料_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 生產控制表_bt As System.Windows.Forms.Button
    Friend WithEvents 生產控制表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 採購單申請_bt As System.Windows.Forms.Button
    Friend WithEvents 採購單申請_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 採購退貨申請_bt As System.Windows.Forms.Button
    Friend WithEvents 採購退貨申請_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 採購控制表_bt As System.Windows.Forms.Button
    Friend WithEvents 採購控制表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 供應商資料管理_bt As System.Windows.Forms.Button
    Friend WithEvents 供應商資料管理_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 採購需求申請_bt As System.Windows.Forms.Button
    Friend WithEvents 採購需求申請_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 採購退貨清單_bt As System.Windows.Forms.Button
    Friend WithEvents 採購退貨清單_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 業務佣金計算_bt As System.Windows.Forms.Button
    Friend WithEvents 業務佣金計算_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 司機佣金計算_bt As System.Windows.Forms.Button
    Friend WithEvents 司機佣金計算_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 財務收支決算表_bt As System.Windows.Forms.Button
    Friend WithEvents 財務收支決算表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 收支單對帳表_bt As System.Windows.Forms.Button
    Friend WithEvents 收支單對帳表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 收支單一覽表_bt As System.Windows.Forms.Button
    Friend WithEvents 財務收支單一覽表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 財務收支單審核_bt As System.Windows.Forms.Button
    Friend WithEvents 財務收支單審核_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 票務控制表_bt As System.Windows.Forms.Button
    Friend WithEvents 票務控制表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 現金收支單申請_bt As System.Windows.Forms.Button
    Friend WithEvents 現金收支單申請_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 支票收支單申請_bt As System.Windows.Forms.Button
    Friend WithEvents 支票收支單申請_pb As System.Windows.Forms.PictureBox
    Friend WithEvents ID卡配置設定_bt As System.Windows.Forms.Button
    Friend WithEvents ID卡配置設定_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 車輛保養紀錄表_bt As System.Windows.Forms.Button
    Friend WithEvents 車輛保養紀錄表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 應收帳款控制表_bt As System.Windows.Forms.Button
    Friend WithEvents 應收帳款控制表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 營運狀態檢視表_bt As System.Windows.Forms.Button
    Friend WithEvents 營運狀態檢視表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 應付賬款控制表_bt As System.Windows.Forms.Button
    Friend WithEvents 應付賬款控制表_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 盤盈盤損審核_bt As System.Windows.Forms.Button
    Friend WithEvents 盤盈盤損審核_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 簽名檔管理_bt As System.Windows.Forms.Button
    Friend WithEvents 簽名檔管理_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 系統執行檔版本管理_bt As System.Windows.Forms.Button
    Friend WithEvents 系統執行檔版本管理_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 系統編碼規則1_bt As System.Windows.Forms.Button
    Friend WithEvents 系統編碼規則1_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 系統通用變數管理_bt As System.Windows.Forms.Button
    Friend WithEvents 系統通用變數管理_pb As System.Windows.Forms.PictureBox
    Friend WithEvents 系統使用者管理_bt As System.Windows.Forms.Button
    Friend WithEvents 系統使用者管理_pb As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label

    Dim ZX1, ZY1 As Double '中心位置

    Private m_ChildFormNumber As Integer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.資料庫系統管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.系統使用者管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.系統通用變數管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.系統編碼規則1_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.系統執行檔版本管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.簽名檔管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.人事系統管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.員工資料表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ID卡配置設定_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.總務系統管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.車輛保養紀錄表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.業務系統管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.客戶資料管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.銷售控制表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.出貨單申請_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.出貨確認_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.訂單管理控制表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.訂單採購需求申請_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.訂單出貨控制表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.零售客戶記錄表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.維修單申請_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.維修單出庫確認_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.銷售退貨申請_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.銷售退貨清單_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.銷售退貨確認_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.採購系統管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.供應商資料管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.採購控制表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.採購單申請_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.採購需求申請_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.採購退貨申請_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.採購退貨清單_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.採購退貨審核_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.倉儲系統管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.倉儲控制表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.倉儲入庫驗收_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.物料資料庫_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.倉儲分區控制表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.倉儲庫存清單_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.盤盈盤損控制表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.盤盈盤損審核_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.生產系統管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.生產控制表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.生產領料_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.完工入庫_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.財務系統管理_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.現金收支單申請_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.財務收支單審核_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.收支單一覽表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.收支單對帳表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.財務收支決算表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.營運狀態檢視表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.業務佣金計算_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.司機佣金計算_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.應收帳款控制表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.應付賬款控制表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.支票收支單申請_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.票務控制表_tsm = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrangeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.流程空間_p = New System.Windows.Forms.Panel()
        Me.公司名稱_cb = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.系統使用者管理_bt = New System.Windows.Forms.Button()
        Me.系統使用者管理_pb = New System.Windows.Forms.PictureBox()
        Me.系統通用變數管理_bt = New System.Windows.Forms.Button()
        Me.系統通用變數管理_pb = New System.Windows.Forms.PictureBox()
        Me.系統編碼規則1_bt = New System.Windows.Forms.Button()
        Me.系統編碼規則1_pb = New System.Windows.Forms.PictureBox()
        Me.系統執行檔版本管理_bt = New System.Windows.Forms.Button()
        Me.系統執行檔版本管理_pb = New System.Windows.Forms.PictureBox()
        Me.簽名檔管理_bt = New System.Windows.Forms.Button()
        Me.簽名檔管理_pb = New System.Windows.Forms.PictureBox()
        Me.員工資料表_bt = New System.Windows.Forms.Button()
        Me.員工資料表_pb = New System.Windows.Forms.PictureBox()
        Me.ID卡配置設定_bt = New System.Windows.Forms.Button()
        Me.ID卡配置設定_pb = New System.Windows.Forms.PictureBox()
        Me.車輛保養紀錄表_bt = New System.Windows.Forms.Button()
        Me.車輛保養紀錄表_pb = New System.Windows.Forms.PictureBox()
        Me.客戶資料管理_bt = New System.Windows.Forms.Button()
        Me.客戶資料管理_pb = New System.Windows.Forms.PictureBox()
        Me.銷售控制表_bt = New System.Windows.Forms.Button()
        Me.銷售控制表_pb = New System.Windows.Forms.PictureBox()
        Me.出貨單申請_bt = New System.Windows.Forms.Button()
        Me.出貨單申請_pb = New System.Windows.Forms.PictureBox()
        Me.出貨確認_bt = New System.Windows.Forms.Button()
        Me.出貨確認_pb = New System.Windows.Forms.PictureBox()
        Me.零售客戶記錄表_bt = New System.Windows.Forms.Button()
        Me.零售客戶記錄表_pb = New System.Windows.Forms.PictureBox()
        Me.訂單管理控制表_bt = New System.Windows.Forms.Button()
        Me.訂單管理控制表_pb = New System.Windows.Forms.PictureBox()
        Me.訂單採購需求申請_bt = New System.Windows.Forms.Button()
        Me.訂單採購需求申請_pb = New System.Windows.Forms.PictureBox()
        Me.訂單出貨控制表_bt = New System.Windows.Forms.Button()
        Me.訂單出貨控制表_pb = New System.Windows.Forms.PictureBox()
        Me.維修單申請_bt = New System.Windows.Forms.Button()
        Me.維修單申請_pb = New System.Windows.Forms.PictureBox()
        Me.維修單出庫確認_bt = New System.Windows.Forms.Button()
        Me.維修單出庫確認_pb = New System.Windows.Forms.PictureBox()
        Me.銷售退貨申請_bt = New System.Windows.Forms.Button()
        Me.銷售退貨申請_pb = New System.Windows.Forms.PictureBox()
        Me.銷售退貨清單_bt = New System.Windows.Forms.Button()
        Me.銷售退貨清單_pb = New System.Windows.Forms.PictureBox()
        Me.銷售退貨確認_bt = New System.Windows.Forms.Button()
        Me.銷售退貨確認_pb = New System.Windows.Forms.PictureBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.供應商資料管理_bt = New System.Windows.Forms.Button()
        Me.供應商資料管理_pb = New System.Windows.Forms.PictureBox()
        Me.採購控制表_bt = New System.Windows.Forms.Button()
        Me.採購控制表_pb = New System.Windows.Forms.PictureBox()
        Me.採購單申請_bt = New System.Windows.Forms.Button()
        Me.採購單申請_pb = New System.Windows.Forms.PictureBox()
        Me.採購需求申請_bt = New System.Windows.Forms.Button()
        Me.採購需求申請_pb = New System.Windows.Forms.PictureBox()
        Me.採購退貨申請_bt = New System.Windows.Forms.Button()
        Me.採購退貨申請_pb = New System.Windows.Forms.PictureBox()
        Me.採購退貨清單_bt = New System.Windows.Forms.Button()
        Me.採購退貨清單_pb = New System.Windows.Forms.PictureBox()
        Me.採購退貨審核_bt = New System.Windows.Forms.Button()
        Me.採購退貨審核_pb = New System.Windows.Forms.PictureBox()
        Me.倉儲控制表_bt = New System.Windows.Forms.Button()
        Me.倉儲控制表_pb = New System.Windows.Forms.PictureBox()
        Me.倉儲入庫驗收_bt = New System.Windows.Forms.Button()
        Me.倉儲入庫驗收_pb = New System.Windows.Forms.PictureBox()
        Me.物料資料庫_bt = New System.Windows.Forms.Button()
        Me.物料資料庫_pb = New System.Windows.Forms.PictureBox()
        Me.倉儲分區控制表_bt = New System.Windows.Forms.Button()
        Me.倉儲分區控制表_pb = New System.Windows.Forms.PictureBox()
        Me.倉儲庫存清單_bt = New System.Windows.Forms.Button()
        Me.倉儲庫存清單_pb = New System.Windows.Forms.PictureBox()
        Me.盤盈盤損控制表_bt = New System.Windows.Forms.Button()
        Me.盤盈盤損控制表_pb = New System.Windows.Forms.PictureBox()
        Me.盤盈盤損審核_bt = New System.Windows.Forms.Button()
        Me.盤盈盤損審核_pb = New System.Windows.Forms.PictureBox()
        Me.生產控制表_bt = New System.Windows.Forms.Button()
        Me.生產控制表_pb = New System.Windows.Forms.PictureBox()
        Me.生產領料_bt = New System.Windows.Forms.Button()
        Me.生產領料_pb = New System.Windows.Forms.PictureBox()
        Me.完工入庫_bt = New System.Windows.Forms.Button()
        Me.完工入庫_pb = New System.Windows.Forms.PictureBox()
        Me.現金收支單申請_bt = New System.Windows.Forms.Button()
        Me.現金收支單申請_pb = New System.Windows.Forms.PictureBox()
        Me.財務收支單審核_bt = New System.Windows.Forms.Button()
        Me.財務收支單審核_pb = New System.Windows.Forms.PictureBox()
        Me.收支單一覽表_bt = New System.Windows.Forms.Button()
        Me.財務收支單一覽表_pb = New System.Windows.Forms.PictureBox()
        Me.收支單對帳表_bt = New System.Windows.Forms.Button()
        Me.收支單對帳表_pb = New System.Windows.Forms.PictureBox()
        Me.財務收支決算表_bt = New System.Windows.Forms.Button()
        Me.財務收支決算表_pb = New System.Windows.Forms.PictureBox()
        Me.營運狀態檢視表_bt = New System.Windows.Forms.Button()
        Me.營運狀態檢視表_pb = New System.Windows.Forms.PictureBox()
        Me.業務佣金計算_bt = New System.Windows.Forms.Button()
        Me.業務佣金計算_pb = New System.Windows.Forms.PictureBox()
        Me.司機佣金計算_bt = New System.Windows.Forms.Button()
        Me.司機佣金計算_pb = New System.Windows.Forms.PictureBox()
        Me.應收帳款控制表_bt = New System.Windows.Forms.Button()
        Me.應收帳款控制表_pb = New System.Windows.Forms.PictureBox()
        Me.應付賬款控制表_bt = New System.Windows.Forms.Button()
        Me.應付賬款控制表_pb = New System.Windows.Forms.PictureBox()
        Me.支票收支單申請_bt = New System.Windows.Forms.Button()
        Me.支票收支單申請_pb = New System.Windows.Forms.PictureBox()
        Me.票務控制表_bt = New System.Windows.Forms.Button()
        Me.票務控制表_pb = New System.Windows.Forms.PictureBox()
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.流程空間_p.SuspendLayout()
        Me.SuspendLayout()
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.資料庫系統管理_tsm, Me.人事系統管理_tsm, Me.總務系統管理_tsm, Me.業務系統管理_tsm, Me.採購系統管理_tsm, Me.倉儲系統管理_tsm, Me.生產系統管理_tsm, Me.財務系統管理_tsm, Me.WindowsMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1280, 24)
        Me.MenuStrip.TabIndex = 1
        Me.MenuStrip.Text = "MenuStrip"
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Text = "檔案(&F)"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "結束(&X)"
        Me.資料庫系統管理_tsm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.系統使用者管理_tsm, Me.系統通用變數管理_tsm, Me.系統編碼規則1_tsm, Me.系統執行檔版本管理_tsm, Me.ToolStripSeparator1, Me.簽名檔管理_tsm})
        Me.資料庫系統管理_tsm.Name = "資料庫系統管理_tsm"
        Me.資料庫系統管理_tsm.Text = "資料庫系統管理"
        Me.系統使用者管理_tsm.Name = "系統使用者管理_tsm"
        Me.系統使用者管理_tsm.Text = "系統使用者管理"
        Me.系統通用變數管理_tsm.Name = "系統通用變數管理_tsm"
        Me.系統通用變數管理_tsm.Text = "系統通用變數管理"
        Me.系統編碼規則1_tsm.Name = "系統編碼規則1_tsm"
        Me.系統編碼規則1_tsm.Text = "系統編碼規則1"
        Me.系統執行檔版本管理_tsm.Name = "系統執行檔版本管理_tsm"
        Me.系統執行檔版本管理_tsm.Text = "系統執行檔版本管理"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.簽名檔管理_tsm.Name = "簽名檔管理_tsm"
        Me.簽名檔管理_tsm.Text = "簽名檔管理"
        Me.人事系統管理_tsm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.員工資料表_tsm, Me.ToolStripSeparator2, Me.ID卡配置設定_tsm})
        Me.人事系統管理_tsm.Name = "人事系統管理_tsm"
        Me.人事系統管理_tsm.Text = "人事系統管理"
        Me.員工資料表_tsm.Name = "員工資料表_tsm"
        Me.員工資料表_tsm.Text = "員工資料表"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ID卡配置設定_tsm.Name = "ID卡配置設定_tsm"
        Me.ID卡配置設定_tsm.Text = "ID卡配置設定"
        Me.總務系統管理_tsm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.車輛保養紀錄表_tsm})
        Me.總務系統管理_tsm.Name = "總務系統管理_tsm"
        Me.總務系統管理_tsm.Text = "總務系統管理"
        Me.車輛保養紀錄表_tsm.Name = "車輛保養紀錄表_tsm"
        Me.車輛保養紀錄表_tsm.Text = "車輛保養紀錄表"
        Me.業務系統管理_tsm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.客戶資料管理_tsm, Me.ToolStripSeparator3, Me.銷售控制表_tsm, Me.出貨單申請_tsm, Me.出貨確認_tsm, Me.ToolStripSeparator4, Me.訂單管理控制表_tsm, Me.訂單採購需求申請_tsm, Me.訂單出貨控制表_tsm, Me.ToolStripSeparator5, Me.零售客戶記錄表_tsm, Me.ToolStripSeparator6, Me.維修單申請_tsm, Me.維修單出庫確認_tsm, Me.ToolStripSeparator7, Me.銷售退貨申請_tsm, Me.銷售退貨清單_tsm, Me.銷售退貨確認_tsm})
        Me.業務系統管理_tsm.Name = "業務系統管理_tsm"
        Me.業務系統管理_tsm.Text = "業務系統管理"
        Me.客戶資料管理_tsm.Name = "客戶資料管理_tsm"
        Me.客戶資料管理_tsm.Text = "客戶資料管理"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.銷售控制表_tsm.Name = "銷售控制表_tsm"
        Me.銷售控制表_tsm.Text = "銷售控制表"
        Me.出貨單申請_tsm.Name = "出貨單申請_tsm"
        Me.出貨單申請_tsm.Text = "出貨單申請"
        Me.出貨確認_tsm.Name = "出貨確認_tsm"
        Me.出貨確認_tsm.Text = "出貨確認"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.訂單管理控制表_tsm.Name = "訂單管理控制表_tsm"
        Me.訂單管理控制表_tsm.Text = "訂單管理控制表"
        Me.訂單採購需求申請_tsm.Name = "訂單採購需求申請_tsm"
        Me.訂單採購需求申請_tsm.Text = "訂單採購需求申請"
        Me.訂單出貨控制表_tsm.Name = "訂單出貨控制表_tsm"
        Me.訂單出貨控制表_tsm.Text = "訂單出貨控制表"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.零售客戶記錄表_tsm.Name = "零售客戶記錄表_tsm"
        Me.零售客戶記錄表_tsm.Text = "零售客戶記錄表"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.維修單申請_tsm.Name = "維修單申請_tsm"
        Me.維修單申請_tsm.Text = "維修單申請"
        Me.維修單出庫確認_tsm.Name = "維修單出庫確認_tsm"
        Me.維修單出庫確認_tsm.Text = "維修單出庫確認"
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.銷售退貨申請_tsm.Name = "銷售退貨申請_tsm"
        Me.銷售退貨申請_tsm.Text = "銷售退貨申請"
        Me.銷售退貨清單_tsm.Name = "銷售退貨清單_tsm"
        Me.銷售退貨清單_tsm.Text = "銷售退貨清單"
        Me.銷售退貨確認_tsm.Name = "銷售退貨確認_tsm"
        Me.銷售退貨確認_tsm.Text = "銷售退貨確認"
        Me.採購系統管理_tsm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.供應商資料管理_tsm, Me.ToolStripSeparator8, Me.採購控制表_tsm, Me.ToolStripSeparator9, Me.採購單申請_tsm, Me.採購需求申請_tsm, Me.ToolStripSeparator10, Me.採購退貨申請_tsm, Me.採購退貨清單_tsm, Me.採購退貨審核_tsm})
        Me.採購系統管理_tsm.Name = "採購系統管理_tsm"
        Me.採購系統管理_tsm.Text = "採購系統管理"
        Me.供應商資料管理_tsm.Name = "供應商資料管理_tsm"
        Me.供應商資料管理_tsm.Text = "供應商資料管理"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.採購控制表_tsm.Name = "採購控制表_tsm"
        Me.採購控制表_tsm.Text = "採購控制表"
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.採購單申請_tsm.Name = "採購單申請_tsm"
        Me.採購單申請_tsm.Text = "採購單申請"
        Me.採購需求申請_tsm.Name = "採購需求申請_tsm"
        Me.採購需求申請_tsm.Text = "採購需求申請"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.採購退貨申請_tsm.Name = "採購退貨申請_tsm"
        Me.採購退貨申請_tsm.Text = "採購退貨申請"
        Me.採購退貨清單_tsm.Name = "採購退貨清單_tsm"
        Me.採購退貨清單_tsm.Text = "採購退貨清單"
        Me.採購退貨審核_tsm.Name = "採購退貨審核_tsm"
        Me.採購退貨審核_tsm.Text = "採購退貨審核"
        Me.倉儲系統管理_tsm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.倉儲控制表_tsm, Me.ToolStripSeparator11, Me.倉儲入庫驗收_tsm, Me.ToolStripSeparator12, Me.物料資料庫_tsm, Me.倉儲分區控制表_tsm, Me.倉儲庫存清單_tsm, Me.ToolStripSeparator13, Me.盤盈盤損控制表_tsm, Me.盤盈盤損審核_tsm})
        Me.倉儲系統管理_tsm.Name = "倉儲系統管理_tsm"
        Me.倉儲系統管理_tsm.Text = "倉儲系統管理"
        Me.倉儲控制表_tsm.Name = "倉儲控制表_tsm"
        Me.倉儲控制表_tsm.Text = "倉儲控制表"
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.倉儲入庫驗收_tsm.Name = "倉儲入庫驗收_tsm"
        Me.倉儲入庫驗收_tsm.Text = "倉儲入庫驗收"
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.物料資料庫_tsm.Name = "物料資料庫_tsm"
        Me.物料資料庫_tsm.Text = "物料資料庫"
        Me.倉儲分區控制表_tsm.Name = "倉儲分區控制表_tsm"
        Me.倉儲分區控制表_tsm.Text = "倉儲分區控制表"
        Me.倉儲庫存清單_tsm.Name = "倉儲庫存清單_tsm"
        Me.倉儲庫存清單_tsm.Text = "倉儲庫存清單"
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.盤盈盤損控制表_tsm.Name = "盤盈盤損控制表_tsm"
        Me.盤盈盤損控制表_tsm.Text = "盤盈盤損控制表"
        Me.盤盈盤損審核_tsm.Name = "盤盈盤損審核_tsm"
        Me.盤盈盤損審核_tsm.Text = "盤盈盤損審核"
        Me.生產系統管理_tsm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.生產控制表_tsm, Me.ToolStripSeparator14, Me.生產領料_tsm, Me.完工入庫_tsm})
        Me.生產系統管理_tsm.Name = "生產系統管理_tsm"
        Me.生產系統管理_tsm.Text = "生產系統管理"
        Me.生產控制表_tsm.Name = "生產控制表_tsm"
        Me.生產控制表_tsm.Text = "生產控制表"
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.生產領料_tsm.Name = "生產領料_tsm"
        Me.生產領料_tsm.Text = "生產領料"
        Me.完工入庫_tsm.Name = "完工入庫_tsm"
        Me.完工入庫_tsm.Text = "完工入庫"
        Me.財務系統管理_tsm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.現金收支單申請_tsm, Me.財務收支單審核_tsm, Me.ToolStripSeparator15, Me.收支單一覽表_tsm, Me.收支單對帳表_tsm, Me.ToolStripSeparator16, Me.財務收支決算表_tsm, Me.營運狀態檢視表_tsm, Me.ToolStripSeparator17, Me.業務佣金計算_tsm, Me.司機佣金計算_tsm, Me.ToolStripSeparator18, Me.應收帳款控制表_tsm, Me.應付賬款控制表_tsm, Me.ToolStripSeparator19, Me.支票收支單申請_tsm, Me.票務控制表_tsm})
        Me.財務系統管理_tsm.Name = "財務系統管理_tsm"
        Me.財務系統管理_tsm.Text = "財務系統管理"
        Me.現金收支單申請_tsm.Name = "現金收支單申請_tsm"
        Me.現金收支單申請_tsm.Text = "現金收支單申請"
        Me.財務收支單審核_tsm.Name = "財務收支單審核_tsm"
        Me.財務收支單審核_tsm.Text = "財務收支單審核"
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.收支單一覽表_tsm.Name = "收支單一覽表_tsm"
        Me.收支單一覽表_tsm.Text = "收支單一覽表"
        Me.收支單對帳表_tsm.Name = "收支單對帳表_tsm"
        Me.收支單對帳表_tsm.Text = "收支單對帳表"
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.財務收支決算表_tsm.Name = "財務收支決算表_tsm"
        Me.財務收支決算表_tsm.Text = "財務收支決算表"
        Me.營運狀態檢視表_tsm.Name = "營運狀態檢視表_tsm"
        Me.營運狀態檢視表_tsm.Text = "營運狀態檢視表"
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.業務佣金計算_tsm.Name = "業務佣金計算_tsm"
        Me.業務佣金計算_tsm.Text = "業務佣金計算"
        Me.司機佣金計算_tsm.Name = "司機佣金計算_tsm"
        Me.司機佣金計算_tsm.Text = "司機佣金計算"
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.應收帳款控制表_tsm.Name = "應收帳款控制表_tsm"
        Me.應收帳款控制表_tsm.Text = "應收帳款控制表"
        Me.應付賬款控制表_tsm.Name = "應付賬款控制表_tsm"
        Me.應付賬款控制表_tsm.Text = "應付賬款控制表"
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.支票收支單申請_tsm.Name = "支票收支單申請_tsm"
        Me.支票收支單申請_tsm.Text = "支票收支單申請"
        Me.票務控制表_tsm.Name = "票務控制表_tsm"
        Me.票務控制表_tsm.Text = "票務控制表"
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewWindowToolStripMenuItem, Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.CloseAllToolStripMenuItem, Me.ArrangeIconsToolStripMenuItem})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Text = "視窗(&W)"
        Me.NewWindowToolStripMenuItem.Name = "NewWindowToolStripMenuItem"
        Me.NewWindowToolStripMenuItem.Text = "新視窗(&N)"
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Text = "重疊顯示(&C)"
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Text = "垂直並排(&V)"
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Text = "水平並排(&H)"
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Text = "全部關閉(&L)"
        Me.ArrangeIconsToolStripMenuItem.Name = "ArrangeIconsToolStripMenuItem"
        Me.ArrangeIconsToolStripMenuItem.Text = "排列圖示(&A)"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 778)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1280, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Text = "就緒"
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Text = ""
        Me.ToolStripStatusLabel2.Spring = True
        Me.ToolStripProgressBar1.Maximum = 10000
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(200, 16)
        Me.流程空間_p.Controls.Add(Me.Label1)
        Me.流程空間_p.Controls.Add(Me.Label2)
        Me.流程空間_p.Controls.Add(Me.Label3)
        Me.流程空間_p.Controls.Add(Me.Label4)
        Me.流程空間_p.Controls.Add(Me.Label5)
        Me.流程空間_p.Controls.Add(Me.Label6)
        Me.流程空間_p.Controls.Add(Me.Label7)
        Me.流程空間_p.Controls.Add(Me.Label8)
        Me.流程空間_p.Controls.Add(Me.Label9)
        Me.流程空間_p.Controls.Add(Me.Label10)
        Me.流程空間_p.Controls.Add(Me.Label11)
        Me.流程空間_p.Controls.Add(Me.系統使用者管理_bt)
        Me.流程空間_p.Controls.Add(Me.系統使用者管理_pb)
        Me.流程空間_p.Controls.Add(Me.系統通用變數管理_bt)
        Me.流程空間_p.Controls.Add(Me.系統通用變數管理_pb)
        Me.流程空間_p.Controls.Add(Me.系統編碼規則1_bt)
        Me.流程空間_p.Controls.Add(Me.系統編碼規則1_pb)
        Me.流程空間_p.Controls.Add(Me.系統執行檔版本管理_bt)
        Me.流程空間_p.Controls.Add(Me.系統執行檔版本管理_pb)
        Me.流程空間_p.Controls.Add(Me.簽名檔管理_bt)
        Me.流程空間_p.Controls.Add(Me.簽名檔管理_pb)
        Me.流程空間_p.Controls.Add(Me.員工資料表_bt)
        Me.流程空間_p.Controls.Add(Me.員工資料表_pb)
        Me.流程空間_p.Controls.Add(Me.ID卡配置設定_bt)
        Me.流程空間_p.Controls.Add(Me.ID卡配置設定_pb)
        Me.流程空間_p.Controls.Add(Me.車輛保養紀錄表_bt)
        Me.流程空間_p.Controls.Add(Me.車輛保養紀錄表_pb)
        Me.流程空間_p.Controls.Add(Me.客戶資料管理_bt)
        Me.流程空間_p.Controls.Add(Me.客戶資料管理_pb)
        Me.流程空間_p.Controls.Add(Me.銷售控制表_bt)
        Me.流程空間_p.Controls.Add(Me.銷售控制表_pb)
        Me.流程空間_p.Controls.Add(Me.出貨單申請_bt)
        Me.流程空間_p.Controls.Add(Me.出貨單申請_pb)
        Me.流程空間_p.Controls.Add(Me.出貨確認_bt)
        Me.流程空間_p.Controls.Add(Me.出貨確認_pb)
        Me.流程空間_p.Controls.Add(Me.零售客戶記錄表_bt)
        Me.流程空間_p.Controls.Add(Me.零售客戶記錄表_pb)
        Me.流程空間_p.Controls.Add(Me.訂單管理控制表_bt)
        Me.流程空間_p.Controls.Add(Me.訂單管理控制表_pb)
        Me.流程空間_p.Controls.Add(Me.訂單採購需求申請_bt)
        Me.流程空間_p.Controls.Add(Me.訂單採購需求申請_pb)
        Me.流程空間_p.Controls.Add(Me.訂單出貨控制表_bt)
        Me.流程空間_p.Controls.Add(Me.訂單出貨控制表_pb)
        Me.流程空間_p.Controls.Add(Me.維修單申請_bt)
        Me.流程空間_p.Controls.Add(Me.維修單申請_pb)
        Me.流程空間_p.Controls.Add(Me.維修單出庫確認_bt)
        Me.流程空間_p.Controls.Add(Me.維修單出庫確認_pb)
        Me.流程空間_p.Controls.Add(Me.銷售退貨申請_bt)
        Me.流程空間_p.Controls.Add(Me.銷售退貨申請_pb)
        Me.流程空間_p.Controls.Add(Me.銷售退貨清單_bt)
        Me.流程空間_p.Controls.Add(Me.銷售退貨清單_pb)
        Me.流程空間_p.Controls.Add(Me.銷售退貨確認_bt)
        Me.流程空間_p.Controls.Add(Me.銷售退貨確認_pb)
        Me.流程空間_p.Controls.Add(Me.Button14)
        Me.流程空間_p.Controls.Add(Me.PictureBox14)
        Me.流程空間_p.Controls.Add(Me.供應商資料管理_bt)
        Me.流程空間_p.Controls.Add(Me.供應商資料管理_pb)
        Me.流程空間_p.Controls.Add(Me.採購控制表_bt)
        Me.流程空間_p.Controls.Add(Me.採購控制表_pb)
        Me.流程空間_p.Controls.Add(Me.採購單申請_bt)
        Me.流程空間_p.Controls.Add(Me.採購單申請_pb)
        Me.流程空間_p.Controls.Add(Me.採購需求申請_bt)
        Me.流程空間_p.Controls.Add(Me.採購需求申請_pb)
        Me.流程空間_p.Controls.Add(Me.採購退貨申請_bt)
        Me.流程空間_p.Controls.Add(Me.採購退貨申請_pb)
        Me.流程空間_p.Controls.Add(Me.採購退貨清單_bt)
        Me.流程空間_p.Controls.Add(Me.採購退貨清單_pb)
        Me.流程空間_p.Controls.Add(Me.採購退貨審核_bt)
        Me.流程空間_p.Controls.Add(Me.採購退貨審核_pb)
        Me.流程空間_p.Controls.Add(Me.倉儲控制表_bt)
        Me.流程空間_p.Controls.Add(Me.倉儲控制表_pb)
        Me.流程空間_p.Controls.Add(Me.倉儲入庫驗收_bt)
        Me.流程空間_p.Controls.Add(Me.倉儲入庫驗收_pb)
        Me.流程空間_p.Controls.Add(Me.物料資料庫_bt)
        Me.流程空間_p.Controls.Add(Me.物料資料庫_pb)
        Me.流程空間_p.Controls.Add(Me.倉儲分區控制表_bt)
        Me.流程空間_p.Controls.Add(Me.倉儲分區控制表_pb)
        Me.流程空間_p.Controls.Add(Me.倉儲庫存清單_bt)
        Me.流程空間_p.Controls.Add(Me.倉儲庫存清單_pb)
        Me.流程空間_p.Controls.Add(Me.盤盈盤損控制表_bt)
        Me.流程空間_p.Controls.Add(Me.盤盈盤損控制表_pb)
        Me.流程空間_p.Controls.Add(Me.盤盈盤損審核_bt)
        Me.流程空間_p.Controls.Add(Me.盤盈盤損審核_pb)
        Me.流程空間_p.Controls.Add(Me.生產控制表_bt)
        Me.流程空間_p.Controls.Add(Me.生產控制表_pb)
        Me.流程空間_p.Controls.Add(Me.生產領料_bt)
        Me.流程空間_p.Controls.Add(Me.生產領料_pb)
        Me.流程空間_p.Controls.Add(Me.完工入庫_bt)
        Me.流程空間_p.Controls.Add(Me.完工入庫_pb)
        Me.流程空間_p.Controls.Add(Me.現金收支單申請_bt)
        Me.流程空間_p.Controls.Add(Me.現金收支單申請_pb)
        Me.流程空間_p.Controls.Add(Me.財務收支單審核_bt)
        Me.流程空間_p.Controls.Add(Me.財務收支單審核_pb)
        Me.流程空間_p.Controls.Add(Me.收支單一覽表_bt)
        Me.流程空間_p.Controls.Add(Me.財務收支單一覽表_pb)
        Me.流程空間_p.Controls.Add(Me.收支單對帳表_bt)
        Me.流程空間_p.Controls.Add(Me.收支單對帳表_pb)
        Me.流程空間_p.Controls.Add(Me.財務收支決算表_bt)
        Me.流程空間_p.Controls.Add(Me.財務收支決算表_pb)
        Me.流程空間_p.Controls.Add(Me.營運狀態檢視表_bt)
        Me.流程空間_p.Controls.Add(Me.營運狀態檢視表_pb)
        Me.流程空間_p.Controls.Add(Me.業務佣金計算_bt)
        Me.流程空間_p.Controls.Add(Me.業務佣金計算_pb)
        Me.流程空間_p.Controls.Add(Me.司機佣金計算_bt)
        Me.流程空間_p.Controls.Add(Me.司機佣金計算_pb)
        Me.流程空間_p.Controls.Add(Me.應收帳款控制表_bt)
        Me.流程空間_p.Controls.Add(Me.應收帳款控制表_pb)
        Me.流程空間_p.Controls.Add(Me.應付賬款控制表_bt)
        Me.流程空間_p.Controls.Add(Me.應付賬款控制表_pb)
        Me.流程空間_p.Controls.Add(Me.支票收支單申請_bt)
        Me.流程空間_p.Controls.Add(Me.支票收支單申請_pb)
        Me.流程空間_p.Controls.Add(Me.票務控制表_bt)
        Me.流程空間_p.Controls.Add(Me.票務控制表_pb)
        Me.流程空間_p.Controls.Add(Me.公司名稱_cb)
        Me.流程空間_p.Dock = System.Windows.Forms.DockStyle.Fill
        Me.流程空間_p.Location = New System.Drawing.Point(0, 24)
        Me.流程空間_p.Name = "流程空間_p"
        Me.流程空間_p.Size = New System.Drawing.Size(1280, 754)
        Me.流程空間_p.TabIndex = 0
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft JhengHei", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(12, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(172, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "資料庫系統管理"
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft JhengHei", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(12, 274)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(172, 24)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "人事系統管理"
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft JhengHei", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(12, 390)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(172, 24)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "總務系統管理"
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft JhengHei", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(192, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(172, 24)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "業務系統管理"
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft JhengHei", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(192, 274)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(172, 24)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "訂單管理"
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft JhengHei", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(372, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(172, 24)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "維修與退貨"
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft JhengHei", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(552, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(172, 24)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "採購系統管理"
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft JhengHei", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(732, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(172, 24)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "倉儲系統管理"
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft JhengHei", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(732, 350)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(172, 24)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "生產系統管理"
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft JhengHei", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(912, 44)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(172, 24)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "財務系統管理"
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft JhengHei", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(1092, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(172, 24)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "帳款與票據"
        Me.系統使用者管理_bt.Location = New System.Drawing.Point(44, 72)
        Me.系統使用者管理_bt.Name = "系統使用者管理_bt"
        Me.系統使用者管理_bt.Size = New System.Drawing.Size(140, 32)
        Me.系統使用者管理_bt.TabIndex = 11
        Me.系統使用者管理_bt.Text = "系統使用者管理"
        Me.系統使用者管理_pb.BackColor = System.Drawing.Color.Transparent
        Me.系統使用者管理_pb.Location = New System.Drawing.Point(14, 74)
        Me.系統使用者管理_pb.Name = "系統使用者管理_pb"
        Me.系統使用者管理_pb.Size = New System.Drawing.Size(28, 28)
        Me.系統通用變數管理_bt.Location = New System.Drawing.Point(44, 110)
        Me.系統通用變數管理_bt.Name = "系統通用變數管理_bt"
        Me.系統通用變數管理_bt.Size = New System.Drawing.Size(140, 32)
        Me.系統通用變數管理_bt.TabIndex = 12
        Me.系統通用變數管理_bt.Text = "系統通用變數管理"
        Me.系統通用變數管理_pb.BackColor = System.Drawing.Color.Transparent
        Me.系統通用變數管理_pb.Location = New System.Drawing.Point(14, 112)
        Me.系統通用變數管理_pb.Name = "系統通用變數管理_pb"
        Me.系統通用變數管理_pb.Size = New System.Drawing.Size(28, 28)
        Me.系統編碼規則1_bt.Location = New System.Drawing.Point(44, 148)
        Me.系統編碼規則1_bt.Name = "系統編碼規則1_bt"
        Me.系統編碼規則1_bt.Size = New System.Drawing.Size(140, 32)
        Me.系統編碼規則1_bt.TabIndex = 13
        Me.系統編碼規則1_bt.Text = "系統編碼規則1"
        Me.系統編碼規則1_pb.BackColor = System.Drawing.Color.Transparent
        Me.系統編碼規則1_pb.Location = New System.Drawing.Point(14, 150)
        Me.系統編碼規則1_pb.Name = "系統編碼規則1_pb"
        Me.系統編碼規則1_pb.Size = New System.Drawing.Size(28, 28)
        Me.系統執行檔版本管理_bt.Location = New System.Drawing.Point(44, 186)
        Me.系統執行檔版本管理_bt.Name = "系統執行檔版本管理_bt"
        Me.系統執行檔版本管理_bt.Size = New System.Drawing.Size(140, 32)
        Me.系統執行檔版本管理_bt.TabIndex = 14
        Me.系統執行檔版本管理_bt.Text = "系統執行檔版本管理"
        Me.系統執行檔版本管理_pb.BackColor = System.Drawing.Color.Transparent
        Me.系統執行檔版本管理_pb.Location = New System.Drawing.Point(14, 188)
        Me.系統執行檔版本管理_pb.Name = "系統執行檔版本管理_pb"
        Me.系統執行檔版本管理_pb.Size = New System.Drawing.Size(28, 28)
        Me.簽名檔管理_bt.Location = New System.Drawing.Point(44, 224)
        Me.簽名檔管理_bt.Name = "簽名檔管理_bt"
        Me.簽名檔管理_bt.Size = New System.Drawing.Size(140, 32)
        Me.簽名檔管理_bt.TabIndex = 15
        Me.簽名檔管理_bt.Text = "簽名檔管理"
        Me.簽名檔管理_pb.BackColor = System.Drawing.Color.Transparent
        Me.簽名檔管理_pb.Location = New System.Drawing.Point(14, 226)
        Me.簽名檔管理_pb.Name = "簽名檔管理_pb"
        Me.簽名檔管理_pb.Size = New System.Drawing.Size(28, 28)
        Me.員工資料表_bt.Location = New System.Drawing.Point(44, 302)
        Me.員工資料表_bt.Name = "員工資料表_bt"
        Me.員工資料表_bt.Size = New System.Drawing.Size(140, 32)
        Me.員工資料表_bt.TabIndex = 16
        Me.員工資料表_bt.Text = "員工資料表"
        Me.員工資料表_pb.BackColor = System.Drawing.Color.Transparent
        Me.員工資料表_pb.Location = New System.Drawing.Point(14, 304)
        Me.員工資料表_pb.Name = "員工資料表_pb"
        Me.員工資料表_pb.Size = New System.Drawing.Size(28, 28)
        Me.ID卡配置設定_bt.Location = New System.Drawing.Point(44, 340)
        Me.ID卡配置設定_bt.Name = "ID卡配置設定_bt"
        Me.ID卡配置設定_bt.Size = New System.Drawing.Size(140, 32)
        Me.ID卡配置設定_bt.TabIndex = 17
        Me.ID卡配置設定_bt.Text = "ID卡配置設定"
        Me.ID卡配置設定_pb.BackColor = System.Drawing.Color.Transparent
        Me.ID卡配置設定_pb.Location = New System.Drawing.Point(14, 342)
        Me.ID卡配置設定_pb.Name = "ID卡配置設定_pb"
        Me.ID卡配置設定_pb.Size = New System.Drawing.Size(28, 28)
        Me.車輛保養紀錄表_bt.Location = New System.Drawing.Point(44, 418)
        Me.車輛保養紀錄表_bt.Name = "車輛保養紀錄表_bt"
        Me.車輛保養紀錄表_bt.Size = New System.Drawing.Size(140, 32)
        Me.車輛保養紀錄表_bt.TabIndex = 18
        Me.車輛保養紀錄表_bt.Text = "車輛保養紀錄表"
        Me.車輛保養紀錄表_pb.BackColor = System.Drawing.Color.Transparent
        Me.車輛保養紀錄表_pb.Location = New System.Drawing.Point(14, 420)
        Me.車輛保養紀錄表_pb.Name = "車輛保養紀錄表_pb"
        Me.車輛保養紀錄表_pb.Size = New System.Drawing.Size(28, 28)
        Me.客戶資料管理_bt.Location = New System.Drawing.Point(224, 72)
        Me.客戶資料管理_bt.Name = "客戶資料管理_bt"
        Me.客戶資料管理_bt.Size = New System.Drawing.Size(140, 32)
        Me.客戶資料管理_bt.TabIndex = 19
        Me.客戶資料管理_bt.Text = "客戶資料管理"
        Me.客戶資料管理_pb.BackColor = System.Drawing.Color.Transparent
        Me.客戶資料管理_pb.Location = New System.Drawing.Point(194, 74)
        Me.客戶資料管理_pb.Name = "客戶資料管理_pb"
        Me.客戶資料管理_pb.Size = New System.Drawing.Size(28, 28)
        Me.銷售控制表_bt.Location = New System.Drawing.Point(224, 110)
        Me.銷售控制表_bt.Name = "銷售控制表_bt"
        Me.銷售控制表_bt.Size = New System.Drawing.Size(140, 32)
        Me.銷售控制表_bt.TabIndex = 20
        Me.銷售控制表_bt.Text = "銷售控制表"
        Me.銷售控制表_pb.BackColor = System.Drawing.Color.Transparent
        Me.銷售控制表_pb.Location = New System.Drawing.Point(194, 112)
        Me.銷售控制表_pb.Name = "銷售控制表_pb"
        Me.銷售控制表_pb.Size = New System.Drawing.Size(28, 28)
        Me.出貨單申請_bt.Location = New System.Drawing.Point(224, 148)
        Me.出貨單申請_bt.Name = "出貨單申請_bt"
        Me.出貨單申請_bt.Size = New System.Drawing.Size(140, 32)
        Me.出貨單申請_bt.TabIndex = 21
        Me.出貨單申請_bt.Text = "出貨單申請"
        Me.出貨單申請_pb.BackColor = System.Drawing.Color.Transparent
        Me.出貨單申請_pb.Location = New System.Drawing.Point(194, 150)
        Me.出貨單申請_pb.Name = "出貨單申請_pb"
        Me.出貨單申請_pb.Size = New System.Drawing.Size(28, 28)
        Me.出貨確認_bt.Location = New System.Drawing.Point(224, 186)
        Me.出貨確認_bt.Name = "出貨確認_bt"
        Me.出貨確認_bt.Size = New System.Drawing.Size(140, 32)
        Me.出貨確認_bt.TabIndex = 22
        Me.出貨確認_bt.Text = "出貨確認"
        Me.出貨確認_pb.BackColor = System.Drawing.Color.Transparent
        Me.出貨確認_pb.Location = New System.Drawing.Point(194, 188)
        Me.出貨確認_pb.Name = "出貨確認_pb"
        Me.出貨確認_pb.Size = New System.Drawing.Size(28, 28)
        Me.零售客戶記錄表_bt.Location = New System.Drawing.Point(224, 224)
        Me.零售客戶記錄表_bt.Name = "零售客戶記錄表_bt"
        Me.零售客戶記錄表_bt.Size = New System.Drawing.Size(140, 32)
        Me.零售客戶記錄表_bt.TabIndex = 23
        Me.零售客戶記錄表_bt.Text = "零售客戶記錄表"
        Me.零售客戶記錄表_pb.BackColor = System.Drawing.Color.Transparent
        Me.零售客戶記錄表_pb.Location = New System.Drawing.Point(194, 226)
        Me.零售客戶記錄表_pb.Name = "零售客戶記錄表_pb"
        Me.零售客戶記錄表_pb.Size = New System.Drawing.Size(28, 28)
        Me.訂單管理控制表_bt.Location = New System.Drawing.Point(224, 302)
        Me.訂單管理控制表_bt.Name = "訂單管理控制表_bt"
        Me.訂單管理控制表_bt.Size = New System.Drawing.Size(140, 32)
        Me.訂單管理控制表_bt.TabIndex = 24
        Me.訂單管理控制表_bt.Text = "訂單管理控制表"
        Me.訂單管理控制表_pb.BackColor = System.Drawing.Color.Transparent
        Me.訂單管理控制表_pb.Location = New System.Drawing.Point(194, 304)
        Me.訂單管理控制表_pb.Name = "訂單管理控制表_pb"
        Me.訂單管理控制表_pb.Size = New System.Drawing.Size(28, 28)
        Me.訂單採購需求申請_bt.Location = New System.Drawing.Point(224, 340)
        Me.訂單採購需求申請_bt.Name = "訂單採購需求申請_bt"
        Me.訂單採購需求申請_bt.Size = New System.Drawing.Size(140, 32)
        Me.訂單採購需求申請_bt.TabIndex = 25
        Me.訂單採購需求申請_bt.Text = "訂單採購需求申請"
        Me.訂單採購需求申請_pb.BackColor = System.Drawing.Color.Transparent
        Me.訂單採購需求申請_pb.Location = New System.Drawing.Point(194, 342)
        Me.訂單採購需求申請_pb.Name = "訂單採購需求申請_pb"
        Me.訂單採購需求申請_pb.Size = New System.Drawing.Size(28, 28)
        Me.訂單出貨控制表_bt.Location = New System.Drawing.Point(224, 378)
        Me.訂單出貨控制表_bt.Name = "訂單出貨控制表_bt"
        Me.訂單出貨控制表_bt.Size = New System.Drawing.Size(140, 32)
        Me.訂單出貨控制表_bt.TabIndex = 26
        Me.訂單出貨控制表_bt.Text = "訂單出貨控制表"
        Me.訂單出貨控制表_pb.BackColor = System.Drawing.Color.Transparent
        Me.訂單出貨控制表_pb.Location = New System.Drawing.Point(194, 380)
        Me.訂單出貨控制表_pb.Name = "訂單出貨控制表_pb"
        Me.訂單出貨控制表_pb.Size = New System.Drawing.Size(28, 28)
        Me.維修單申請_bt.Location = New System.Drawing.Point(404, 72)
        Me.維修單申請_bt.Name = "維修單申請_bt"
        Me.維修單申請_bt.Size = New System.Drawing.Size(140, 32)
        Me.維修單申請_bt.TabIndex = 27
        Me.維修單申請_bt.Text = "維修單申請"
        Me.維修單申請_pb.BackColor = System.Drawing.Color.Transparent
        Me.維修單申請_pb.Location = New System.Drawing.Point(374, 74)
        Me.維修單申請_pb.Name = "維修單申請_pb"
        Me.維修單申請_pb.Size = New System.Drawing.Size(28, 28)
        Me.維修單出庫確認_bt.Location = New System.Drawing.Point(404, 110)
        Me.維修單出庫確認_bt.Name = "維修單出庫確認_bt"
        Me.維修單出庫確認_bt.Size = New System.Drawing.Size(140, 32)
        Me.維修單出庫確認_bt.TabIndex = 28
        Me.維修單出庫確認_bt.Text = "維修單出庫確認"
        Me.維修單出庫確認_pb.BackColor = System.Drawing.Color.Transparent
        Me.維修單出庫確認_pb.Location = New System.Drawing.Point(374, 112)
        Me.維修單出庫確認_pb.Name = "維修單出庫確認_pb"
        Me.維修單出庫確認_pb.Size = New System.Drawing.Size(28, 28)
        Me.銷售退貨申請_bt.Location = New System.Drawing.Point(404, 148)
        Me.銷售退貨申請_bt.Name = "銷售退貨申請_bt"
        Me.銷售退貨申請_bt.Size = New System.Drawing.Size(140, 32)
        Me.銷售退貨申請_bt.TabIndex = 29
        Me.銷售退貨申請_bt.Text = "銷售退貨申請"
        Me.銷售退貨申請_pb.BackColor = System.Drawing.Color.Transparent
        Me.銷售退貨申請_pb.Location = New System.Drawing.Point(374, 150)
        Me.銷售退貨申請_pb.Name = "銷售退貨申請_pb"
        Me.銷售退貨申請_pb.Size = New System.Drawing.Size(28, 28)
        Me.銷售退貨清單_bt.Location = New System.Drawing.Point(404, 186)
        Me.銷售退貨清單_bt.Name = "銷售退貨清單_bt"
        Me.銷售退貨清單_bt.Size = New System.Drawing.Size(140, 32)
        Me.銷售退貨清單_bt.TabIndex = 30
        Me.銷售退貨清單_bt.Text = "銷售退貨清單"
        Me.銷售退貨清單_pb.BackColor = System.Drawing.Color.Transparent
        Me.銷售退貨清單_pb.Location = New System.Drawing.Point(374, 188)
        Me.銷售退貨清單_pb.Name = "銷售退貨清單_pb"
        Me.銷售退貨清單_pb.Size = New System.Drawing.Size(28, 28)
        Me.銷售退貨確認_bt.Location = New System.Drawing.Point(404, 224)
        Me.銷售退貨確認_bt.Name = "銷售退貨確認_bt"
        Me.銷售退貨確認_bt.Size = New System.Drawing.Size(140, 32)
        Me.銷售退貨確認_bt.TabIndex = 31
        Me.銷售退貨確認_bt.Text = "銷售退貨確認"
        Me.銷售退貨確認_pb.BackColor = System.Drawing.Color.Transparent
        Me.銷售退貨確認_pb.Location = New System.Drawing.Point(374, 226)
        Me.銷售退貨確認_pb.Name = "銷售退貨確認_pb"
        Me.銷售退貨確認_pb.Size = New System.Drawing.Size(28, 28)
        Me.Button14.Location = New System.Drawing.Point(404, 262)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(140, 32)
        Me.Button14.TabIndex = 32
        Me.Button14.Text = "Button14"
        Me.Button14.Visible = False
        Me.PictureBox14.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox14.Location = New System.Drawing.Point(374, 264)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(28, 28)
        Me.PictureBox14.Visible = False
        Me.供應商資料管理_bt.Location = New System.Drawing.Point(584, 72)
        Me.供應商資料管理_bt.Name = "供應商資料管理_bt"
        Me.供應商資料管理_bt.Size = New System.Drawing.Size(140, 32)
        Me.供應商資料管理_bt.TabIndex = 33
        Me.供應商資料管理_bt.Text = "供應商資料管理"
        Me.供應商資料管理_pb.BackColor = System.Drawing.Color.Transparent
        Me.供應商資料管理_pb.Location = New System.Drawing.Point(554, 74)
        Me.供應商資料管理_pb.Name = "供應商資料管理_pb"
        Me.供應商資料管理_pb.Size = New System.Drawing.Size(28, 28)
        Me.採購控制表_bt.Location = New System.Drawing.Point(584, 110)
        Me.採購控制表_bt.Name = "採購控制表_bt"
        Me.採購控制表_bt.Size = New System.Drawing.Size(140, 32)
        Me.採購控制表_bt.TabIndex = 34
        Me.採購控制表_bt.Text = "採購控制表"
        Me.採購控制表_pb.BackColor = System.Drawing.Color.Transparent
        Me.採購控制表_pb.Location = New System.Drawing.Point(554, 112)
        Me.採購控制表_pb.Name = "採購控制表_pb"
        Me.採購控制表_pb.Size = New System.Drawing.Size(28, 28)
        Me.採購單申請_bt.Location = New System.Drawing.Point(584, 148)
        Me.採購單申請_bt.Name = "採購單申請_bt"
        Me.採購單申請_bt.Size = New System.Drawing.Size(140, 32)
        Me.採購單申請_bt.TabIndex = 35
        Me.採購單申請_bt.Text = "採購單申請"
        Me.採購單申請_pb.BackColor = System.Drawing.Color.Transparent
        Me.採購單申請_pb.Location = New System.Drawing.Point(554, 150)
        Me.採購單申請_pb.Name = "採購單申請_pb"
        Me.採購單申請_pb.Size = New System.Drawing.Size(28, 28)
        Me.採購需求申請_bt.Location = New System.Drawing.Point(584, 186)
        Me.採購需求申請_bt.Name = "採購需求申請_bt"
        Me.採購需求申請_bt.Size = New System.Drawing.Size(140, 32)
        Me.採購需求申請_bt.TabIndex = 36
        Me.採購需求申請_bt.Text = "採購需求申請"
        Me.採購需求申請_pb.BackColor = System.Drawing.Color.Transparent
        Me.採購需求申請_pb.Location = New System.Drawing.Point(554, 188)
        Me.採購需求申請_pb.Name = "採購需求申請_pb"
        Me.採購需求申請_pb.Size = New System.Drawing.Size(28, 28)
        Me.採購退貨申請_bt.Location = New System.Drawing.Point(584, 224)
        Me.採購退貨申請_bt.Name = "採購退貨申請_bt"
        Me.採購退貨申請_bt.Size = New System.Drawing.Size(140, 32)
        Me.採購退貨申請_bt.TabIndex = 37
        Me.採購退貨申請_bt.Text = "採購退貨申請"
        Me.採購退貨申請_pb.BackColor = System.Drawing.Color.Transparent
        Me.採購退貨申請_pb.Location = New System.Drawing.Point(554, 226)
        Me.採購退貨申請_pb.Name = "採購退貨申請_pb"
        Me.採購退貨申請_pb.Size = New System.Drawing.Size(28, 28)
        Me.採購退貨清單_bt.Location = New System.Drawing.Point(584, 262)
        Me.採購退貨清單_bt.Name = "採購退貨清單_bt"
        Me.採購退貨清單_bt.Size = New System.Drawing.Size(140, 32)
        Me.採購退貨清單_bt.TabIndex = 38
        Me.採購退貨清單_bt.Text = "採購退貨清單"
        Me.採購退貨清單_pb.BackColor = System.Drawing.Color.Transparent
        Me.採購退貨清單_pb.Location = New System.Drawing.Point(554, 264)
        Me.採購退貨清單_pb.Name = "採購退貨清單_pb"
        Me.採購退貨清單_pb.Size = New System.Drawing.Size(28, 28)
        Me.採購退貨審核_bt.Location = New System.Drawing.Point(584, 300)
        Me.採購退貨審核_bt.Name = "採購退貨審核_bt"
        Me.採購退貨審核_bt.Size = New System.Drawing.Size(140, 32)
        Me.採購退貨審核_bt.TabIndex = 39
        Me.採購退貨審核_bt.Text = "採購退貨審核"
        Me.採購退貨審核_pb.BackColor = System.Drawing.Color.Transparent
        Me.採購退貨審核_pb.Location = New System.Drawing.Point(554, 302)
        Me.採購退貨審核_pb.Name = "採購退貨審核_pb"
        Me.採購退貨審核_pb.Size = New System.Drawing.Size(28, 28)
        Me.倉儲控制表_bt.Location = New System.Drawing.Point(764, 72)
        Me.倉儲控制表_bt.Name = "倉儲控制表_bt"
        Me.倉儲控制表_bt.Size = New System.Drawing.Size(140, 32)
        Me.倉儲控制表_bt.TabIndex = 40
        Me.倉儲控制表_bt.Text = "倉儲控制表"
        Me.倉儲控制表_pb.BackColor = System.Drawing.Color.Transparent
        Me.倉儲控制表_pb.Location = New System.Drawing.Point(734, 74)
        Me.倉儲控制表_pb.Name = "倉儲控制表_pb"
        Me.倉儲控制表_pb.Size = New System.Drawing.Size(28, 28)
        Me.倉儲入庫驗收_bt.Location = New System.Drawing.Point(764, 110)
        Me.倉儲入庫驗收_bt.Name = "倉儲入庫驗收_bt"
        Me.倉儲入庫驗收_bt.Size = New System.Drawing.Size(140, 32)
        Me.倉儲入庫驗收_bt.TabIndex = 41
        Me.倉儲入庫驗收_bt.Text = "倉儲入庫驗收"
        Me.倉儲入庫驗收_pb.BackColor = System.Drawing.Color.Transparent
        Me.倉儲入庫驗收_pb.Location = New System.Drawing.Point(734, 112)
        Me.倉儲入庫驗收_pb.Name = "倉儲入庫驗收_pb"
        Me.倉儲入庫驗收_pb.Size = New System.Drawing.Size(28, 28)
        Me.物料資料庫_bt.Location = New System.Drawing.Point(764, 148)
        Me.物料資料庫_bt.Name = "物料資料庫_bt"
        Me.物料資料庫_bt.Size = New System.Drawing.Size(140, 32)
        Me.物料資料庫_bt.TabIndex = 42
        Me.物料資料庫_bt.Text = "物料資料庫"
        Me.物料資料庫_pb.BackColor = System.Drawing.Color.Transparent
        Me.物料資料庫_pb.Location = New System.Drawing.Point(734, 150)
        Me.物料資料庫_pb.Name = "物料資料庫_pb"
        Me.物料資料庫_pb.Size = New System.Drawing.Size(28, 28)
        Me.倉儲分區控制表_bt.Location = New System.Drawing.Point(764, 186)
        Me.倉儲分區控制表_bt.Name = "倉儲分區控制表_bt"
        Me.倉儲分區控制表_bt.Size = New System.Drawing.Size(140, 32)
        Me.倉儲分區控制表_bt.TabIndex = 43
        Me.倉儲分區控制表_bt.Text = "倉儲分區控制表"
        Me.倉儲分區控制表_pb.BackColor = System.Drawing.Color.Transparent
        Me.倉儲分區控制表_pb.Location = New System.Drawing.Point(734, 188)
        Me.倉儲分區控制表_pb.Name = "倉儲分區控制表_pb"
        Me.倉儲分區控制表_pb.Size = New System.Drawing.Size(28, 28)
        Me.倉儲庫存清單_bt.Location = New System.Drawing.Point(764, 224)
        Me.倉儲庫存清單_bt.Name = "倉儲庫存清單_bt"
        Me.倉儲庫存清單_bt.Size = New System.Drawing.Size(140, 32)
        Me.倉儲庫存清單_bt.TabIndex = 44
        Me.倉儲庫存清單_bt.Text = "倉儲庫存清單"
        Me.倉儲庫存清單_pb.BackColor = System.Drawing.Color.Transparent
        Me.倉儲庫存清單_pb.Location = New System.Drawing.Point(734, 226)
        Me.倉儲庫存清單_pb.Name = "倉儲庫存清單_pb"
        Me.倉儲庫存清單_pb.Size = New System.Drawing.Size(28, 28)
        Me.盤盈盤損控制表_bt.Location = New System.Drawing.Point(764, 262)
        Me.盤盈盤損控制表_bt.Name = "盤盈盤損控制表_bt"
        Me.盤盈盤損控制表_bt.Size = New System.Drawing.Size(140, 32)
        Me.盤盈盤損控制表_bt.TabIndex = 45
        Me.盤盈盤損控制表_bt.Text = "盤盈盤損控制表"
        Me.盤盈盤損控制表_pb.BackColor = System.Drawing.Color.Transparent
        Me.盤盈盤損控制表_pb.Location = New System.Drawing.Point(734, 264)
        Me.盤盈盤損控制表_pb.Name = "盤盈盤損控制表_pb"
        Me.盤盈盤損控制表_pb.Size = New System.Drawing.Size(28, 28)
        Me.盤盈盤損審核_bt.Location = New System.Drawing.Point(764, 300)
        Me.盤盈盤損審核_bt.Name = "盤盈盤損審核_bt"
        Me.盤盈盤損審核_bt.Size = New System.Drawing.Size(140, 32)
        Me.盤盈盤損審核_bt.TabIndex = 46
        Me.盤盈盤損審核_bt.Text = "盤盈盤損審核"
        Me.盤盈盤損審核_pb.BackColor = System.Drawing.Color.Transparent
        Me.盤盈盤損審核_pb.Location = New System.Drawing.Point(734, 302)
        Me.盤盈盤損審核_pb.Name = "盤盈盤損審核_pb"
        Me.盤盈盤損審核_pb.Size = New System.Drawing.Size(28, 28)
        Me.生產控制表_bt.Location = New System.Drawing.Point(764, 378)
        Me.生產控制表_bt.Name = "生產控制表_bt"
        Me.生產控制表_bt.Size = New System.Drawing.Size(140, 32)
        Me.生產控制表_bt.TabIndex = 47
        Me.生產控制表_bt.Text = "生產控制表"
        Me.生產控制表_pb.BackColor = System.Drawing.Color.Transparent
        Me.生產控制表_pb.Location = New System.Drawing.Point(734, 380)
        Me.生產控制表_pb.Name = "生產控制表_pb"
        Me.生產控制表_pb.Size = New System.Drawing.Size(28, 28)
        Me.生產領料_bt.Location = New System.Drawing.Point(764, 416)
        Me.生產領料_bt.Name = "生產領料_bt"
        Me.生產領料_bt.Size = New System.Drawing.Size(140, 32)
        Me.生產領料_bt.TabIndex = 48
        Me.生產領料_bt.Text = "生產領料"
        Me.生產領料_pb.BackColor = System.Drawing.Color.Transparent
        Me.生產領料_pb.Location = New System.Drawing.Point(734, 418)
        Me.生產領料_pb.Name = "生產領料_pb"
        Me.生產領料_pb.Size = New System.Drawing.Size(28, 28)
        Me.完工入庫_bt.Location = New System.Drawing.Point(764, 454)
        Me.完工入庫_bt.Name = "完工入庫_bt"
        Me.完工入庫_bt.Size = New System.Drawing.Size(140, 32)
        Me.完工入庫_bt.TabIndex = 49
        Me.完工入庫_bt.Text = "完工入庫"
        Me.完工入庫_pb.BackColor = System.Drawing.Color.Transparent
        Me.完工入庫_pb.Location = New System.Drawing.Point(734, 456)
        Me.完工入庫_pb.Name = "完工入庫_pb"
        Me.完工入庫_pb.Size = New System.Drawing.Size(28, 28)
        Me.現金收支單申請_bt.Location = New System.Drawing.Point(944, 72)
        Me.現金收支單申請_bt.Name = "現金收支單申請_bt"
        Me.現金收支單申請_bt.Size = New System.Drawing.Size(140, 32)
        Me.現金收支單申請_bt.TabIndex = 50
        Me.現金收支單申請_bt.Text = "現金收支單申請"
        Me.現金收支單申請_pb.BackColor = System.Drawing.Color.Transparent
        Me.現金收支單申請_pb.Location = New System.Drawing.Point(914, 74)
        Me.現金收支單申請_pb.Name = "現金收支單申請_pb"
        Me.現金收支單申請_pb.Size = New System.Drawing.Size(28, 28)
        Me.財務收支單審核_bt.Location = New System.Drawing.Point(944, 110)
        Me.財務收支單審核_bt.Name = "財務收支單審核_bt"
        Me.財務收支單審核_bt.Size = New System.Drawing.Size(140, 32)
        Me.財務收支單審核_bt.TabIndex = 51
        Me.財務收支單審核_bt.Text = "財務收支單審核"
        Me.財務收支單審核_pb.BackColor = System.Drawing.Color.Transparent
        Me.財務收支單審核_pb.Location = New System.Drawing.Point(914, 112)
        Me.財務收支單審核_pb.Name = "財務收支單審核_pb"
        Me.財務收支單審核_pb.Size = New System.Drawing.Size(28, 28)
        Me.收支單一覽表_bt.Location = New System.Drawing.Point(944, 148)
        Me.收支單一覽表_bt.Name = "收支單一覽表_bt"
        Me.收支單一覽表_bt.Size = New System.Drawing.Size(140, 32)
        Me.收支單一覽表_bt.TabIndex = 52
        Me.收支單一覽表_bt.Text = "收支單一覽表"
        Me.財務收支單一覽表_pb.BackColor = System.Drawing.Color.Transparent
        Me.財務收支單一覽表_pb.Location = New System.Drawing.Point(914, 150)
        Me.財務收支單一覽表_pb.Name = "財務收支單一覽表_pb"
        Me.財務收支單一覽表_pb.Size = New System.Drawing.Size(28, 28)
        Me.收支單對帳表_bt.Location = New System.Drawing.Point(944, 186)
        Me.收支單對帳表_bt.Name = "收支單對帳表_bt"
        Me.收支單對帳表_bt.Size = New System.Drawing.Size(140, 32)
        Me.收支單對帳表_bt.TabIndex = 53
        Me.收支單對帳表_bt.Text = "收支單對帳表"
        Me.收支單對帳表_pb.BackColor = System.Drawing.Color.Transparent
        Me.收支單對帳表_pb.Location = New System.Drawing.Point(914, 188)
        Me.收支單對帳表_pb.Name = "收支單對帳表_pb"
        Me.收支單對帳表_pb.Size = New System.Drawing.Size(28, 28)
        Me.財務收支決算表_bt.Location = New System.Drawing.Point(944, 224)
        Me.財務收支決算表_bt.Name = "財務收支決算表_bt"
        Me.財務收支決算表_bt.Size = New System.Drawing.Size(140, 32)
        Me.財務收支決算表_bt.TabIndex = 54
        Me.財務收支決算表_bt.Text = "財務收支決算表"
        Me.財務收支決算表_pb.BackColor = System.Drawing.Color.Transparent
        Me.財務收支決算表_pb.Location = New System.Drawing.Point(914, 226)
        Me.財務收支決算表_pb.Name = "財務收支決算表_pb"
        Me.財務收支決算表_pb.Size = New System.Drawing.Size(28, 28)
        Me.營運狀態檢視表_bt.Location = New System.Drawing.Point(944, 262)
        Me.營運狀態檢視表_bt.Name = "營運狀態檢視表_bt"
        Me.營運狀態檢視表_bt.Size = New System.Drawing.Size(140, 32)
        Me.營運狀態檢視表_bt.TabIndex = 55
        Me.營運狀態檢視表_bt.Text = "營運狀態檢視表"
        Me.營運狀態檢視表_pb.BackColor = System.Drawing.Color.Transparent
        Me.營運狀態檢視表_pb.Location = New System.Drawing.Point(914, 264)
        Me.營運狀態檢視表_pb.Name = "營運狀態檢視表_pb"
        Me.營運狀態檢視表_pb.Size = New System.Drawing.Size(28, 28)
        Me.業務佣金計算_bt.Location = New System.Drawing.Point(944, 300)
        Me.業務佣金計算_bt.Name = "業務佣金計算_bt"
        Me.業務佣金計算_bt.Size = New System.Drawing.Size(140, 32)
        Me.業務佣金計算_bt.TabIndex = 56
        Me.業務佣金計算_bt.Text = "業務佣金計算"
        Me.業務佣金計算_pb.BackColor = System.Drawing.Color.Transparent
        Me.業務佣金計算_pb.Location = New System.Drawing.Point(914, 302)
        Me.業務佣金計算_pb.Name = "業務佣金計算_pb"
        Me.業務佣金計算_pb.Size = New System.Drawing.Size(28, 28)
        Me.司機佣金計算_bt.Location = New System.Drawing.Point(944, 338)
        Me.司機佣金計算_bt.Name = "司機佣金計算_bt"
        Me.司機佣金計算_bt.Size = New System.Drawing.Size(140, 32)
        Me.司機佣金計算_bt.TabIndex = 57
        Me.司機佣金計算_bt.Text = "司機佣金計算"
        Me.司機佣金計算_pb.BackColor = System.Drawing.Color.Transparent
        Me.司機佣金計算_pb.Location = New System.Drawing.Point(914, 340)
        Me.司機佣金計算_pb.Name = "司機佣金計算_pb"
        Me.司機佣金計算_pb.Size = New System.Drawing.Size(28, 28)
        Me.應收帳款控制表_bt.Location = New System.Drawing.Point(1124, 72)
        Me.應收帳款控制表_bt.Name = "應收帳款控制表_bt"
        Me.應收帳款控制表_bt.Size = New System.Drawing.Size(140, 32)
        Me.應收帳款控制表_bt.TabIndex = 58
        Me.應收帳款控制表_bt.Text = "應收帳款控制表"
        Me.應收帳款控制表_pb.BackColor = System.Drawing.Color.Transparent
        Me.應收帳款控制表_pb.Location = New System.Drawing.Point(1094, 74)
        Me.應收帳款控制表_pb.Name = "應收帳款控制表_pb"
        Me.應收帳款控制表_pb.Size = New System.Drawing.Size(28, 28)
        Me.應付賬款控制表_bt.Location = New System.Drawing.Point(1124, 110)
        Me.應付賬款控制表_bt.Name = "應付賬款控制表_bt"
        Me.應付賬款控制表_bt.Size = New System.Drawing.Size(140, 32)
        Me.應付賬款控制表_bt.TabIndex = 59
        Me.應付賬款控制表_bt.Text = "應付賬款控制表"
        Me.應付賬款控制表_pb.BackColor = System.Drawing.Color.Transparent
        Me.應付賬款控制表_pb.Location = New System.Drawing.Point(1094, 112)
        Me.應付賬款控制表_pb.Name = "應付賬款控制表_pb"
        Me.應付賬款控制表_pb.Size = New System.Drawing.Size(28, 28)
        Me.支票收支單申請_bt.Location = New System.Drawing.Point(1124, 148)
        Me.支票收支單申請_bt.Name = "支票收支單申請_bt"
        Me.支票收支單申請_bt.Size = New System.Drawing.Size(140, 32)
        Me.支票收支單申請_bt.TabIndex = 60
        Me.支票收支單申請_bt.Text = "支票收支單申請"
        Me.支票收支單申請_pb.BackColor = System.Drawing.Color.Transparent
        Me.支票收支單申請_pb.Location = New System.Drawing.Point(1094, 150)
        Me.支票收支單申請_pb.Name = "支票收支單申請_pb"
        Me.支票收支單申請_pb.Size = New System.Drawing.Size(28, 28)
        Me.票務控制表_bt.Location = New System.Drawing.Point(1124, 186)
        Me.票務控制表_bt.Name = "票務控制表_bt"
        Me.票務控制表_bt.Size = New System.Drawing.Size(140, 32)
        Me.票務控制表_bt.TabIndex = 61
        Me.票務控制表_bt.Text = "票務控制表"
        Me.票務控制表_pb.BackColor = System.Drawing.Color.Transparent
        Me.票務控制表_pb.Location = New System.Drawing.Point(1094, 188)
        Me.票務控制表_pb.Name = "票務控制表_pb"
        Me.票務控制表_pb.Size = New System.Drawing.Size(28, 28)
        Me.公司名稱_cb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.公司名稱_cb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.公司名稱_cb.Location = New System.Drawing.Point(1048, 10)
        Me.公司名稱_cb.Name = "公司名稱_cb"
        Me.公司名稱_cb.Size = New System.Drawing.Size(220, 20)
        Me.公司名稱_cb.TabIndex = 62
        Me.ClientSize = New System.Drawing.Size(1280, 800)
        Me.Controls.Add(Me.流程空間_p)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "ZENLATO"
        Me.Text = "ZENLATO"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.流程空間_p.ResumeLayout(False)
        Me.流程空間_p.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
End Namespace
