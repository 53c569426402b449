' Keeps the form's process panel laid out in proportion to its size. Each time the form's size
' changes, the handler reloads the background images for the form and the panel. When its guard
' values are set, it also recomputes the size and location of every button, picture box and label
' it names from the panel's current width and height. Each value comes from an array entry,
' multiplied by the panel dimension and divided by ZX1 horizontally or ZY1 vertically, so a
' control's array index is what ties it to its layout. Every pass starts from the arrays rather
' than from the controls' current bounds, so repeated resizing never piles up rounding error, and
' the arrays must hold values before a resize for the layout to run.
Imports System.Net.Sockets
Imports System.Data.SqlClient

Namespace ZENLATO
Partial Public Class ZENLATO
    Inherits Form

    ''' <summary>
    ''' Runs for every SizeChanged of the form, so during an interactive drag both images are
    ''' reloaded and all listed controls are repositioned on each step.
    ''' </summary>
    Private Sub MDIParentbreak_SIZE(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' The current form image is kept so it is released only after its replacement is assigned;
        ' disposing it first would leave the form pointing at a disposed image that a paint could
        ' still try to draw.
        Dim oldFormImage As Image = Me.BackgroundImage
        ' Reading an image property of My.Resources builds a new Image from the embedded resource
        ' on each access, so each resize produces one new bitmap for the form.
        Me.BackgroundImage = My.Resources._1980X1010
        ' Frees the previous bitmap's GDI+ memory right away instead of leaving one full-size
        ' image per resize step to the garbage collector; the Nothing test covers a form that has
        ' no background yet.
        If oldFormImage IsNot Nothing Then oldFormImage.Dispose()
        ' Stretch scales the image to the form's client area, so one fixed-size resource covers
        ' any window size.
        Me.BackgroundImageLayout = ImageLayout.Stretch

        ' Captured before the branch so that, on either path, the panel's previous image is
        ' disposed only after the new one is assigned at the end.
        Dim oldPanelImage As Image = 流程空間_p.BackgroundImage
        ' In Visual Basic, = Nothing compares against the type's default value, so for numeric
        ' fields each test is true at zero; the empty Then part then skips all layout and leaves
        ' controls where they are, which also keeps the divisions by ZX1 and ZY1 off zero. Or
        ' evaluates every operand, so ZX2 and ZY2 must already be arrays with an element 0 even
        ' when ZX1 is unset, and the block assumes every array below holds a value at each index
        ' it reads.
        If ZX1 = Nothing Or ZY1 = Nothing Or ZX2(0) = Nothing Or ZY2(0) = Nothing Then
        Else
            流程空間_p.BackgroundImage = Nothing


            ' The expressions below multiply first and then divide, and / always yields a Double,
            ' so the fraction is rounded only when it is narrowed to Integer for Size or Point.
            ' Example: with nw = 1000, ZX2(i) = 50 and ZX1 = 300, the width is 50000 / 300 =
            ' 166.67, stored as 167.
            Dim nw As Double = 流程空間_p.Size.Width
            ' Widths scale by nw / ZX1 and heights by nh / ZY1 independently, so controls stretch
            ' unevenly when the panel's aspect ratio changes. If the panel collapses to zero width
            ' or height, every size along that axis becomes zero, and the next resize restores
            ' them from the arrays.
            Dim nh As Double = 流程空間_p.Size.Height

            '流程空間------------------------------------------------------------------------------------------------------
            訂單管理控制表_bt.Size = New Size(nw * ZX2(0) / ZX1, nh * ZY2(0) / ZY1)
            訂單管理控制表_bt.Location = New Point(nw * SX1(0) / ZX1, nh * SY1(0) / ZY1)

            銷售控制表_bt.Size = New Size(nw * ZX2(1) / ZX1, nh * ZY2(1) / ZY1)
            銷售控制表_bt.Location = New Point(nw * SX1(1) / ZX1, nh * SY1(1) / ZY1)

            出貨單申請_bt.Size = New Size(nw * ZX2(2) / ZX1, nh * ZY2(2) / ZY1)
            出貨單申請_bt.Location = New Point(nw * SX1(2) / ZX1, nh * SY1(2) / ZY1)

            訂單出貨控制表_bt.Size = New Size(nw * ZX2(3) / ZX1, nh * ZY2(3) / ZY1)
            訂單出貨控制表_bt.Location = New Point(nw * SX1(3) / ZX1, nh * SY1(3) / ZY1)

            客戶資料管理_bt.Size = New Size(nw * ZX2(4) / ZX1, nh * ZY2(4) / ZY1)
            客戶資料管理_bt.Location = New Point(nw * SX1(4) / ZX1, nh * SY1(4) / ZY1)

            訂單採購需求申請_bt.Size = New Size(nw * ZX2(5) / ZX1, nh * ZY2(5) / ZY1)
            訂單採購需求申請_bt.Location = New Point(nw * SX1(5) / ZX1, nh * SY1(5) / ZY1)

            出貨確認_bt.Size = New Size(nw * ZX2(6) / ZX1, nh * ZY2(6) / ZY1)
            出貨確認_bt.Location = New Point(nw * SX1(6) / ZX1, nh * SY1(6) / ZY1)

            銷售退貨確認_bt.Size = New Size(nw * ZX2(7) / ZX1, nh * ZY2(7) / ZY1)
            銷售退貨確認_bt.Location = New Point(nw * SX1(7) / ZX1, nh * SY1(7) / ZY1)

            零售客戶記錄表_bt.Size = New Size(nw * ZX2(8) / ZX1, nh * ZY2(8) / ZY1)
            零售客戶記錄表_bt.Location = New Point(nw * SX1(8) / ZX1, nh * SY1(8) / ZY1)

            維修單申請_bt.Size = New Size(nw * ZX2(9) / ZX1, nh * ZY2(9) / ZY1)
            維修單申請_bt.Location = New Point(nw * SX1(9) / ZX1, nh * SY1(9) / ZY1)

            維修單出庫確認_bt.Size = New Size(nw * ZX2(10) / ZX1, nh * ZY2(10) / ZY1)
            維修單出庫確認_bt.Location = New Point(nw * SX1(10) / ZX1, nh * SY1(10) / ZY1)

            銷售退貨申請_bt.Size = New Size(nw * ZX2(11) / ZX1, nh * ZY2(11) / ZY1)
            銷售退貨申請_bt.Location = New Point(nw * SX1(11) / ZX1, nh * SY1(11) / ZY1)

            銷售退貨清單_bt.Size = New Size(nw * ZX2(12) / ZX1, nh * ZY2(12) / ZY1)
            銷售退貨清單_bt.Location = New Point(nw * SX1(12) / ZX1, nh * SY1(12) / ZY1)

            ' Index 13 belongs to Button14, the one button in this list without a descriptive
            ' name; it pairs with PictureBox14 at the same index, one less than the number in both
            ' control names.
            Button14.Size = New Size(nw * ZX2(13) / ZX1, nh * ZY2(13) / ZY1)
            ' Position comes from SX1/SY1 and size from ZX2/ZY2, but both use the same divisors,
            ' so a control's offset and extent keep the same proportion to the panel.
            Button14.Location = New Point(nw * SX1(13) / ZX1, nh * SY1(13) / ZY1)

            倉儲控制表_bt.Size = New Size(nw * ZX2(14) / ZX1, nh * ZY2(14) / ZY1)
            倉儲控制表_bt.Location = New Point(nw * SX1(14) / ZX1, nh * SY1(14) / ZY1)

            物料資料庫_bt.Size = New Size(nw * ZX2(15) / ZX1, nh * ZY2(15) / ZY1)
            物料資料庫_bt.Location = New Point(nw * SX1(15) / ZX1, nh * SY1(15) / ZY1)

            倉儲分區控制表_bt.Size = New Size(nw * ZX2(16) / ZX1, nh * ZY2(16) / ZY1)
            倉儲分區控制表_bt.Location = New Point(nw * SX1(16) / ZX1, nh * SY1(16) / ZY1)

            倉儲庫存清單_bt.Size = New Size(nw * ZX2(17) / ZX1, nh * ZY2(17) / ZY1)
            倉儲庫存清單_bt.Location = New Point(nw * SX1(17) / ZX1, nh * SY1(17) / ZY1)

            盤盈盤損控制表_bt.Size = New Size(nw * ZX2(18) / ZX1, nh * ZY2(18) / ZY1)
            盤盈盤損控制表_bt.Location = New Point(nw * SX1(18) / ZX1, nh * SY1(18) / ZY1)

            倉儲入庫驗收_bt.Size = New Size(nw * ZX2(19) / ZX1, nh * ZY2(19) / ZY1)
            倉儲入庫驗收_bt.Location = New Point(nw * SX1(19) / ZX1, nh * SY1(19) / ZY1)

            採購退貨審核_bt.Size = New Size(nw * ZX2(20) / ZX1, nh * ZY2(20) / ZY1)
            採購退貨審核_bt.Location = New Point(nw * SX1(20) / ZX1, nh * SY1(20) / ZY1)

            採購退貨清單_bt.Size = New Size(nw * ZX2(21) / ZX1, nh * ZY2(21) / ZY1)
            採購退貨清單_bt.Location = New Point(nw * SX1(21) / ZX1, nh * SY1(21) / ZY1)

            採購需求申請_bt.Size = New Size(nw * ZX2(22) / ZX1, nh * ZY2(22) / ZY1)
            採購需求申請_bt.Location = New Point(nw * SX1(22) / ZX1, nh * SY1(22) / ZY1)

            供應商資料管理_bt.Size = New Size(nw * ZX2(23) / ZX1, nh * ZY2(23) / ZY1)
            供應商資料管理_bt.Location = New Point(nw * SX1(23) / ZX1, nh * SY1(23) / ZY1)

            採購控制表_bt.Size = New Size(nw * ZX2(24) / ZX1, nh * ZY2(24) / ZY1)
            採購控制表_bt.Location = New Point(nw * SX1(24) / ZX1, nh * SY1(24) / ZY1)

            採購退貨申請_bt.Size = New Size(nw * ZX2(25) / ZX1, nh * ZY2(25) / ZY1)
            採購退貨申請_bt.Location = New Point(nw * SX1(25) / ZX1, nh * SY1(25) / ZY1)

            採購單申請_bt.Size = New Size(nw * ZX2(26) / ZX1, nh * ZY2(26) / ZY1)
            採購單申請_bt.Location = New Point(nw * SX1(26) / ZX1, nh * SY1(26) / ZY1)

            生產控制表_bt.Size = New Size(nw * ZX2(27) / ZX1, nh * ZY2(27) / ZY1)
            生產控制表_bt.Location = New Point(nw * SX1(27) / ZX1, nh * SY1(27) / ZY1)

            生產領料_bt.Size = New Size(nw * ZX2(28) / ZX1, nh * ZY2(28) / ZY1)
            生產領料_bt.Location = New Point(nw * SX1(28) / ZX1, nh * SY1(28) / ZY1)

            完工入庫_bt.Size = New Size(nw * ZX2(29) / ZX1, nh * ZY2(29) / ZY1)
            完工入庫_bt.Location = New Point(nw * SX1(29) / ZX1, nh * SY1(29) / ZY1)

            員工資料表_bt.Size = New Size(nw * ZX2(30) / ZX1, nh * ZY2(30) / ZY1)
            員工資料表_bt.Location = New Point(nw * SX1(30) / ZX1, nh * SY1(30) / ZY1)

            ' Button indexes run from 0 to 50 without gaps, so ZX2, ZY2, SX1 and SY1 need at least
            ' 51 elements; adding a button means giving it the next free index in all four arrays
            ' and the same index in the picture-box arrays.
            ID卡配置設定_bt.Size = New Size(nw * ZX2(31) / ZX1, nh * ZY2(31) / ZY1)
            ' Example: if SX1(31) equals half of ZX1, this button's left edge sits at the panel's
            ' horizontal midpoint at every panel width.
            ID卡配置設定_bt.Location = New Point(nw * SX1(31) / ZX1, nh * SY1(31) / ZY1)

            支票收支單申請_bt.Size = New Size(nw * ZX2(32) / ZX1, nh * ZY2(32) / ZY1)
            支票收支單申請_bt.Location = New Point(nw * SX1(32) / ZX1, nh * SY1(32) / ZY1)

            現金收支單申請_bt.Size = New Size(nw * ZX2(33) / ZX1, nh * ZY2(33) / ZY1)
            現金收支單申請_bt.Location = New Point(nw * SX1(33) / ZX1, nh * SY1(33) / ZY1)

            票務控制表_bt.Size = New Size(nw * ZX2(34) / ZX1, nh * ZY2(34) / ZY1)
            票務控制表_bt.Location = New Point(nw * SX1(34) / ZX1, nh * SY1(34) / ZY1)

            財務收支單審核_bt.Size = New Size(nw * ZX2(35) / ZX1, nh * ZY2(35) / ZY1)
            財務收支單審核_bt.Location = New Point(nw * SX1(35) / ZX1, nh * SY1(35) / ZY1)

            收支單一覽表_bt.Size = New Size(nw * ZX2(36) / ZX1, nh * ZY2(36) / ZY1)
            收支單一覽表_bt.Location = New Point(nw * SX1(36) / ZX1, nh * SY1(36) / ZY1)

            收支單對帳表_bt.Size = New Size(nw * ZX2(37) / ZX1, nh * ZY2(37) / ZY1)
            收支單對帳表_bt.Location = New Point(nw * SX1(37) / ZX1, nh * SY1(37) / ZY1)

            財務收支決算表_bt.Size = New Size(nw * ZX2(38) / ZX1, nh * ZY2(38) / ZY1)
            財務收支決算表_bt.Location = New Point(nw * SX1(38) / ZX1, nh * SY1(38) / ZY1)

            司機佣金計算_bt.Size = New Size(nw * ZX2(39) / ZX1, nh * ZY2(39) / ZY1)
            司機佣金計算_bt.Location = New Point(nw * SX1(39) / ZX1, nh * SY1(39) / ZY1)

            業務佣金計算_bt.Size = New Size(nw * ZX2(40) / ZX1, nh * ZY2(40) / ZY1)
            業務佣金計算_bt.Location = New Point(nw * SX1(40) / ZX1, nh * SY1(40) / ZY1)

            應付賬款控制表_bt.Size = New Size(nw * ZX2(41) / ZX1, nh * ZY2(41) / ZY1)
            應付賬款控制表_bt.Location = New Point(nw * SX1(41) / ZX1, nh * SY1(41) / ZY1)

            營運狀態檢視表_bt.Size = New Size(nw * ZX2(42) / ZX1, nh * ZY2(42) / ZY1)
            營運狀態檢視表_bt.Location = New Point(nw * SX1(42) / ZX1, nh * SY1(42) / ZY1)

            應收帳款控制表_bt.Size = New Size(nw * ZX2(43) / ZX1, nh * ZY2(43) / ZY1)
            應收帳款控制表_bt.Location = New Point(nw * SX1(43) / ZX1, nh * SY1(43) / ZY1)

            車輛保養紀錄表_bt.Size = New Size(nw * ZX2(44) / ZX1, nh * ZY2(44) / ZY1)
            車輛保養紀錄表_bt.Location = New Point(nw * SX1(44) / ZX1, nh * SY1(44) / ZY1)

            系統使用者管理_bt.Size = New Size(nw * ZX2(45) / ZX1, nh * ZY2(45) / ZY1)
            系統使用者管理_bt.Location = New Point(nw * SX1(45) / ZX1, nh * SY1(45) / ZY1)

            系統通用變數管理_bt.Size = New Size(nw * ZX2(46) / ZX1, nh * ZY2(46) / ZY1)
            系統通用變數管理_bt.Location = New Point(nw * SX1(46) / ZX1, nh * SY1(46) / ZY1)

            系統編碼規則1_bt.Size = New Size(nw * ZX2(47) / ZX1, nh * ZY2(47) / ZY1)
            系統編碼規則1_bt.Location = New Point(nw * SX1(47) / ZX1, nh * SY1(47) / ZY1)

            系統執行檔版本管理_bt.Size = New Size(nw * ZX2(48) / ZX1, nh * ZY2(48) / ZY1)
            系統執行檔版本管理_bt.Location = New Point(nw * SX1(48) / ZX1, nh * SY1(48) / ZY1)

            簽名檔管理_bt.Size = New Size(nw * ZX2(49) / ZX1, nh * ZY2(49) / ZY1)
            簽名檔管理_bt.Location = New Point(nw * SX1(49) / ZX1, nh * SY1(49) / ZY1)

            盤盈盤損審核_bt.Size = New Size(nw * ZX2(50) / ZX1, nh * ZY2(50) / ZY1)
            盤盈盤損審核_bt.Location = New Point(nw * SX1(50) / ZX1, nh * SY1(50) / ZY1)

            '中文Label資料----------------------------------------------------------------------------------------------------
            訂單管理控制表_pb.Size = New Size(nw * AX2(0) / ZX1, nh * AY2(0) / ZY1)
            訂單管理控制表_pb.Location = New Point(nw * XX1(0) / ZX1, nh * XY1(0) / ZY1)

            銷售控制表_pb.Size = New Size(nw * AX2(1) / ZX1, nh * AY2(1) / ZY1)
            銷售控制表_pb.Location = New Point(nw * XX1(1) / ZX1, nh * XY1(1) / ZY1)

            出貨單申請_pb.Size = New Size(nw * AX2(2) / ZX1, nh * AY2(2) / ZY1)
            出貨單申請_pb.Location = New Point(nw * XX1(2) / ZX1, nh * XY1(2) / ZY1)

            訂單出貨控制表_pb.Size = New Size(nw * AX2(3) / ZX1, nh * AY2(3) / ZY1)
            訂單出貨控制表_pb.Location = New Point(nw * XX1(3) / ZX1, nh * XY1(3) / ZY1)

            客戶資料管理_pb.Size = New Size(nw * AX2(4) / ZX1, nh * AY2(4) / ZY1)
            客戶資料管理_pb.Location = New Point(nw * XX1(4) / ZX1, nh * XY1(4) / ZY1)

            訂單採購需求申請_pb.Size = New Size(nw * AX2(5) / ZX1, nh * AY2(5) / ZY1)
            訂單採購需求申請_pb.Location = New Point(nw * XX1(5) / ZX1, nh * XY1(5) / ZY1)

            出貨確認_pb.Size = New Size(nw * AX2(6) / ZX1, nh * AY2(6) / ZY1)
            出貨確認_pb.Location = New Point(nw * XX1(6) / ZX1, nh * XY1(6) / ZY1)

            銷售退貨確認_pb.Size = New Size(nw * AX2(7) / ZX1, nh * AY2(7) / ZY1)
            銷售退貨確認_pb.Location = New Point(nw * XX1(7) / ZX1, nh * XY1(7) / ZY1)

            零售客戶記錄表_pb.Size = New Size(nw * AX2(8) / ZX1, nh * AY2(8) / ZY1)
            零售客戶記錄表_pb.Location = New Point(nw * XX1(8) / ZX1, nh * XY1(8) / ZY1)

            維修單申請_pb.Size = New Size(nw * AX2(9) / ZX1, nh * AY2(9) / ZY1)
            維修單申請_pb.Location = New Point(nw * XX1(9) / ZX1, nh * XY1(9) / ZY1)

            維修單出庫確認_pb.Size = New Size(nw * AX2(10) / ZX1, nh * AY2(10) / ZY1)
            維修單出庫確認_pb.Location = New Point(nw * XX1(10) / ZX1, nh * XY1(10) / ZY1)

            銷售退貨申請_pb.Size = New Size(nw * AX2(11) / ZX1, nh * AY2(11) / ZY1)
            銷售退貨申請_pb.Location = New Point(nw * XX1(11) / ZX1, nh * XY1(11) / ZY1)

            銷售退貨清單_pb.Size = New Size(nw * AX2(12) / ZX1, nh * AY2(12) / ZY1)
            銷售退貨清單_pb.Location = New Point(nw * XX1(12) / ZX1, nh * XY1(12) / ZY1)

            ' Picture boxes take sizes from AX2/AY2 and positions from XX1/XY1 but divide by the
            ' same ZX1 and ZY1 as the buttons, so each picture box keeps its placement relative to
            ' the button at the same index.
            PictureBox14.Size = New Size(nw * AX2(13) / ZX1, nh * AY2(13) / ZY1)
            ' Like the buttons, the picture boxes cover indexes 0 to 50, so AX2, AY2, XX1 and XY1
            ' also need at least 51 elements.
            PictureBox14.Location = New Point(nw * XX1(13) / ZX1, nh * XY1(13) / ZY1)

            倉儲控制表_pb.Size = New Size(nw * AX2(14) / ZX1, nh * AY2(14) / ZY1)
            倉儲控制表_pb.Location = New Point(nw * XX1(14) / ZX1, nh * XY1(14) / ZY1)

            物料資料庫_pb.Size = New Size(nw * AX2(15) / ZX1, nh * AY2(15) / ZY1)
            物料資料庫_pb.Location = New Point(nw * XX1(15) / ZX1, nh * XY1(15) / ZY1)

            倉儲分區控制表_pb.Size = New Size(nw * AX2(16) / ZX1, nh * AY2(16) / ZY1)
            倉儲分區控制表_pb.Location = New Point(nw * XX1(16) / ZX1, nh * XY1(16) / ZY1)

            倉儲庫存清單_pb.Size = New Size(nw * AX2(17) / ZX1, nh * AY2(17) / ZY1)
            倉儲庫存清單_pb.Location = New Point(nw * XX1(17) / ZX1, nh * XY1(17) / ZY1)

            盤盈盤損控制表_pb.Size = New Size(nw * AX2(18) / ZX1, nh * AY2(18) / ZY1)
            盤盈盤損控制表_pb.Location = New Point(nw * XX1(18) / ZX1, nh * XY1(18) / ZY1)

            倉儲入庫驗收_pb.Size = New Size(nw * AX2(19) / ZX1, nh * AY2(19) / ZY1)
            倉儲入庫驗收_pb.Location = New Point(nw * XX1(19) / ZX1, nh * XY1(19) / ZY1)

            採購退貨審核_pb.Size = New Size(nw * AX2(20) / ZX1, nh * AY2(20) / ZY1)
            採購退貨審核_pb.Location = New Point(nw * XX1(20) / ZX1, nh * XY1(20) / ZY1)

            採購退貨清單_pb.Size = New Size(nw * AX2(21) / ZX1, nh * AY2(21) / ZY1)
            採購退貨清單_pb.Location = New Point(nw * XX1(21) / ZX1, nh * XY1(21) / ZY1)

            採購需求申請_pb.Size = New Size(nw * AX2(22) / ZX1, nh * AY2(22) / ZY1)
            採購需求申請_pb.Location = New Point(nw * XX1(22) / ZX1, nh * XY1(22) / ZY1)

            供應商資料管理_pb.Size = New Size(nw * AX2(23) / ZX1, nh * AY2(23) / ZY1)
            供應商資料管理_pb.Location = New Point(nw * XX1(23) / ZX1, nh * XY1(23) / ZY1)

            採購控制表_pb.Size = New Size(nw * AX2(24) / ZX1, nh * AY2(24) / ZY1)
            採購控制表_pb.Location = New Point(nw * XX1(24) / ZX1, nh * XY1(24) / ZY1)

            採購退貨申請_pb.Size = New Size(nw * AX2(25) / ZX1, nh * AY2(25) / ZY1)
            採購退貨申請_pb.Location = New Point(nw * XX1(25) / ZX1, nh * XY1(25) / ZY1)

            採購單申請_pb.Size = New Size(nw * AX2(26) / ZX1, nh * AY2(26) / ZY1)
            採購單申請_pb.Location = New Point(nw * XX1(26) / ZX1, nh * XY1(26) / ZY1)

            生產控制表_pb.Size = New Size(nw * AX2(27) / ZX1, nh * AY2(27) / ZY1)
            生產控制表_pb.Location = New Point(nw * XX1(27) / ZX1, nh * XY1(27) / ZY1)

            生產領料_pb.Size = New Size(nw * AX2(28) / ZX1, nh * AY2(28) / ZY1)
            生產領料_pb.Location = New Point(nw * XX1(28) / ZX1, nh * XY1(28) / ZY1)

            完工入庫_pb.Size = New Size(nw * AX2(29) / ZX1, nh * AY2(29) / ZY1)
            完工入庫_pb.Location = New Point(nw * XX1(29) / ZX1, nh * XY1(29) / ZY1)

            員工資料表_pb.Size = New Size(nw * AX2(30) / ZX1, nh * AY2(30) / ZY1)
            員工資料表_pb.Location = New Point(nw * XX1(30) / ZX1, nh * XY1(30) / ZY1)

            ' A picture box is paired with its button only by index: here both names match, but at
            ' index 36 the button 收支單一覽表_bt pairs with 財務收支單一覽表_pb, so looking up pairs by name
            ' would not find that one.
            ID卡配置設定_pb.Size = New Size(nw * AX2(31) / ZX1, nh * AY2(31) / ZY1)
            ID卡配置設定_pb.Location = New Point(nw * XX1(31) / ZX1, nh * XY1(31) / ZY1)

            支票收支單申請_pb.Size = New Size(nw * AX2(32) / ZX1, nh * AY2(32) / ZY1)
            支票收支單申請_pb.Location = New Point(nw * XX1(32) / ZX1, nh * XY1(32) / ZY1)

            現金收支單申請_pb.Size = New Size(nw * AX2(33) / ZX1, nh * AY2(33) / ZY1)
            現金收支單申請_pb.Location = New Point(nw * XX1(33) / ZX1, nh * XY1(33) / ZY1)

            票務控制表_pb.Size = New Size(nw * AX2(34) / ZX1, nh * AY2(34) / ZY1)
            票務控制表_pb.Location = New Point(nw * XX1(34) / ZX1, nh * XY1(34) / ZY1)

            財務收支單審核_pb.Size = New Size(nw * AX2(35) / ZX1, nh * AY2(35) / ZY1)
            財務收支單審核_pb.Location = New Point(nw * XX1(35) / ZX1, nh * XY1(35) / ZY1)

            財務收支單一覽表_pb.Size = New Size(nw * AX2(36) / ZX1, nh * AY2(36) / ZY1)
            財務收支單一覽表_pb.Location = New Point(nw * XX1(36) / ZX1, nh * XY1(36) / ZY1)

            收支單對帳表_pb.Size = New Size(nw * AX2(37) / ZX1, nh * AY2(37) / ZY1)
            收支單對帳表_pb.Location = New Point(nw * XX1(37) / ZX1, nh * XY1(37) / ZY1)

            財務收支決算表_pb.Size = New Size(nw * AX2(38) / ZX1, nh * AY2(38) / ZY1)
            財務收支決算表_pb.Location = New Point(nw * XX1(38) / ZX1, nh * XY1(38) / ZY1)

            司機佣金計算_pb.Size = New Size(nw * AX2(39) / ZX1, nh * AY2(39) / ZY1)
            司機佣金計算_pb.Location = New Point(nw * XX1(39) / ZX1, nh * XY1(39) / ZY1)

            業務佣金計算_pb.Size = New Size(nw * AX2(40) / ZX1, nh * AY2(40) / ZY1)
            業務佣金計算_pb.Location = New Point(nw * XX1(40) / ZX1, nh * XY1(40) / ZY1)

            應付賬款控制表_pb.Size = New Size(nw * AX2(41) / ZX1, nh * AY2(41) / ZY1)
            應付賬款控制表_pb.Location = New Point(nw * XX1(41) / ZX1, nh * XY1(41) / ZY1)

            營運狀態檢視表_pb.Size = New Size(nw * AX2(42) / ZX1, nh * AY2(42) / ZY1)
            營運狀態檢視表_pb.Location = New Point(nw * XX1(42) / ZX1, nh * XY1(42) / ZY1)

            應收帳款控制表_pb.Size = New Size(nw * AX2(43) / ZX1, nh * AY2(43) / ZY1)
            應收帳款控制表_pb.Location = New Point(nw * XX1(43) / ZX1, nh * XY1(43) / ZY1)

            車輛保養紀錄表_pb.Size = New Size(nw * AX2(44) / ZX1, nh * AY2(44) / ZY1)
            車輛保養紀錄表_pb.Location = New Point(nw * XX1(44) / ZX1, nh * XY1(44) / ZY1)

            系統使用者管理_pb.Size = New Size(nw * AX2(45) / ZX1, nh * AY2(45) / ZY1)
            系統使用者管理_pb.Location = New Point(nw * XX1(45) / ZX1, nh * XY1(45) / ZY1)

            系統通用變數管理_pb.Size = New Size(nw * AX2(46) / ZX1, nh * AY2(46) / ZY1)
            系統通用變數管理_pb.Location = New Point(nw * XX1(46) / ZX1, nh * XY1(46) / ZY1)

            系統編碼規則1_pb.Size = New Size(nw * AX2(47) / ZX1, nh * AY2(47) / ZY1)
            系統編碼規則1_pb.Location = New Point(nw * XX1(47) / ZX1, nh * XY1(47) / ZY1)

            系統執行檔版本管理_pb.Size = New Size(nw * AX2(48) / ZX1, nh * AY2(48) / ZY1)
            系統執行檔版本管理_pb.Location = New Point(nw * XX1(48) / ZX1, nh * XY1(48) / ZY1)

            簽名檔管理_pb.Size = New Size(nw * AX2(49) / ZX1, nh * AY2(49) / ZY1)
            簽名檔管理_pb.Location = New Point(nw * XX1(49) / ZX1, nh * XY1(49) / ZY1)

            盤盈盤損審核_pb.Size = New Size(nw * AX2(50) / ZX1, nh * AY2(50) / ZY1)
            盤盈盤損審核_pb.Location = New Point(nw * XX1(50) / ZX1, nh * XY1(50) / ZY1)

            '英文Label資料----------------------------------------------------------------------------------------------------

            Label1.Size = New Size(nw * QX2(0) / ZX1, nh * QY2(0) / ZY1)
            ' Labels use a third set of arrays, QX2/QY2 for size and WX1/WY1 for position, still
            ' divided by ZX1 and ZY1; LabelN reads index N - 1, so Label1 uses index 0.
            Label1.Location = New Point(nw * WX1(0) / ZX1, nh * WY1(0) / ZY1)

            ' Only indexes 0 to 10 are read from the label arrays, so QX2, QY2, WX1 and WY1 need
            ' at least 11 elements.
            Label2.Size = New Size(nw * QX2(1) / ZX1, nh * QY2(1) / ZY1)
            Label2.Location = New Point(nw * WX1(1) / ZX1, nh * WY1(1) / ZY1)

            Label3.Size = New Size(nw * QX2(2) / ZX1, nh * QY2(2) / ZY1)
            Label3.Location = New Point(nw * WX1(2) / ZX1, nh * WY1(2) / ZY1)

            Label4.Size = New Size(nw * QX2(3) / ZX1, nh * QY2(3) / ZY1)
            Label4.Location = New Point(nw * WX1(3) / ZX1, nh * WY1(3) / ZY1)

            ' Label indexes are separate from button and picture-box indexes; the three groups
            ' read different arrays, so reordering one group's entries leaves the others
            ' unchanged.
            Label5.Size = New Size(nw * QX2(4) / ZX1, nh * QY2(4) / ZY1)
            Label5.Location = New Point(nw * WX1(4) / ZX1, nh * WY1(4) / ZY1)

            Label6.Size = New Size(nw * QX2(5) / ZX1, nh * QY2(5) / ZY1)
            Label6.Location = New Point(nw * WX1(5) / ZX1, nh * WY1(5) / ZY1)

            Label7.Size = New Size(nw * QX2(6) / ZX1, nh * QY2(6) / ZY1)
            Label7.Location = New Point(nw * WX1(6) / ZX1, nh * WY1(6) / ZY1)

            ' Example: with nw = 1200, ZX1 = 600 and WX1(7) = 150, Label8's left edge is 1200 *
            ' 150 / 600 = 300.
            Label8.Size = New Size(nw * QX2(7) / ZX1, nh * QY2(7) / ZY1)
            Label8.Location = New Point(nw * WX1(7) / ZX1, nh * WY1(7) / ZY1)

            Label9.Size = New Size(nw * QX2(8) / ZX1, nh * QY2(8) / ZY1)
            Label9.Location = New Point(nw * WX1(8) / ZX1, nh * WY1(8) / ZY1)

            Label10.Size = New Size(nw * QX2(9) / ZX1, nh * QY2(9) / ZY1)
            Label10.Location = New Point(nw * WX1(9) / ZX1, nh * WY1(9) / ZY1)

            Label11.Size = New Size(nw * QX2(10) / ZX1, nh * QY2(10) / ZY1)
            ' Label11 is the last control placed; any other control on the panel keeps the bounds
            ' it already had, since nothing here moves it.
            Label11.Location = New Point(nw * WX1(10) / ZX1, nh * WY1(10) / ZY1)


        End If

        流程空間_p.BackgroundImage = My.Resources.SOP
        ' The old panel image is freed only after SOP is assigned, on both the layout and the skip
        ' path; each resize reloads SOP from resources, so without this disposal one bitmap per
        ' resize would be left to the garbage collector.
        If oldPanelImage IsNot Nothing Then oldPanelImage.Dispose()
        流程空間_p.BackgroundImageLayout = ImageLayout.Stretch

    End Sub

End Class


End Namespace
