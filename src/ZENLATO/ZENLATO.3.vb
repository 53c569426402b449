Imports System.Drawing.Imaging


Namespace ZENLATO
Partial Public Class ZENLATO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load handler. It records the designer size and location of the panel, 51 buttons, 51 picture
    ''' boxes and 11 labels. It then sets the window title, fills the company list, and enables menu
    ''' items and buttons from the user's permission flags.
    ''' </summary>
    Private Sub DaltaVia_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '定位表單內所有元件位置
        ZX1 = 流程空間_p.Size.Width
        ' ZX1/ZY1 keep the panel's size as read at Load, the reference size the stored control
        ' positions belong to. Load runs before the form is first shown, so these readings reflect
        ' the layout before the user can resize anything.
        ZY1 = 流程空間_p.Size.Height

        ' Each index from 0 to 50 ties one button to one picture box. ZX2/ZY2 and SX1/SY1 hold the
        ' button's size and location, while AX2/AY2 and XX1/XY1 hold the picture box's at the same
        ' index. Every one of these arrays needs at least 51 elements, or the assignment at index
        ' 50 throws IndexOutOfRangeException. A new control must take the same new index in both
        ' groups.
        ZX2(0) = 訂單管理控制表_bt.Size.Width
        ' Size and Location return structures by value, so every line here stores a plain number
        ' taken at this moment. Writing to these array entries later never moves or resizes a
        ' control, and moving a control later never updates them. A control changes only when some
        ' code assigns to its own Size or Location.
        ZY2(0) = 訂單管理控制表_bt.Size.Height
        ' Location is measured from the top-left of the control's parent client area, not from the
        ' form or the screen. For a control placed inside 流程空間_p, SX1 and SY1 are offsets within
        ' the panel whose size ZX1 and ZY1 recorded. For a control placed elsewhere, they are
        ' offsets within that other parent.
        SX1(0) = 訂單管理控制表_bt.Location.X
        ' As an example, take a button 120 pixels wide and 40 high whose top-left corner sits at
        ' (30, 45) in its parent. Its slot i ends up with ZX2 = 120, ZY2 = 40, SX1 = 30 and SY1 =
        ' 45. The picture box at the same slot fills AX2, AY2, XX1 and XY1 the same way.
        SY1(0) = 訂單管理控制表_bt.Location.Y

        ' A slot number comes only from the literal index written in each block, not from tab
        ' order, z-order or the designer's creation order. Moving a whole block to another place
        ' in this method changes nothing. Changing its number must be matched in the picture box
        ' block that carries the same number.
        ZX2(1) = 銷售控制表_bt.Size.Width
        ZY2(1) = 銷售控制表_bt.Size.Height
        SX1(1) = 銷售控制表_bt.Location.X
        SY1(1) = 銷售控制表_bt.Location.Y

        ' Each block only reads properties and has no side effects, so its four lines may appear
        ' in any order. What must stay the same is the index shared by all four lines. A typo in
        ' one of them splits the control's data across two slots, and no error is raised.
        ZX2(2) = 出貨單申請_bt.Size.Width
        ZY2(2) = 出貨單申請_bt.Size.Height
        SX1(2) = 出貨單申請_bt.Location.X
        ' With 51 buttons, 51 picture boxes and 11 labels, this section performs 113 × 4 = 452
        ' property reads, plus two for the panel. All of them finish before the title, the company
        ' list and the permission flags are touched.
        SY1(2) = 出貨單申請_bt.Location.Y

        ZX2(3) = 訂單出貨控制表_bt.Size.Width
        ZY2(3) = 訂單出貨控制表_bt.Size.Height
        SX1(3) = 訂單出貨控制表_bt.Location.X
        SY1(3) = 訂單出貨控制表_bt.Location.Y

        ' When two blocks write the same index, no error is raised and the later block overwrites
        ' the earlier one. For example, if this block used index 3, the values of 訂單出貨控制表_bt would
        ' be replaced, and slot 4 would keep whatever it held before Load.
        ZX2(4) = 客戶資料管理_bt.Size.Width
        ZY2(4) = 客戶資料管理_bt.Size.Height
        SX1(4) = 客戶資料管理_bt.Location.X
        SY1(4) = 客戶資料管理_bt.Location.Y

        ' Every control read here is a designer field. If one were still Nothing when Load runs,
        ' reading .Size would throw NullReferenceException at that line. Everything after it would
        ' then stay unset: the remaining slots, the title, the company list and the permission
        ' flags. Deleting a control in the designer removes its field, so this code no longer
        ' compiles until the matching blocks are removed.
        ZX2(5) = 訂單採購需求申請_bt.Size.Width
        ZY2(5) = 訂單採購需求申請_bt.Size.Height
        SX1(5) = 訂單採購需求申請_bt.Location.X
        SY1(5) = 訂單採購需求申請_bt.Location.Y

        ZX2(6) = 出貨確認_bt.Size.Width
        ZY2(6) = 出貨確認_bt.Size.Height
        SX1(6) = 出貨確認_bt.Location.X
        SY1(6) = 出貨確認_bt.Location.Y

        ZX2(7) = 銷售退貨確認_bt.Size.Width
        ZY2(7) = 銷售退貨確認_bt.Size.Height
        SX1(7) = 銷售退貨確認_bt.Location.X
        SY1(7) = 銷售退貨確認_bt.Location.Y

        ZX2(8) = 零售客戶記錄表_bt.Size.Width
        ZY2(8) = 零售客戶記錄表_bt.Size.Height
        SX1(8) = 零售客戶記錄表_bt.Location.X
        SY1(8) = 零售客戶記錄表_bt.Location.Y

        ZX2(9) = 維修單申請_bt.Size.Width
        ZY2(9) = 維修單申請_bt.Size.Height
        SX1(9) = 維修單申請_bt.Location.X
        SY1(9) = 維修單申請_bt.Location.Y

        ZX2(10) = 維修單出庫確認_bt.Size.Width
        ZY2(10) = 維修單出庫確認_bt.Size.Height
        SX1(10) = 維修單出庫確認_bt.Location.X
        SY1(10) = 維修單出庫確認_bt.Location.Y

        ZX2(11) = 銷售退貨申請_bt.Size.Width
        ZY2(11) = 銷售退貨申請_bt.Size.Height
        SX1(11) = 銷售退貨申請_bt.Location.X
        SY1(11) = 銷售退貨申請_bt.Location.Y

        ZX2(12) = 銷售退貨清單_bt.Size.Width
        ZY2(12) = 銷售退貨清單_bt.Size.Height
        SX1(12) = 銷售退貨清單_bt.Location.X
        SY1(12) = 銷售退貨清單_bt.Location.Y

        ' Index 13 holds Button14, and PictureBox14 takes the same index further down. This keeps
        ' the arrays in step even though these two controls lack descriptive names.
        ZX2(13) = Button14.Size.Width
        ' Button14's slot follows the same number-minus-one rule the labels use, 14 − 1 = 13. No
        ' other button in this list carries a number in its name.
        ZY2(13) = Button14.Size.Height
        SX1(13) = Button14.Location.X
        SY1(13) = Button14.Location.Y

        ZX2(14) = 倉儲控制表_bt.Size.Width
        ZY2(14) = 倉儲控制表_bt.Size.Height
        SX1(14) = 倉儲控制表_bt.Location.X
        SY1(14) = 倉儲控制表_bt.Location.Y

        ZX2(15) = 物料資料庫_bt.Size.Width
        ZY2(15) = 物料資料庫_bt.Size.Height
        SX1(15) = 物料資料庫_bt.Location.X
        SY1(15) = 物料資料庫_bt.Location.Y

        ZX2(16) = 倉儲分區控制表_bt.Size.Width
        ZY2(16) = 倉儲分區控制表_bt.Size.Height
        SX1(16) = 倉儲分區控制表_bt.Location.X
        SY1(16) = 倉儲分區控制表_bt.Location.Y

        ZX2(17) = 倉儲庫存清單_bt.Size.Width
        ZY2(17) = 倉儲庫存清單_bt.Size.Height
        SX1(17) = 倉儲庫存清單_bt.Location.X
        SY1(17) = 倉儲庫存清單_bt.Location.Y

        ZX2(18) = 盤盈盤損控制表_bt.Size.Width
        ZY2(18) = 盤盈盤損控制表_bt.Size.Height
        SX1(18) = 盤盈盤損控制表_bt.Location.X
        SY1(18) = 盤盈盤損控制表_bt.Location.Y

        ZX2(19) = 倉儲入庫驗收_bt.Size.Width
        ZY2(19) = 倉儲入庫驗收_bt.Size.Height
        SX1(19) = 倉儲入庫驗收_bt.Location.X
        SY1(19) = 倉儲入庫驗收_bt.Location.Y

        ZX2(20) = 採購退貨審核_bt.Size.Width
        ZY2(20) = 採購退貨審核_bt.Size.Height
        SX1(20) = 採購退貨審核_bt.Location.X
        SY1(20) = 採購退貨審核_bt.Location.Y

        ZX2(21) = 採購退貨清單_bt.Size.Width
        ZY2(21) = 採購退貨清單_bt.Size.Height
        SX1(21) = 採購退貨清單_bt.Location.X
        SY1(21) = 採購退貨清單_bt.Location.Y

        ZX2(22) = 採購需求申請_bt.Size.Width
        ZY2(22) = 採購需求申請_bt.Size.Height
        SX1(22) = 採購需求申請_bt.Location.X
        SY1(22) = 採購需求申請_bt.Location.Y

        ZX2(23) = 供應商資料管理_bt.Size.Width
        ZY2(23) = 供應商資料管理_bt.Size.Height
        SX1(23) = 供應商資料管理_bt.Location.X
        SY1(23) = 供應商資料管理_bt.Location.Y

        ZX2(24) = 採購控制表_bt.Size.Width
        ZY2(24) = 採購控制表_bt.Size.Height
        SX1(24) = 採購控制表_bt.Location.X
        SY1(24) = 採購控制表_bt.Location.Y

        ZX2(25) = 採購退貨申請_bt.Size.Width
        ZY2(25) = 採購退貨申請_bt.Size.Height
        SX1(25) = 採購退貨申請_bt.Location.X
        SY1(25) = 採購退貨申請_bt.Location.Y

        ZX2(26) = 採購單申請_bt.Size.Width
        ZY2(26) = 採購單申請_bt.Size.Height
        SX1(26) = 採購單申請_bt.Location.X
        SY1(26) = 採購單申請_bt.Location.Y

        ZX2(27) = 生產控制表_bt.Size.Width
        ZY2(27) = 生產控制表_bt.Size.Height
        SX1(27) = 生產控制表_bt.Location.X
        SY1(27) = 生產控制表_bt.Location.Y

        ZX2(28) = 生產領料_bt.Size.Width
        ZY2(28) = 生產領料_bt.Size.Height
        SX1(28) = 生產領料_bt.Location.X
        SY1(28) = 生產領料_bt.Location.Y

        ZX2(29) = 完工入庫_bt.Size.Width
        ZY2(29) = 完工入庫_bt.Size.Height
        SX1(29) = 完工入庫_bt.Location.X
        SY1(29) = 完工入庫_bt.Location.Y

        ZX2(30) = 員工資料表_bt.Size.Width
        ZY2(30) = 員工資料表_bt.Size.Height
        SX1(30) = 員工資料表_bt.Location.X
        SY1(30) = 員工資料表_bt.Location.Y

        ZX2(31) = ID卡配置設定_bt.Size.Width
        ZY2(31) = ID卡配置設定_bt.Size.Height
        SX1(31) = ID卡配置設定_bt.Location.X
        SY1(31) = ID卡配置設定_bt.Location.Y

        ZX2(32) = 支票收支單申請_bt.Size.Width
        ZY2(32) = 支票收支單申請_bt.Size.Height
        SX1(32) = 支票收支單申請_bt.Location.X
        SY1(32) = 支票收支單申請_bt.Location.Y

        ZX2(33) = 現金收支單申請_bt.Size.Width
        ZY2(33) = 現金收支單申請_bt.Size.Height
        SX1(33) = 現金收支單申請_bt.Location.X
        SY1(33) = 現金收支單申請_bt.Location.Y

        ZX2(34) = 票務控制表_bt.Size.Width
        ZY2(34) = 票務控制表_bt.Size.Height
        SX1(34) = 票務控制表_bt.Location.X
        SY1(34) = 票務控制表_bt.Location.Y

        ZX2(35) = 財務收支單審核_bt.Size.Width
        ZY2(35) = 財務收支單審核_bt.Size.Height
        SX1(35) = 財務收支單審核_bt.Location.X
        SY1(35) = 財務收支單審核_bt.Location.Y

        ' Index 36 pairs 收支單一覽表_bt with 財務收支單一覽表_pb. At this index the button and picture box
        ' names differ, unlike every other index.
        ZX2(36) = 收支單一覽表_bt.Size.Width
        ' The pairing at slot 36 rests only on the index, because the names differ. A search for a
        ' shared name will not find this button and its picture box together. When editing one of
        ' them, locate the other by its slot number.
        ZY2(36) = 收支單一覽表_bt.Size.Height
        SX1(36) = 收支單一覽表_bt.Location.X
        SY1(36) = 收支單一覽表_bt.Location.Y

        ZX2(37) = 收支單對帳表_bt.Size.Width
        ZY2(37) = 收支單對帳表_bt.Size.Height
        SX1(37) = 收支單對帳表_bt.Location.X
        SY1(37) = 收支單對帳表_bt.Location.Y

        ZX2(38) = 財務收支決算表_bt.Size.Width
        ZY2(38) = 財務收支決算表_bt.Size.Height
        SX1(38) = 財務收支決算表_bt.Location.X
        SY1(38) = 財務收支決算表_bt.Location.Y

        ' Slot numbers in these arrays are unrelated to the CC permission numbers used at the end
        ' of Load. 司機佣金計算_bt sits in slot 39 here but is gated by CC(47). CC(39) in turn gates
        ' 訂單採購需求申請_bt, which sits in slot 5. The permission lines have to be matched by control
        ' name, never by slot number.
        ZX2(39) = 司機佣金計算_bt.Size.Width
        ZY2(39) = 司機佣金計算_bt.Size.Height
        SX1(39) = 司機佣金計算_bt.Location.X
        SY1(39) = 司機佣金計算_bt.Location.Y

        ZX2(40) = 業務佣金計算_bt.Size.Width
        ZY2(40) = 業務佣金計算_bt.Size.Height
        SX1(40) = 業務佣金計算_bt.Location.X
        SY1(40) = 業務佣金計算_bt.Location.Y

        ZX2(41) = 應付賬款控制表_bt.Size.Width
        ZY2(41) = 應付賬款控制表_bt.Size.Height
        SX1(41) = 應付賬款控制表_bt.Location.X
        SY1(41) = 應付賬款控制表_bt.Location.Y

        ZX2(42) = 營運狀態檢視表_bt.Size.Width
        ZY2(42) = 營運狀態檢視表_bt.Size.Height
        SX1(42) = 營運狀態檢視表_bt.Location.X
        SY1(42) = 營運狀態檢視表_bt.Location.Y

        ZX2(43) = 應收帳款控制表_bt.Size.Width
        ZY2(43) = 應收帳款控制表_bt.Size.Height
        SX1(43) = 應收帳款控制表_bt.Location.X
        SY1(43) = 應收帳款控制表_bt.Location.Y

        ZX2(44) = 車輛保養紀錄表_bt.Size.Width
        ZY2(44) = 車輛保養紀錄表_bt.Size.Height
        SX1(44) = 車輛保養紀錄表_bt.Location.X
        SY1(44) = 車輛保養紀錄表_bt.Location.Y

        ZX2(45) = 系統使用者管理_bt.Size.Width
        ZY2(45) = 系統使用者管理_bt.Size.Height
        SX1(45) = 系統使用者管理_bt.Location.X
        SY1(45) = 系統使用者管理_bt.Location.Y

        ZX2(46) = 系統通用變數管理_bt.Size.Width
        ZY2(46) = 系統通用變數管理_bt.Size.Height
        SX1(46) = 系統通用變數管理_bt.Location.X
        SY1(46) = 系統通用變數管理_bt.Location.Y

        ZX2(47) = 系統編碼規則1_bt.Size.Width
        ZY2(47) = 系統編碼規則1_bt.Size.Height
        SX1(47) = 系統編碼規則1_bt.Location.X
        SY1(47) = 系統編碼規則1_bt.Location.Y

        ZX2(48) = 系統執行檔版本管理_bt.Size.Width
        ZY2(48) = 系統執行檔版本管理_bt.Size.Height
        SX1(48) = 系統執行檔版本管理_bt.Location.X
        SY1(48) = 系統執行檔版本管理_bt.Location.Y

        ZX2(49) = 簽名檔管理_bt.Size.Width
        ZY2(49) = 簽名檔管理_bt.Size.Height
        SX1(49) = 簽名檔管理_bt.Location.X
        SY1(49) = 簽名檔管理_bt.Location.Y

        ' Slot 50 is the last button slot written, and the last picture box slot matches it. A new
        ' pair would take slot 51, and all eight button and picture box arrays would then need at
        ' least 52 elements.
        ZX2(50) = 盤盈盤損審核_bt.Size.Width
        ZY2(50) = 盤盈盤損審核_bt.Size.Height
        SX1(50) = 盤盈盤損審核_bt.Location.X
        SY1(50) = 盤盈盤損審核_bt.Location.Y

        ' Picture boxes use the same index as their buttons above, so both lists must stay in the
        ' same order.
        AX2(0) = 訂單管理控制表_pb.Size.Width
        ' AX2, AY2, XX1 and XY1 are separate from the button arrays. Nothing here requires a
        ' picture box to share its button's size or to sit beside it; a slot only stores both sets
        ' side by side. The permission code at the end never sets Enabled on a picture box, so
        ' picture boxes keep their designer state whatever CC holds.
        AY2(0) = 訂單管理控制表_pb.Size.Height
        ' XX1 and XY1 come from the picture box's own Location. If a picture box and its button
        ' have different parents, the two coordinate sets use different origins and cannot be
        ' compared directly.
        XX1(0) = 訂單管理控制表_pb.Location.X
        XY1(0) = 訂單管理控制表_pb.Location.Y

        AX2(1) = 銷售控制表_pb.Size.Width
        AY2(1) = 銷售控制表_pb.Size.Height
        XX1(1) = 銷售控制表_pb.Location.X
        XY1(1) = 銷售控制表_pb.Location.Y

        AX2(2) = 出貨單申請_pb.Size.Width
        AY2(2) = 出貨單申請_pb.Size.Height
        XX1(2) = 出貨單申請_pb.Location.X
        XY1(2) = 出貨單申請_pb.Location.Y

        AX2(3) = 訂單出貨控制表_pb.Size.Width
        AY2(3) = 訂單出貨控制表_pb.Size.Height
        XX1(3) = 訂單出貨控制表_pb.Location.X
        XY1(3) = 訂單出貨控制表_pb.Location.Y

        AX2(4) = 客戶資料管理_pb.Size.Width
        AY2(4) = 客戶資料管理_pb.Size.Height
        XX1(4) = 客戶資料管理_pb.Location.X
        XY1(4) = 客戶資料管理_pb.Location.Y

        AX2(5) = 訂單採購需求申請_pb.Size.Width
        AY2(5) = 訂單採購需求申請_pb.Size.Height
        XX1(5) = 訂單採購需求申請_pb.Location.X
        XY1(5) = 訂單採購需求申請_pb.Location.Y

        AX2(6) = 出貨確認_pb.Size.Width
        AY2(6) = 出貨確認_pb.Size.Height
        XX1(6) = 出貨確認_pb.Location.X
        XY1(6) = 出貨確認_pb.Location.Y

        AX2(7) = 銷售退貨確認_pb.Size.Width
        AY2(7) = 銷售退貨確認_pb.Size.Height
        XX1(7) = 銷售退貨確認_pb.Location.X
        XY1(7) = 銷售退貨確認_pb.Location.Y

        AX2(8) = 零售客戶記錄表_pb.Size.Width
        AY2(8) = 零售客戶記錄表_pb.Size.Height
        XX1(8) = 零售客戶記錄表_pb.Location.X
        XY1(8) = 零售客戶記錄表_pb.Location.Y

        AX2(9) = 維修單申請_pb.Size.Width
        AY2(9) = 維修單申請_pb.Size.Height
        XX1(9) = 維修單申請_pb.Location.X
        XY1(9) = 維修單申請_pb.Location.Y

        AX2(10) = 維修單出庫確認_pb.Size.Width
        AY2(10) = 維修單出庫確認_pb.Size.Height
        XX1(10) = 維修單出庫確認_pb.Location.X
        XY1(10) = 維修單出庫確認_pb.Location.Y

        AX2(11) = 銷售退貨申請_pb.Size.Width
        AY2(11) = 銷售退貨申請_pb.Size.Height
        XX1(11) = 銷售退貨申請_pb.Location.X
        XY1(11) = 銷售退貨申請_pb.Location.Y

        AX2(12) = 銷售退貨清單_pb.Size.Width
        AY2(12) = 銷售退貨清單_pb.Size.Height
        XX1(12) = 銷售退貨清單_pb.Location.X
        XY1(12) = 銷售退貨清單_pb.Location.Y

        ' PictureBox14 takes slot 13 so that it stays level with Button14. If only one of the two
        ' moved to another index, slot 13 would pair Button14 with whatever picture box that slot
        ' then held, or with no recorded picture box at all.
        AX2(13) = PictureBox14.Size.Width
        AY2(13) = PictureBox14.Size.Height
        XX1(13) = PictureBox14.Location.X
        XY1(13) = PictureBox14.Location.Y

        AX2(14) = 倉儲控制表_pb.Size.Width
        AY2(14) = 倉儲控制表_pb.Size.Height
        XX1(14) = 倉儲控制表_pb.Location.X
        XY1(14) = 倉儲控制表_pb.Location.Y

        AX2(15) = 物料資料庫_pb.Size.Width
        AY2(15) = 物料資料庫_pb.Size.Height
        XX1(15) = 物料資料庫_pb.Location.X
        XY1(15) = 物料資料庫_pb.Location.Y

        AX2(16) = 倉儲分區控制表_pb.Size.Width
        AY2(16) = 倉儲分區控制表_pb.Size.Height
        XX1(16) = 倉儲分區控制表_pb.Location.X
        XY1(16) = 倉儲分區控制表_pb.Location.Y

        AX2(17) = 倉儲庫存清單_pb.Size.Width
        AY2(17) = 倉儲庫存清單_pb.Size.Height
        XX1(17) = 倉儲庫存清單_pb.Location.X
        XY1(17) = 倉儲庫存清單_pb.Location.Y

        AX2(18) = 盤盈盤損控制表_pb.Size.Width
        AY2(18) = 盤盈盤損控制表_pb.Size.Height
        XX1(18) = 盤盈盤損控制表_pb.Location.X
        XY1(18) = 盤盈盤損控制表_pb.Location.Y

        AX2(19) = 倉儲入庫驗收_pb.Size.Width
        AY2(19) = 倉儲入庫驗收_pb.Size.Height
        XX1(19) = 倉儲入庫驗收_pb.Location.X
        XY1(19) = 倉儲入庫驗收_pb.Location.Y

        AX2(20) = 採購退貨審核_pb.Size.Width
        AY2(20) = 採購退貨審核_pb.Size.Height
        XX1(20) = 採購退貨審核_pb.Location.X
        XY1(20) = 採購退貨審核_pb.Location.Y

        AX2(21) = 採購退貨清單_pb.Size.Width
        AY2(21) = 採購退貨清單_pb.Size.Height
        XX1(21) = 採購退貨清單_pb.Location.X
        XY1(21) = 採購退貨清單_pb.Location.Y

        AX2(22) = 採購需求申請_pb.Size.Width
        AY2(22) = 採購需求申請_pb.Size.Height
        XX1(22) = 採購需求申請_pb.Location.X
        XY1(22) = 採購需求申請_pb.Location.Y

        AX2(23) = 供應商資料管理_pb.Size.Width
        AY2(23) = 供應商資料管理_pb.Size.Height
        XX1(23) = 供應商資料管理_pb.Location.X
        XY1(23) = 供應商資料管理_pb.Location.Y

        AX2(24) = 採購控制表_pb.Size.Width
        AY2(24) = 採購控制表_pb.Size.Height
        XX1(24) = 採購控制表_pb.Location.X
        XY1(24) = 採購控制表_pb.Location.Y

        AX2(25) = 採購退貨申請_pb.Size.Width
        AY2(25) = 採購退貨申請_pb.Size.Height
        XX1(25) = 採購退貨申請_pb.Location.X
        XY1(25) = 採購退貨申請_pb.Location.Y

        AX2(26) = 採購單申請_pb.Size.Width
        AY2(26) = 採購單申請_pb.Size.Height
        XX1(26) = 採購單申請_pb.Location.X
        XY1(26) = 採購單申請_pb.Location.Y

        AX2(27) = 生產控制表_pb.Size.Width
        AY2(27) = 生產控制表_pb.Size.Height
        XX1(27) = 生產控制表_pb.Location.X
        XY1(27) = 生產控制表_pb.Location.Y

        AX2(28) = 生產領料_pb.Size.Width
        AY2(28) = 生產領料_pb.Size.Height
        XX1(28) = 生產領料_pb.Location.X
        XY1(28) = 生產領料_pb.Location.Y

        AX2(29) = 完工入庫_pb.Size.Width
        AY2(29) = 完工入庫_pb.Size.Height
        XX1(29) = 完工入庫_pb.Location.X
        XY1(29) = 完工入庫_pb.Location.Y

        AX2(30) = 員工資料表_pb.Size.Width
        AY2(30) = 員工資料表_pb.Size.Height
        XX1(30) = 員工資料表_pb.Location.X
        XY1(30) = 員工資料表_pb.Location.Y

        AX2(31) = ID卡配置設定_pb.Size.Width
        AY2(31) = ID卡配置設定_pb.Size.Height
        XX1(31) = ID卡配置設定_pb.Location.X
        XY1(31) = ID卡配置設定_pb.Location.Y

        AX2(32) = 支票收支單申請_pb.Size.Width
        AY2(32) = 支票收支單申請_pb.Size.Height
        XX1(32) = 支票收支單申請_pb.Location.X
        XY1(32) = 支票收支單申請_pb.Location.Y

        AX2(33) = 現金收支單申請_pb.Size.Width
        AY2(33) = 現金收支單申請_pb.Size.Height
        XX1(33) = 現金收支單申請_pb.Location.X
        XY1(33) = 現金收支單申請_pb.Location.Y

        AX2(34) = 票務控制表_pb.Size.Width
        AY2(34) = 票務控制表_pb.Size.Height
        XX1(34) = 票務控制表_pb.Location.X
        XY1(34) = 票務控制表_pb.Location.Y

        AX2(35) = 財務收支單審核_pb.Size.Width
        AY2(35) = 財務收支單審核_pb.Size.Height
        XX1(35) = 財務收支單審核_pb.Location.X
        XY1(35) = 財務收支單審核_pb.Location.Y

        AX2(36) = 財務收支單一覽表_pb.Size.Width
        AY2(36) = 財務收支單一覽表_pb.Size.Height
        XX1(36) = 財務收支單一覽表_pb.Location.X
        XY1(36) = 財務收支單一覽表_pb.Location.Y

        AX2(37) = 收支單對帳表_pb.Size.Width
        AY2(37) = 收支單對帳表_pb.Size.Height
        XX1(37) = 收支單對帳表_pb.Location.X
        XY1(37) = 收支單對帳表_pb.Location.Y

        AX2(38) = 財務收支決算表_pb.Size.Width
        AY2(38) = 財務收支決算表_pb.Size.Height
        XX1(38) = 財務收支決算表_pb.Location.X
        XY1(38) = 財務收支決算表_pb.Location.Y

        AX2(39) = 司機佣金計算_pb.Size.Width
        AY2(39) = 司機佣金計算_pb.Size.Height
        XX1(39) = 司機佣金計算_pb.Location.X
        XY1(39) = 司機佣金計算_pb.Location.Y

        AX2(40) = 業務佣金計算_pb.Size.Width
        AY2(40) = 業務佣金計算_pb.Size.Height
        XX1(40) = 業務佣金計算_pb.Location.X
        XY1(40) = 業務佣金計算_pb.Location.Y

        AX2(41) = 應付賬款控制表_pb.Size.Width
        AY2(41) = 應付賬款控制表_pb.Size.Height
        XX1(41) = 應付賬款控制表_pb.Location.X
        XY1(41) = 應付賬款控制表_pb.Location.Y

        AX2(42) = 營運狀態檢視表_pb.Size.Width
        AY2(42) = 營運狀態檢視表_pb.Size.Height
        XX1(42) = 營運狀態檢視表_pb.Location.X
        XY1(42) = 營運狀態檢視表_pb.Location.Y

        AX2(43) = 應收帳款控制表_pb.Size.Width
        AY2(43) = 應收帳款控制表_pb.Size.Height
        XX1(43) = 應收帳款控制表_pb.Location.X
        XY1(43) = 應收帳款控制表_pb.Location.Y

        AX2(44) = 車輛保養紀錄表_pb.Size.Width
        AY2(44) = 車輛保養紀錄表_pb.Size.Height
        XX1(44) = 車輛保養紀錄表_pb.Location.X
        XY1(44) = 車輛保養紀錄表_pb.Location.Y

        AX2(45) = 系統使用者管理_pb.Size.Width
        AY2(45) = 系統使用者管理_pb.Size.Height
        XX1(45) = 系統使用者管理_pb.Location.X
        XY1(45) = 系統使用者管理_pb.Location.Y

        AX2(46) = 系統通用變數管理_pb.Size.Width
        AY2(46) = 系統通用變數管理_pb.Size.Height
        XX1(46) = 系統通用變數管理_pb.Location.X
        XY1(46) = 系統通用變數管理_pb.Location.Y

        AX2(47) = 系統編碼規則1_pb.Size.Width
        AY2(47) = 系統編碼規則1_pb.Size.Height
        XX1(47) = 系統編碼規則1_pb.Location.X
        XY1(47) = 系統編碼規則1_pb.Location.Y

        AX2(48) = 系統執行檔版本管理_pb.Size.Width
        AY2(48) = 系統執行檔版本管理_pb.Size.Height
        XX1(48) = 系統執行檔版本管理_pb.Location.X
        XY1(48) = 系統執行檔版本管理_pb.Location.Y

        AX2(49) = 簽名檔管理_pb.Size.Width
        AY2(49) = 簽名檔管理_pb.Size.Height
        XX1(49) = 簽名檔管理_pb.Location.X
        XY1(49) = 簽名檔管理_pb.Location.Y

        AX2(50) = 盤盈盤損審核_pb.Size.Width
        AY2(50) = 盤盈盤損審核_pb.Size.Height
        XX1(50) = 盤盈盤損審核_pb.Location.X
        ' No step checks that every slot from 0 to 50 was written. A block left out would leave
        ' its slot holding whatever value it had before Load, with no error.
        XY1(50) = 盤盈盤損審核_pb.Location.Y


        'print標籤
        QX2(0) = Label1.Size.Width
        ' Label1 to Label11 map to indices 0 to 10 (index = label number minus one). QX2/QY2 hold
        ' size and WX1/WY1 hold location, so these arrays need at least 11 elements.
        QY2(0) = Label1.Size.Height
        ' Label positions are also relative to each label's own parent. The label arrays have
        ' their own names, so slot 3 here is Label4 while ZX2(3) belongs to 訂單出貨控制表_bt. A label
        ' slot never pairs with a button or picture box slot of the same number.
        WX1(0) = Label1.Location.X
        WY1(0) = Label1.Location.Y

        QX2(1) = Label2.Size.Width
        QY2(1) = Label2.Size.Height
        WX1(1) = Label2.Location.X
        WY1(1) = Label2.Location.Y

        QX2(2) = Label3.Size.Width
        QY2(2) = Label3.Size.Height
        WX1(2) = Label3.Location.X
        WY1(2) = Label3.Location.Y

        QX2(3) = Label4.Size.Width
        QY2(3) = Label4.Size.Height
        WX1(3) = Label4.Location.X
        WY1(3) = Label4.Location.Y

        QX2(4) = Label5.Size.Width
        QY2(4) = Label5.Size.Height
        WX1(4) = Label5.Location.X
        WY1(4) = Label5.Location.Y

        QX2(5) = Label6.Size.Width
        QY2(5) = Label6.Size.Height
        WX1(5) = Label6.Location.X
        WY1(5) = Label6.Location.Y

        QX2(6) = Label7.Size.Width
        QY2(6) = Label7.Size.Height
        WX1(6) = Label7.Location.X
        WY1(6) = Label7.Location.Y

        QX2(7) = Label8.Size.Width
        QY2(7) = Label8.Size.Height
        WX1(7) = Label8.Location.X
        WY1(7) = Label8.Location.Y

        QX2(8) = Label9.Size.Width
        QY2(8) = Label9.Size.Height
        WX1(8) = Label9.Location.X
        WY1(8) = Label9.Location.Y

        QX2(9) = Label10.Size.Width
        QY2(9) = Label10.Size.Height
        WX1(9) = Label10.Location.X
        WY1(9) = Label10.Location.Y

        ' If a label has AutoSize turned on, the width and height read here depend on its text and
        ' font at Load. Changing such a label's text in the designer therefore also changes the
        ' size recorded for it.
        QX2(10) = Label11.Size.Width
        QY2(10) = Label11.Size.Height
        WX1(10) = Label11.Location.X
        WY1(10) = Label11.Location.Y


        ' The title is appended to the designer text rather than replacing it. With a designer
        ' title T it reads "T  --  <connection type>  --  <user name>  --  系統版本  :<version>", with
        ' each part separated by two spaces, two dashes and two spaces.
        Me.Text = Me.Text & "  --  " & g_conn_type & "  --  " & gUserName & "  --  系統版本  :" & 版本
        ' The combo box must be filled before an index is chosen on the next line. Swapping the
        ' two lines would select from an empty list.
        ComboBox1下拉表單資料載入()
        ' SelectedIndex 1 picks the second entry, so the list loaded just above must hold at least
        ' two items. With fewer, the setter throws ArgumentOutOfRangeException. Changing the index
        ' raises SelectedIndexChanged, so any handler for it runs during Load.
        Me.公司名稱_cb.SelectedIndex = 1

        ' This menu item is hidden for every user, and no permission flag governs it.
        NewWindowToolStripMenuItem.Visible = False

        資料庫系統管理_tsm.Enabled = CC(0)
        系統使用者管理_tsm.Enabled = CC(1)
        系統使用者管理_bt.Enabled = CC(1)
        系統通用變數管理_tsm.Enabled = CC(2)
        系統通用變數管理_bt.Enabled = CC(2)
        系統編碼規則1_tsm.Enabled = CC(3)
        系統編碼規則1_bt.Enabled = CC(3)
        系統執行檔版本管理_tsm.Enabled = CC(4)
        系統執行檔版本管理_bt.Enabled = CC(4)
        簽名檔管理_tsm.Enabled = CC(33)
        簽名檔管理_bt.Enabled = CC(33)
        人事系統管理_tsm.Enabled = CC(6)
        員工資料表_tsm.Enabled = CC(7)
        員工資料表_bt.Enabled = CC(7)
        ' Each CC flag enables a menu item and its matching button together, so the two always
        ' change as a pair. The index does not follow menu order, and some flags are shared:
        ' CC(17) gates 銷售控制表, 出貨單申請 and 出貨確認, and CC(39) gates both 訂單採購需求申請 and 採購需求申請. The
        ' highest index read is 59, so CC needs at least 60 elements. A disabled parent item such
        ' as 人事系統管理_tsm will not open its drop-down, even when its child items are enabled.
        ID卡配置設定_tsm.Enabled = CC(8)
        ' Setting Enabled to False greys a Button and stops its Click event. On a
        ' ToolStripMenuItem it stops Click and also stops its shortcut keys from firing. Neither
        ' control is hidden by this. CC(5), CC(18), CC(19), CC(28) and CC(35) are not read
        ' anywhere in this method. Because Enabled does not change Size or Location, these
        ' permission lines do not affect the slot values recorded earlier.
        ID卡配置設定_bt.Enabled = CC(8)
        總務系統管理_tsm.Enabled = CC(36)
        車輛保養紀錄表_tsm.Enabled = CC(37)
        車輛保養紀錄表_bt.Enabled = CC(37)
        業務系統管理_tsm.Enabled = CC(9)
        客戶資料管理_tsm.Enabled = CC(10)
        客戶資料管理_bt.Enabled = CC(10)
        銷售控制表_tsm.Enabled = CC(17)
        銷售控制表_bt.Enabled = CC(17)
        出貨單申請_tsm.Enabled = CC(17)
        出貨單申請_bt.Enabled = CC(17)
        出貨確認_tsm.Enabled = CC(17)
        出貨確認_bt.Enabled = CC(17)
        訂單管理控制表_tsm.Enabled = CC(38)
        訂單管理控制表_bt.Enabled = CC(38)
        訂單採購需求申請_tsm.Enabled = CC(39)
        訂單採購需求申請_bt.Enabled = CC(39)
        訂單出貨控制表_tsm.Enabled = CC(40)
        訂單出貨控制表_bt.Enabled = CC(40)
        零售客戶記錄表_tsm.Enabled = CC(42)
        零售客戶記錄表_bt.Enabled = CC(42)
        維修單申請_tsm.Enabled = CC(48)
        維修單申請_bt.Enabled = CC(48)
        維修單出庫確認_tsm.Enabled = CC(49)
        維修單出庫確認_bt.Enabled = CC(49)
        銷售退貨申請_tsm.Enabled = CC(53)
        銷售退貨申請_bt.Enabled = CC(53)
        銷售退貨清單_tsm.Enabled = CC(54)
        銷售退貨清單_bt.Enabled = CC(54)
        銷售退貨確認_tsm.Enabled = CC(55)
        銷售退貨確認_bt.Enabled = CC(55)
        生產系統管理_tsm.Enabled = CC(15)
        生產控制表_tsm.Enabled = CC(20)
        生產控制表_bt.Enabled = CC(20)
        生產領料_tsm.Enabled = CC(21)
        生產領料_bt.Enabled = CC(21)
        完工入庫_tsm.Enabled = CC(22)
        完工入庫_bt.Enabled = CC(22)
        採購系統管理_tsm.Enabled = CC(11)
        供應商資料管理_tsm.Enabled = CC(12)
        供應商資料管理_bt.Enabled = CC(12)
        採購控制表_tsm.Enabled = CC(23)
        採購控制表_bt.Enabled = CC(23)
        採購單申請_tsm.Enabled = CC(24)
        採購單申請_bt.Enabled = CC(24)
        採購需求申請_tsm.Enabled = CC(39)
        採購需求申請_bt.Enabled = CC(39)
        採購退貨申請_tsm.Enabled = CC(50)
        採購退貨申請_bt.Enabled = CC(50)
        採購退貨清單_tsm.Enabled = CC(51)
        採購退貨清單_bt.Enabled = CC(51)
        採購退貨審核_tsm.Enabled = CC(52)
        採購退貨審核_bt.Enabled = CC(52)
        倉儲系統管理_tsm.Enabled = CC(13)
        倉儲控制表_tsm.Enabled = CC(25)
        倉儲控制表_bt.Enabled = CC(25)
        倉儲入庫驗收_tsm.Enabled = CC(26)
        倉儲入庫驗收_bt.Enabled = CC(26)
        物料資料庫_tsm.Enabled = CC(14)
        物料資料庫_bt.Enabled = CC(14)
        倉儲分區控制表_tsm.Enabled = CC(34)
        倉儲分區控制表_bt.Enabled = CC(34)
        倉儲庫存清單_tsm.Enabled = CC(41)
        倉儲庫存清單_bt.Enabled = CC(41)
        盤盈盤損控制表_tsm.Enabled = CC(43)
        盤盈盤損控制表_bt.Enabled = CC(43)
        盤盈盤損審核_tsm.Enabled = CC(44)
        盤盈盤損審核_bt.Enabled = CC(44)
        財務系統管理_tsm.Enabled = CC(16)
        現金收支單申請_tsm.Enabled = CC(27)
        現金收支單申請_bt.Enabled = CC(27)
        財務收支單審核_tsm.Enabled = CC(29)
        財務收支單審核_bt.Enabled = CC(29)
        收支單一覽表_tsm.Enabled = CC(30)
        收支單一覽表_bt.Enabled = CC(30)
        收支單對帳表_tsm.Enabled = CC(31)
        收支單對帳表_bt.Enabled = CC(31)
        財務收支決算表_tsm.Enabled = CC(32)
        財務收支決算表_bt.Enabled = CC(32)
        營運狀態檢視表_tsm.Enabled = CC(45)
        營運狀態檢視表_bt.Enabled = CC(45)
        業務佣金計算_tsm.Enabled = CC(46)
        業務佣金計算_bt.Enabled = CC(46)
        司機佣金計算_tsm.Enabled = CC(47)
        司機佣金計算_bt.Enabled = CC(47)
        應收帳款控制表_tsm.Enabled = CC(56)
        應收帳款控制表_bt.Enabled = CC(56)
        應付賬款控制表_tsm.Enabled = CC(57)
        應付賬款控制表_bt.Enabled = CC(57)
        支票收支單申請_tsm.Enabled = CC(58)
        支票收支單申請_bt.Enabled = CC(58)
        票務控制表_tsm.Enabled = CC(59)
        票務控制表_bt.Enabled = CC(59)

    End Sub

End Class
End Namespace
