Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every control field is declared WithEvents, so event procedures elsewhere in this partial
    ''' class can attach with Handles clauses, and assigning a different control to one of these
    ''' fields moves those handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents PrintBtn As System.Windows.Forms.Button
    Friend WithEvents TopBtn1 As System.Windows.Forms.PictureBox
    Friend WithEvents TopBtn2 As System.Windows.Forms.PictureBox
    Friend WithEvents TopBtn3 As System.Windows.Forms.PictureBox
    Friend WithEvents TopBtn4 As System.Windows.Forms.PictureBox
    Friend WithEvents TopBtn0 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The TextBox fields form two numbered series declared out of order: the Text1 series has
    ''' suffixes 0 to 13 plus 20, and the Text2 series has 0 to 17 plus 20. Code that builds a
    ''' control name from a series and an index has to stay within those suffixes.
    ''' </summary>
    Friend WithEvents Text2_1 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_0 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_1 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_0 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_2 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_2 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_3 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_4 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_3 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_4 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_5 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_6 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_7 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_8 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_5 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_6 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_7 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_8 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_9 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_10 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_11 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_12 As System.Windows.Forms.TextBox
    Friend WithEvents Text1_13 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_17 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_9 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_10 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_11 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The Label_rui0 series runs without gaps from 0 to 12.
    ''' </summary>
    Friend WithEvents Label_rui0_12 As System.Windows.Forms.Label
    Friend WithEvents Label_rui0_11 As System.Windows.Forms.Label
    Friend WithEvents Label_rui0_10 As System.Windows.Forms.Label
    Friend WithEvents Label_rui0_9 As System.Windows.Forms.Label
    Friend WithEvents Label_rui0_8 As System.Windows.Forms.Label
    Friend WithEvents Label_rui0_7 As System.Windows.Forms.Label
    Friend WithEvents Label_rui0_6 As System.Windows.Forms.Label
    Friend WithEvents Label_rui0_5 As System.Windows.Forms.Label
    Friend WithEvents Label_rui0_4 As System.Windows.Forms.Label
    Friend WithEvents Label_rui0_3 As System.Windows.Forms.Label
    Friend WithEvents Label_rui0_2 As System.Windows.Forms.Label
    Friend WithEvents Label_rui0_1 As System.Windows.Forms.Label
    Friend WithEvents Label_rui0_0 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Label_sen1 series has only suffixes 0 to 5 and 17 to 19, while Label_sen0 covers 0 to
    ''' 16. Together they reach 0 to 19 and overlap at 0 to 5. The Label_tou2 and Label_tou1 series
    ''' below follow the same split.
    ''' </summary>
    Friend WithEvents Label_sen1_19 As System.Windows.Forms.Label
    Friend WithEvents Label_sen1_18 As System.Windows.Forms.Label
    Friend WithEvents Label_sen1_17 As System.Windows.Forms.Label
    Friend WithEvents Label_sen1_5 As System.Windows.Forms.Label
    Friend WithEvents Label_sen1_4 As System.Windows.Forms.Label
    Friend WithEvents Label_sen1_3 As System.Windows.Forms.Label
    Friend WithEvents Label_sen1_2 As System.Windows.Forms.Label
    Friend WithEvents Label_sen1_1 As System.Windows.Forms.Label
    Friend WithEvents Label_sen1_0 As System.Windows.Forms.Label
    Friend WithEvents Label_sen0_16 As System.Windows.Forms.Label
    Friend WithEvents Label_sen0_15 As System.Windows.Forms.Label
    Friend WithEvents Label_sen0_14 As System.Windows.Forms.Label
    Friend WithEvents Label_sen0_13 As System.Windows.Forms.Label
    Friend WithEvents Label_sen0_12 As System.Windows.Forms.Label
    Friend WithEvents Label_sen0_11 As System.Windows.Forms.Label
    Friend WithEvents Label_sen0_10 As System.Windows.Forms.Label
    Friend WithEvents Label_sen0_9 As System.Windows.Forms.Label
    Friend WithEvents Label_sen0_8 As System.Windows.Forms.Label
    Friend WithEvents Label_sen0_7 As System.Windows.Forms.Label
    Friend WithEvents Label_sen0_6 As System.Windows.Forms.Label
    Friend WithEvents Label_sen0_5 As System.Windows.Forms.Label
    Friend WithEvents Label_sen0_4 As System.Windows.Forms.Label
    Friend WithEvents Label_sen0_3 As System.Windows.Forms.Label
    Friend WithEvents Label_sen0_2 As System.Windows.Forms.Label
    Friend WithEvents Label_sen0_1 As System.Windows.Forms.Label
    Friend WithEvents Label_sen0_0 As System.Windows.Forms.Label
    Friend WithEvents Label_tou2_19 As System.Windows.Forms.Label
    Friend WithEvents Label_tou2_18 As System.Windows.Forms.Label
    Friend WithEvents Label_tou2_17 As System.Windows.Forms.Label
    Friend WithEvents Label_tou2_5 As System.Windows.Forms.Label
    Friend WithEvents Label_tou2_4 As System.Windows.Forms.Label
    Friend WithEvents Label_tou2_3 As System.Windows.Forms.Label
    Friend WithEvents Label_tou2_2 As System.Windows.Forms.Label
    Friend WithEvents Label_tou2_1 As System.Windows.Forms.Label
    Friend WithEvents Label_tou2_0 As System.Windows.Forms.Label
    Friend WithEvents Label_tou1_16 As System.Windows.Forms.Label
    Friend WithEvents Label_tou1_15 As System.Windows.Forms.Label
    Friend WithEvents Label_tou1_14 As System.Windows.Forms.Label
    Friend WithEvents Label_tou1_13 As System.Windows.Forms.Label
    Friend WithEvents Label_tou1_12 As System.Windows.Forms.Label
    Friend WithEvents Label_tou1_11 As System.Windows.Forms.Label
    Friend WithEvents Label_tou1_10 As System.Windows.Forms.Label
    Friend WithEvents Label_tou1_9 As System.Windows.Forms.Label
    Friend WithEvents Label_tou1_8 As System.Windows.Forms.Label
    Friend WithEvents Label_tou1_7 As System.Windows.Forms.Label
    Friend WithEvents Label_tou1_6 As System.Windows.Forms.Label
    Friend WithEvents Label_tou1_5 As System.Windows.Forms.Label
    Friend WithEvents Label_tou1_4 As System.Windows.Forms.Label
    Friend WithEvents Label_tou1_3 As System.Windows.Forms.Label
    Friend WithEvents Label_tou1_2 As System.Windows.Forms.Label
    Friend WithEvents Label_tou1_1 As System.Windows.Forms.Label
    Friend WithEvents Label_tou1_0 As System.Windows.Forms.Label
    Friend WithEvents Command_kantan_ok As System.Windows.Forms.Button
    Friend WithEvents PanelHead As System.Windows.Forms.Panel
    ''' <summary>
    ''' BASE0 is a PictureBox while BASE1 to BASE5 are Panels. Code that handles BASE0 to BASE5
    ''' together can only rely on members they share through Control.
    ''' </summary>
    Friend WithEvents BASE0 As System.Windows.Forms.PictureBox
    Friend WithEvents PanelBase As System.Windows.Forms.Panel
    Friend WithEvents InputLabel0 As System.Windows.Forms.Label
    Friend WithEvents InputLabel1 As System.Windows.Forms.Label
    Friend WithEvents InputLabel2 As System.Windows.Forms.Label
    Friend WithEvents InputLabel3 As System.Windows.Forms.Label
    Friend WithEvents InputLabel4 As System.Windows.Forms.Label
    Friend WithEvents InputLabel5 As System.Windows.Forms.Label
    ''' <summary>
    ''' ToggleButton0 to ToggleButton5, like TopBtn0 to TopBtn4 and TabOut, are PictureBox controls
    ''' rather than buttons. A PictureBox has no pressed or checked state of its own, so any toggled
    ''' look has to come from code that changes its image or appearance.
    ''' </summary>
    Friend WithEvents ToggleButton5 As System.Windows.Forms.PictureBox
    Friend WithEvents ToggleButton4 As System.Windows.Forms.PictureBox
    Friend WithEvents ToggleButton3 As System.Windows.Forms.PictureBox
    Friend WithEvents ToggleButton2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToggleButton1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' These fields carry suffix 20, which sits well past the other numbers in both series, so a
    ''' loop over contiguous indices starting at 0 will not reach them.
    ''' </summary>
    Friend WithEvents Text1_20 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_20 As System.Windows.Forms.TextBox
    Friend WithEvents Label_IN As System.Windows.Forms.Label
    Friend WithEvents ToggleButton0 As System.Windows.Forms.PictureBox
    Friend WithEvents TabOut As System.Windows.Forms.PictureBox
    Friend WithEvents BASE5 As System.Windows.Forms.Panel
    Friend WithEvents BASE4 As System.Windows.Forms.Panel
    Friend WithEvents BASE3 As System.Windows.Forms.Panel
    Friend WithEvents BASE2 As System.Windows.Forms.Panel
    Friend WithEvents BASE1 As System.Windows.Forms.Panel
    Friend WithEvents Combo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label_per As System.Windows.Forms.Label
    Friend WithEvents Label_kobetsu As System.Windows.Forms.Label
    Friend WithEvents Label_total As System.Windows.Forms.Label
    Friend WithEvents Label_sakugen_yen As System.Windows.Forms.Label
    Friend WithEvents Label_1_tsubo_kg As System.Windows.Forms.Label
    Friend WithEvents Label_1_man_kg As System.Windows.Forms.Label
    Friend WithEvents Label_total_co2 As System.Windows.Forms.Label
    Friend WithEvents Label_1_man_yen As System.Windows.Forms.Label
    Friend WithEvents Label_total_yen As System.Windows.Forms.Label
    Friend WithEvents TargetLabel As System.Windows.Forms.Label
    Friend WithEvents Text2_16 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_15 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_14 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_13 As System.Windows.Forms.TextBox
    Friend WithEvents Text2_12 As System.Windows.Forms.TextBox

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

