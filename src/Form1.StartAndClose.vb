' Startup, layout and shutdown for the main window. Main uses a named mutex so only one instance
' runs. Form1_Load reads settings (ReadIniData), loads the company file, lets the user confirm the
' names in dialog1, resets every display control, loads the data file and opens the last page.
' GlobalKidouFlag is False until that load finishes, and Form_Closing saves the data and settings
' only when it is True. The saved file name is built the same way in both places, from gCompany
' and gJigyosyo.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Xml.Serialization
Imports System.IO
Imports System.Environment

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    <STAThread()> _
    Public Shared Sub Main()
        ' 多重起動をチェックするMutex
        Dim m As New System.Threading.Mutex(False, "KankyoDaihuku")

        ' WaitOne(0) returns at once. False means another process already owns the mutex, so this
        ' instance shows a message and exits without opening a window.
        If m.WaitOne(0, False) = False Then
            Call MessageBox.Show("環境大福帳は既に起動しています。", _
                "環境大福帳", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Application.Run(New Form1())
        End If

        ' Keeps the mutex referenced until Application.Run returns, so it cannot be collected and
        ' released while the window is open.
        GC.KeepAlive(m)
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dlg As dialog1
        Dim basename As String
        Dim i As Integer

        ' Stays False until the data file is loaded. If Load fails before then, Form_Closing does
        ' not save over the file.
        GlobalKidouFlag = False
        ' Must come before ReadIniData, which assigns LastPage on this instance in the legacy-ini
        ' branch.
        gKankyoIni = New KankyoIni
        gAppMode = ""

        ReadIniData()

        ' All five GasData slots are created, but only slot 0 is reset, and the count starts at
        ' one.
        For i = 0 To 4
            gGasDatas(i) = New GasData
        Next
        gGasCount = 1
        gGasDatas(0).year = ""
        gGasDatas(0).month = ""
        gGasDatas(0).netsu = 0
        gGasDatas(0).value = 0
        gGasDatas(0).tani = 0

        ' In OLD mode the fixed name datain.txt is used and the company file is not preloaded. In
        ' any other mode, including "" when no settings file exists, the name comes from the
        ' stored company and office.
        If (gAppMode = "OLD") Then
            basename = "datain.txt"
        Else
            ' In VB an empty string equals vbNullString, so an empty office name also gives just
            ' the company name. For example, company "A" and office "B" give "A_B.txt", and
            ' company "A" with no office gives "A.txt".
            If gJigyosyo <> vbNullString Then
                basename = gCompany & "_" & gJigyosyo & ".txt"
            Else
                basename = gCompany & ".txt"
            End If

            ' Loads the stored company file before the dialog, which is then filled from gCompany,
            ' gJigyosyo, gHousin and gSakugenMokuhyo.
            Call loadDataFromFile_Company(dataFilePath & basename)
        End If


        dlg = New dialog1
        dlg.CompanyName = gCompany
        dlg.OfficeName = gJigyosyo
        dlg.Housin = gHousin
        dlg.SakugenMokuhyo = gSakugenMokuhyo

        dlg.DLGMode = 0
        dlg.ShowDialog()

        ' If the user changed the company or office name, the file name is rebuilt from the new
        ' names. If that file does not exist, basename becomes "", so the later load receives only
        ' the folder path.
        If (gAppMode <> "OLD") AndAlso _
            ((gCompany <> dlg.CompanyName) Or (gJigyosyo <> dlg.OfficeName)) Then

            If dlg.OfficeName <> "" Then
                basename = dlg.CompanyName & "_" & dlg.OfficeName & ".txt"
            Else
                basename = dlg.CompanyName & ".txt"
            End If
            If File.Exists(dataFilePath & basename) = False Then

                basename = ""
            End If
        End If

        gCompany = dlg.CompanyName
        gJigyosyo = dlg.OfficeName
        gHousin = dlg.Housin
        gSakugenMokuhyo = dlg.SakugenMokuhyo
        ' Any target outside 1..100 falls back to 5. For example, 0 or 150 become 5, and 100 is
        ' kept.
        If gSakugenMokuhyo < 1 Or gSakugenMokuhyo > 100 Then
            gSakugenMokuhyo = 5
        End If

        dlg.Dispose()

        Label_Kigyo.Text = gCompany
        Label_Jigyosyo.Text = gJigyosyo
        TargetLabel.Text = gHousin

        Call set_all_pos()

        ' Each page panel sits at the origin inside PanelBase, with a fixed width and its own
        ' scrolling height.
        BASE0.Location = New Point(0, 0)
        BASE0.Size = New Size(800, 5000)
        BASE1.Location = New Point(0, 0)
        BASE1.Size = New Size(800, 1036)
        BASE2.Location = New Point(0, 0)
        BASE2.Size = New Size(800, 753)
        BASE3.Location = New Point(0, 0)
        BASE3.Size = New Size(800, 708)
        BASE4.Location = New Point(0, 0)
        BASE4.Size = New Size(800, 810)
        BASE5.Location = New Point(0, 0)
        BASE5.Size = New Size(800, 589)


        PrintBtn.Visible = False
        ScrPrtBtn.Visible = False
        ' Clears all 20 CO2 slots and the total that label_per_draw divides by.
        For i = 0 To 19
            CarbonDioxideLevels(i) = 0
        Next i
        co2total = 0

        BASE0.Visible = False
        BASE1.Visible = False
        BASE2.Visible = False
        BASE3.Visible = False
        BASE4.Visible = False
        BASE5.Visible = False

        'デフォルトのソート方法を設定
        oldInIndex = 0
        oldOutIndex = 0
        GlobalInSortMode = 0
        GlobalInSort = 0
        GlobalOutSortMode = 0
        GlobalOutSort = 0

        save_combo_one_from = ""
        save_combo_one_to = ""
        save_combo_multi_from = ""
        save_combo_multi_to = ""
        save_combo_startYM = Nothing
        save_combo_lastYM = Nothing

        TableInDef()
        Label_IN.Text = getCategory(Get_IN(0))
        ToggleButton0.Image = getBMPfromRes("031電気off.bmp")
        Text1_20.Text = ""
        Text2_20.Text = ""
        DTPicker1.Value = Now

        TableOutDef()
        Label_OUT.Text = getCategory(Get_OUT(0))
        OutToggleButton0.Image = getBMPfromRes("032不燃ごみoff.bmp")
        Text2_21.Text = ""
        DTPicker2.Value = Now

        Text1_0.Text = Today.Year.ToString
        Text1_1.Text = Today.Month.ToString
        Text1_2.Text = ""
        Text1_3.Text = ""
        Text1_4.Text = ""
        Text1_5.Text = ""
        Text1_6.Text = ""
        Text1_7.Text = ""
        Text1_8.Text = ""
        Text1_9.Text = ""
        Text1_10.Text = ""
        Text1_11.Text = ""
        Text1_12.Text = ""
        Text1_13.Text = ""

        Text2_0.Text = ""
        Text2_1.Text = ""
        Text2_2.Text = ""
        Text2_3.Text = ""
        Text2_4.Text = ""
        Text2_5.Text = ""
        Text2_6.Text = ""
        Text2_7.Text = ""
        Text2_8.Text = ""
        Text2_9.Text = ""
        Text2_10.Text = ""
        Text2_11.Text = ""
        Text2_12.Text = ""
        Text2_13.Text = ""
        Text2_14.Text = ""
        Text2_15.Text = ""
        Text2_16.Text = ""
        Text2_17.Text = ""

        ' Combo3 lists only the first six IN categories. Its index is used directly as an index
        ' into CarbonDioxideLevels.
        With Combo3
            For i = 0 To 5
                .Items.Add(Get_IN(i))
            Next
        End With

        Label_total_yen.Text = "\ 0"
        Label_total_co2.Text = "0.0 Kg"
        Label_CO2_HOME.Text = ""

        Label_tou2_0.Text = ""
        Label_tou2_1.Text = ""
        Label_tou2_2.Text = ""
        Label_tou2_3.Text = ""
        Label_tou2_4.Text = ""
        Label_tou2_5.Text = ""
        Label_sen1_0.Text = ""
        Label_sen1_1.Text = ""
        Label_sen1_2.Text = ""
        Label_sen1_3.Text = ""
        Label_sen1_4.Text = ""
        Label_sen1_5.Text = ""
        Label_rui1_0.Text = ""
        Label_rui1_1.Text = ""
        Label_rui1_2.Text = ""
        Label_rui1_3.Text = ""
        Label_rui1_4.Text = ""
        Label_rui1_5.Text = ""

        Label_tou1_0.Text = ""
        Label_tou1_1.Text = ""
        Label_tou1_2.Text = ""
        Label_tou1_3.Text = ""
        Label_tou1_4.Text = ""
        Label_tou1_5.Text = ""
        Label_tou1_6.Text = ""
        Label_tou1_7.Text = ""
        Label_tou1_8.Text = ""
        Label_tou1_9.Text = ""
        Label_tou1_10.Text = ""
        Label_tou1_11.Text = ""
        Label_tou1_12.Text = ""
        Label_tou1_13.Text = ""
        Label_tou1_14.Text = ""
        Label_tou1_15.Text = ""
        Label_tou1_16.Text = ""
        Label_sen0_0.Text = ""
        Label_sen0_1.Text = ""
        Label_sen0_2.Text = ""
        Label_sen0_3.Text = ""
        Label_sen0_4.Text = ""
        Label_sen0_5.Text = ""
        Label_sen0_6.Text = ""
        Label_sen0_7.Text = ""
        Label_sen0_8.Text = ""
        Label_sen0_9.Text = ""
        Label_sen0_10.Text = ""
        Label_sen0_11.Text = ""
        Label_sen0_12.Text = ""
        Label_sen0_13.Text = ""
        Label_sen0_14.Text = ""
        Label_sen0_15.Text = ""
        Label_sen0_16.Text = ""
        Label_rui0_0.Text = ""
        Label_rui0_1.Text = ""
        Label_rui0_2.Text = ""
        Label_rui0_3.Text = ""
        Label_rui0_4.Text = ""
        Label_rui0_5.Text = ""
        Label_rui0_6.Text = ""
        Label_rui0_7.Text = ""
        Label_rui0_8.Text = ""
        Label_rui0_9.Text = ""
        Label_rui0_10.Text = ""
        Label_rui0_11.Text = ""
        Label_rui0_12.Text = ""
        Label_rui0_13.Text = ""
        Label_rui0_14.Text = ""
        Label_rui0_15.Text = ""
        Label_rui0_16.Text = ""
        Label_tou2_17.Text = ""
        Label_tou2_18.Text = ""
        Label_tou2_19.Text = ""
        Label_sen1_17.Text = ""
        Label_sen1_18.Text = ""
        Label_sen1_19.Text = ""
        Label_rui1_17.Text = ""
        Label_rui1_18.Text = ""
        Label_rui1_19.Text = ""

        ' The total checkbox uses colour 99. IN items use colours 0–8, and OUT items continue at
        ' 9–16, so each checkbox keeps one colour.
        Check1_0.Text = "総量"
        Check1_0.ForeColor = getColor(99)
        Check1_1.Text = Get_IN(0)
        Check1_1.ForeColor = getColor(0)
        Check1_2.Text = Get_IN(1)
        Check1_2.ForeColor = getColor(1)
        Check1_3.Text = Get_IN(2)
        Check1_3.ForeColor = getColor(2)
        Check1_4.Text = Get_IN(3)
        Check1_4.ForeColor = getColor(3)
        Check1_5.Text = Get_IN(4)
        Check1_5.ForeColor = getColor(4)
        Check1_6.Text = Get_IN(5)
        Check1_6.ForeColor = getColor(5)
        Check1_7.Text = Get_IN(6)
        Check1_7.ForeColor = getColor(6)
        Check1_8.Text = Get_IN(7)
        Check1_8.ForeColor = getColor(7)
        Check1_9.Text = Get_IN(8)
        Check1_9.ForeColor = getColor(8)

        Check1_10.Text = Get_OUT(0)
        Check1_10.ForeColor = getColor(9)
        Check1_11.Text = Get_OUT(1)
        Check1_11.ForeColor = getColor(10)
        Check1_12.Text = Get_OUT(2)
        Check1_12.ForeColor = getColor(11)
        Check1_13.Text = Get_OUT(3)
        Check1_13.ForeColor = getColor(12)
        Check1_14.Text = Get_OUT(4)
        Check1_14.ForeColor = getColor(13)
        Check1_15.Text = Get_OUT(5)
        Check1_15.ForeColor = getColor(14)
        Check1_16.Text = Get_OUT(6)
        Check1_16.ForeColor = getColor(15)
        Check1_17.Text = Get_OUT(7)
        Check1_17.ForeColor = getColor(16)

        Check1_0.Checked = True
        Check1_1.Checked = True
        Check1_2.Checked = True
        Check1_3.Checked = True
        Check1_4.Checked = True
        Check1_5.Checked = True
        Check1_6.Checked = True
        Check1_7.Checked = True
        Check1_8.Checked = True
        Check1_9.Checked = True
        Check1_10.Checked = True
        Check1_11.Checked = True
        Check1_12.Checked = True
        Check1_13.Checked = True
        Check1_14.Checked = True
        Check1_15.Checked = True
        Check1_16.Checked = True
        Check1_17.Checked = True

        Call setTips()

        ' Reads the data file chosen above. After this, GlobalKidouFlag allows saving on close.
        loadDataFromFile(dataFilePath & basename)
        GlobalKidouFlag = True

        ' データロード終了時にLastTabのデータを表示する
        Dim lastPage As Integer
        lastPage = gKankyoIni.LastPage
        ' LastPage comes from the settings file or the legacy ini. Any value outside 0..4 opens
        ' page 0.
        If lastPage < 0 Or lastPage > 4 Then
            lastPage = 0
        End If
        ' LastTabPage is set to -1, outside the valid page range, before the first TopBtn_Click.
        LastTabPage = -1
        LastIOTabPage = 0
        TopBtn_Click(lastPage)

        ' Double buffering is switched on only after the controls are set up. This reduces flicker
        ' from the repaint that draw_top_line does.
        Me.SetStyle(ControlStyles.UserPaint Or _
            ControlStyles.AllPaintingInWmPaint Or _
            ControlStyles.DoubleBuffer, True)

        Me.UpdateStyles()
    End Sub

    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' When minimized, the form is skipped, so PanelBase is not resized to a near-zero height.
        If WindowState = FormWindowState.Minimized Then
            Return
        End If

        ' The minimum size of 826×620 is enforced only in the Normal state. Setting Size raises
        ' Resize again, and the second pass finds the limits already met.
        If WindowState = FormWindowState.Normal Then
            If Me.Width < 826 Then
                Me.Location = New Point(Me.Left, Me.Top)
                Me.Size = New Size(826, Me.Height)
            End If

            If Me.Height < 620 Then
                Me.Location = New Point(Me.Left, Me.Top)
                Me.Size = New Size(Me.Width, 620)
            End If
        End If

        ' PanelBase fills the client area below the header. Its height is the form height minus
        ' HEADER_HEIGHT, the caption, and the top and bottom frame borders. Its width is the form
        ' width minus both side borders.
        PanelBase.Height = Me.Height - (HEADER_HEIGHT + SystemInformation.CaptionHeight + SystemInformation.FrameBorderSize.Height * 2)
        PanelBase.Width = Me.Width - SystemInformation.FrameBorderSize.Width * 2

        Call draw_top_line()

    End Sub

    Private Sub Form_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Call draw_top_line()
    End Sub

    Private Sub ReadIniData()
        ' The XML settings file in the program folder takes priority. The legacy kankyo.ini in the
        ' Windows folder is read only when the XML file is absent.
        Dim IniFullPath As String = AppDomain.CurrentDomain.BaseDirectory & gIniFileName

        ' This default data folder is kept unless the XML settings file names another one.
        dataFilePath = AppDomain.CurrentDomain.BaseDirectory

        If File.Exists(IniFullPath) Then
            Dim xmlser As New XmlSerializer(GetType(KankyoIni))
            Try

                ' If Deserialize throws, the assignment does not happen. gKankyoIni stays the
                ' fresh instance from Load, and gAppMode stays "".
                Using fs As New FileStream(IniFullPath, FileMode.Open)
                    gKankyoIni = xmlser.Deserialize(fs)
                End Using

                gAppMode = "NEW"
                gCompany = gKankyoIni.Kaisyamei
                gJigyosyo = gKankyoIni.Jigyosyomei

                If gKankyoIni.dataFilePath <> "" Then
                    dataFilePath = gKankyoIni.dataFilePath
                    ' Adds a trailing backslash so that file names can be appended directly. For
                    ' example, "D:\data" becomes "D:\data\".
                    If VB.Right(dataFilePath, 1) <> "\" Then
                        dataFilePath = dataFilePath & "\"
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show("An error occurred printing the file - " & ex.Message)
            End Try
        Else
            Dim Win32Path As String = GetEnvironmentVariable("windir")
            Dim myComm As New myCommon
            Dim tmp As String
            IniFullPath = Win32Path & "\kankyo.ini"
            If File.Exists(IniFullPath) Then
                gHousin = myComm.GetIniFile("kankyo.ini", "KIGYO", "MOKUHYO")
                ' The legacy ini stores line breaks in the target text as tabs. They are turned
                ' back into CRLF for display.
                gHousin = VB.Replace(gHousin, vbTab, vbCrLf)
                tmp = myComm.GetIniFile("kankyo.ini", "KIGYO", "SAKUGEN")
                gSakugenMokuhyo = CInt(tmp)
                tmp = myComm.GetIniFile("kankyo.ini", "SCREEN", "LastPage")
                gKankyoIni.LastPage = CInt(tmp)
                ' Marks legacy mode, which makes Form1_Load use datain.txt. If neither settings
                ' file exists, gAppMode stays "", and Load takes the company-file branch.
                gAppMode = "OLD"
            End If
        End If
    End Sub

    Private Sub Form_Closing(ByVal o As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Returns if another handler has already cancelled the close.
        If e.Cancel = True Then
            Return
        End If

        ' On page 1, check_kantan_input(2) returning False cancels the close, so the window stays
        ' open and nothing is saved.
        If LastTabPage = 1 Then
            If check_kantan_input(2) = False Then
                e.Cancel = True
                Return
            End If
        End If


        If GlobalKidouFlag = True Then
            Dim basename As String

            ' Same naming rule as Form1_Load. In OLD mode the data is saved to a company-named
            ' file rather than datain.txt.
            If gJigyosyo <> vbNullString Then
                basename = gCompany & "_" & gJigyosyo & ".txt"
            Else
                basename = gCompany & ".txt"
            End If
            saveDataToFile(dataFilePath & basename)


            ' Always writes the XML settings file. After a legacy start, the next start therefore
            ' runs in NEW mode and takes the company and data folder from this file.
            Dim IniFullPath As String = AppDomain.CurrentDomain.BaseDirectory & gIniFileName

            ' The current page is stored so the next Form1_Load can reopen it, after its range
            ' check.
            gKankyoIni.LastPage = LastTabPage
            gKankyoIni.Kaisyamei = gCompany
            gKankyoIni.Jigyosyomei = gJigyosyo
            gKankyoIni.dataFilePath = dataFilePath

            Dim xmlser As New XmlSerializer(GetType(KankyoIni))

            Dim fs As New FileStream(IniFullPath, FileMode.Create)
            xmlser.Serialize(fs, gKankyoIni)
            fs.Close()
        End If

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user commits a choice, not when SelectedIndex
    ''' is set in code.
    ''' </summary>
    Private Sub Combo3_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo3.SelectionChangeCommitted
        Call label_per_draw()
    End Sub

    Private Sub label_per_draw()
        Dim index As Integer = Combo3.SelectedIndex
        ' -1 means nothing is selected, and that value would be out of range for the array.
        If index < 0 Then Return

        ' Both the item and the total must be non-zero. Otherwise "0.0" and "0" are shown and no
        ' division by zero takes place. For example, 30 out of a total of 200 shows "30.0" and 15
        ' percent, and 1234.56 is shown as "1,234.6".
        If CarbonDioxideLevels(index) <> 0 And co2total <> 0 Then

            Label_kobetsu.Text = VB.Format(CarbonDioxideLevels(index), "#,##0.0")
            Label_per.Text = VB.Format(CarbonDioxideLevels(index) / co2total * 100, "0")
        Else
            Label_kobetsu.Text = "0.0"
            Label_per.Text = "0"
        End If

    End Sub

End Class