#Region " 変数宣言 "
    ''' <summary>
    ''' Class-level Dim fields are Private, and Integer fields start at 0 until code assigns them.
    ''' Because 0 is also a valid list index, these two cannot tell "nothing chosen yet" apart from
    ''' the first item before their first assignment.
    ''' </summary>
    Dim oldInIndex As Integer
    Dim oldOutIndex As Integer

    ''' <summary>
    ''' A Double starts at 0.0. It is a binary floating-point value, so repeatedly adding decimal
    ''' amounts can leave small rounding residue that may show up when the total is formatted.
    ''' </summary>
    Dim co2total As Double

    Dim LastTabPage As Integer
    Dim LastIOTabPage As Integer

    Dim GlobalInSortMode As Integer
    Dim GlobalInSort As Integer

    Dim GlobalOutSortMode As Integer
    Dim GlobalOutSort As Integer

    ''' <summary>
    ''' As a Const, this value is substituted into each use at compile time and cannot be changed at
    ''' run time.
    ''' </summary>
    Const HEADER_HEIGHT As Integer = 86
    ' 簡単入力の登録ボタンの位置（集計欄の上、右寄せ）
    Const EDIT_BUTTON_X As Integer = 592
    Const EDIT_BUTTON_Y As Integer = 787

    ''' <summary>
    ''' A Boolean field starts as False until code sets it.
    ''' </summary>
    Dim GlobalKidouFlag As Boolean
#End Region

    ''' <summary>
    ''' This reference is Nothing until code assigns an instance, so any member access made through
    ''' it before then throws a NullReferenceException.
    ''' </summary>
    Dim gKankyoIni As KankyoIni
    ''' <summary>
    ''' String fields like this one start as Nothing, not as a zero-length string, until they are
    ''' assigned. Calling an instance member such as Length on one before assignment throws.
    ''' </summary>
    Dim gAppMode As String
    ''' <summary>
    ''' This is a bare file name with no folder. A file API given it as is resolves it against the
    ''' process's current working directory, which is not always the program's folder.
    ''' </summary>
    Const gIniFileName As String = "kankyo.xml"

    Dim gCompany As String    ' 会社名
    Dim gJigyosyo As String   ' 事業所名
    ''' <summary>
    ''' As an Integer, this holds only whole numbers. With Option Strict off, a Double assigned here
    ''' is rounded to even: 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Dim gSakugenMokuhyo As Integer
    Dim gHousin As String
    ''' <summary>
    ''' A Single keeps about seven significant digits. For example, 1234567.8 is stored as
    ''' 1234567.75, because at that size adjacent Single values are 0.125 apart.
    ''' </summary>
    Dim gNobeyuka As Single '延べ床面積
    ''' <summary>
    ''' Declared as an Integer, so fractional counts cannot be held here.
    ''' </summary>
    Dim gCar As Integer  ' 保有台数

    Dim gGyosyu As String    ' 業種（区分）
    Dim gArea As String      ' 地域
    Dim dataFilePath As String

    ''' <summary>
    ''' Both tables are Nothing until code creates them, so any access to their rows or columns has
    ''' to wait until they are built.
    ''' </summary>
    Dim dataTableIn As System.Data.DataTable
    Dim dataTableOut As System.Data.DataTable

    'メモリイメージ（印刷用）
    Dim memoryImage As Bitmap

    ''' <summary>
    ''' These selection bounds are kept as strings, so comparing two of them compares text, not
    ''' numbers; for example, "9" sorts after "10".
    ''' </summary>
    Dim prn_from_year As String
    Dim prn_to_year As String
    Dim save_combo_one_from As String
    Dim save_combo_one_to As String
    Dim save_combo_multi_from As String
    Dim save_combo_multi_to As String
    ''' <summary>
    ''' A Date field starts as Date.MinValue until it is assigned. Code checking whether a month has
    ''' been stored can compare against that value.
    ''' </summary>
    Dim save_combo_startYM As Date
    Dim save_combo_lastYM As Date

    'ガスデータ格納
    'データ数
    Dim gGasCount As Integer
    'ガス値データが編集されているか
    Dim gGasEdited As Boolean

#Region " 数値データ定数 "
    ''' <summary>
    ''' Year and month are kept as text. String comparison orders "10" before "9", so ordering
    ''' months needs a numeric conversion first.
    ''' </summary>
    Dim now_kantan_Y As String
    Dim now_kantan_M As String
    ''' <summary>
    ''' Being a Const Double, this value is compiled into each expression that uses it and is fixed
    ''' at run time.
    ''' </summary>
    Const SETAI_HEIKIN As Double = 5045.4
#End Region

#Region " 数値データ格納変数 "
#End Region

    ''' <summary>
    ''' This Win32 GDI call copies a block of pixels, nWidth by nHeight, from the source device
    ''' context at (nXSrc, nYSrc) to the destination context at (nXDest, nYDest), and dwRop picks
    ''' the raster operation. Both IntPtr arguments must be live device context handles that the
    ''' caller obtains and releases around the call. It is Shared, so no form instance is needed,
    ''' and it returns False when GDI reports failure.
    ''' </summary>
    <DllImport("gdi32.dll", EntryPoint:="BitBlt")>
    Private Shared Function BitBlt(ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
    End Function

End Class
