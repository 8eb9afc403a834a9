' Holds the row-selection handlers for two grids, the input checks and period ordering used before
' a comparison is built, and the printing of the monthly comparison sheet. The shared chk_
' functions check that a string is a number within a limited length and value range. setNobeYuka
' uses them to reset bad text box entries to zero. swap_from_to and swap_from_to_one put each
' saved period pair in date order. ScrPrtBtn_Click shows a print dialog and attaches
' pd_PrintPageHikaku, wrapped by PrintAsImage, which draws one page from the saved period strings
' and the current texts and images of the form's labels and picture boxes.
Imports System.Drawing.Printing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stops the timer before anything else so that each start gives exactly one tick, then moves
    ''' focus to Text2_21 as a delayed focus change.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Text2_21.Focus()
    End Sub

    ''' <summary>
    ''' Leaves only the clicked row selected by unselecting every other row index. The range of rows
    ''' cleared follows dataTableIn's row count, not a count read from the grid itself.
    ''' </summary>
    Private Sub MSFlexGrid1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MSFlexGrid1.MouseUp
        Dim currow As Integer = MSFlexGrid1.CurrentCell.RowNumber
        Dim i As Integer

        For i = 0 To dataTableIn.Rows.Count - 1
            If i <> currow Then
                MSFlexGrid1.UnSelect(i)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same single-row selection as for MSFlexGrid1, with the row range taken from dataTableOut
    ''' instead.
    ''' </summary>
    Private Sub MSFlexGrid2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MSFlexGrid2.MouseUp
        Dim currow As Integer = MSFlexGrid2.CurrentCell.RowNumber
        Dim i As Integer

        For i = 0 To dataTableOut.Rows.Count - 1
            If i <> currow Then
                MSFlexGrid2.UnSelect(i)
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Normalises four input boxes in place. Text1_11 to Text1_13 must hold a positive whole number
    ''' of at most 10 characters, or they become 0. Zero and negative entries are also replaced, but
    ''' only with the same 0. Text2_17 must hold a positive number of at most 12 characters, or it
    ''' becomes "0". A valid entry is reformatted with at most two decimals.
    ''' </summary>
    Private Sub setNobeYuka()
        If Not chk_integer(Text1_11.Text) Then
            ' Assigning the Integer 0 to Text relies on implicit conversion to the string "0".
            Text1_11.Text = 0
        End If
        If Not chk_integer(Text1_12.Text) Then
            Text1_12.Text = 0
        End If
        If Not chk_integer(Text1_13.Text) Then
            Text1_13.Text = 0
        End If
        If Not chk_single(Text2_17.Text) Then
            Text2_17.Text = "0"
        Else
            ' "0.##" drops trailing zeros and rounds to two places. For example, "2.500" becomes
            ' "2.5", "3.456" becomes "3.46", and "4.0" becomes "4".
            Dim strFormat As String = Format(CSng(Text2_17.Text), "0.##")
            Text2_17.Text = strFormat
        End If

    End Sub
    '月間比較ページの場合に、選択した期間が前から後に指定されていない場合に入れ替える
    Private Function swap_from_to() As Boolean
        ' Returns False without touching anything when either saved string is empty. Otherwise
        ' both strings are converted with CType, which throws InvalidCastException if either one
        ' cannot be read as a date. True means the two values were exchanged.
        Dim strSwap As String
        If save_combo_multi_from = "" Or save_combo_multi_to = "" Then
            Return False
        End If
        ' Ticks compares the full date and time. Equal values do not count as greater, so they
        ' keep their order and the function returns False.
        If CType(save_combo_multi_from, Date).Ticks > CType(save_combo_multi_to, Date).Ticks Then
            strSwap = save_combo_multi_from
            save_combo_multi_from = save_combo_multi_to
            save_combo_multi_to = strSwap
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same ordering rule as swap_from_to, applied to the save_combo_one_from/to pair. These two
    ''' strings are the first two period fields drawn by pd_PrintPageHikaku.
    ''' </summary>
    Private Function swap_from_to_one() As Boolean
        Dim strSwap As String
        If save_combo_one_from = "" Or save_combo_one_to = "" Then
            Return False
        End If
        If CType(save_combo_one_from, Date).Ticks > CType(save_combo_one_to, Date).Ticks Then
            strSwap = save_combo_one_from
            save_combo_one_from = save_combo_one_to
            save_combo_one_to = strSwap
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Accepts a year string of 1 to 4 characters that IsNumeric accepts and whose CInt value lies
    ''' from 1 to 3000. The length check runs before IsNumeric and CInt, so longer input is rejected
    ''' without being converted.
    ''' </summary>
    Public Shared Function chk_y(ByVal src As String) As Boolean
        If src = "" Then
            Return False
        End If
        If src.Length > 4 Then
            Return False
        End If
        If IsNumeric(src) = False Then
            Return False
        End If
        If CInt(src) < 1 Or CInt(src) > 3000 Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Accepts a month string of at most two characters whose CInt value lies from 1 to 12. For
    ''' example, "0" and "13" fail, while "7" and "07" pass.
    ''' </summary>
    Public Shared Function chk_m(ByVal src As String) As Boolean
        If src = "" Then
            Return False
        End If
        If src.Length > 2 Then
            Return False
        End If
        If IsNumeric(src) = False Then
            Return False
        End If
        If CInt(src) < 1 Or CInt(src) > 12 Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Accepts only values that fit a positive Integer. The 10-character limit still lets
    ''' "9999999999" reach CInt, which then throws OverflowException; the catch turns that into
    ''' False. Zero and negative values return False as well.
    ''' </summary>
    Public Shared Function chk_integer(ByVal src As String) As Boolean
        If src = "" Then
            Return False
        End If
        If src.Length > 10 Then
            Return False
        End If
        If IsNumeric(src) = False Then
            Return False
        End If
        Try
            Dim b As Integer = CInt(src)
            If b <= 0 Then
                Return False
            End If
        Catch ex As OverflowException
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Same pattern as chk_integer, but converts with CSng and allows 12 characters. A value too
    ''' large for Single overflows and is caught, so the result is False. Zero and negative values
    ''' are rejected.
    ''' </summary>
    Public Shared Function chk_single(ByVal src As String) As Boolean
        If src = "" Then
            Return False
        End If
        If src.Length > 12 Then
            Return False
        End If
        If IsNumeric(src) = False Then
            Return False
        End If
        Try
            Dim b As Single = CSng(src)
            If b <= 0 Then
                Return False
            End If
        Catch ex As OverflowException
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Starts the dialog from a fresh PrinterSettings object. Only when the user confirms with OK
    ''' does it copy the chosen settings to a new PrintDocument, attach the page handler and print;
    ''' cancelling prints nothing.
    ''' </summary>
    Private Sub ScrPrtBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScrPrtBtn.Click
        Dim PrintSet As New System.Drawing.Printing.PrinterSettings
        Dim PrintFig As New System.Drawing.Printing.PrintDocument

        PrintDialog1.PrinterSettings = PrintSet

        If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then

            PrintFig.PrinterSettings = PrintDialog1.PrinterSettings

            ' The value attached is whatever PrintAsImage returns for the handler address. Because
            ' a new PrintDocument is created on each click, handlers do not pile up across
            ' repeated prints.
            AddHandler PrintFig.PrintPage, PrintAsImage(AddressOf pd_PrintPageHikaku)

            PrintFig.Print()
        End If
    End Sub
    ''' <summary>
    ''' Draws the whole comparison sheet on one page. It first draws a header bitmap and then the
    ''' form bitmap under it as a background. Over these it places the company and office lines, the
    ''' four period strings and the label texts and status images, all at fixed offsets. It sets
    ''' HasMorePages to False, so printing always ends after this page.
    ''' </summary>
    Private Sub pd_PrintPageHikaku( _
                ByVal sender As Object, _
                ByVal e As System.Drawing.Printing.PrintPageEventArgs _
                       )

        Dim rc As Rectangle
        Dim x, y, x1, y1 As Single

        Dim textToPrint As String
        Dim printLocationX As Single
        Dim printLocationY As Single
        ' Each array has 21 slots, 0 to 20. AllLabels2, KLabels and K1Labels fill only 0 to 5 and
        ' 17 to 19, and the code below reads them only at those indexes, so the empty middle slots
        ' are never used. Slot 20 is left empty in every array.
        Dim AllLabels1(20) As System.Windows.Forms.Label
        Dim AllLabels2(20) As System.Windows.Forms.Label

        Dim NLabels(20) As System.Windows.Forms.Label
        Dim KLabels(20) As System.Windows.Forms.Label

        Dim N1Labels(20) As System.Windows.Forms.Label
        Dim K1Labels(20) As System.Windows.Forms.Label
        Dim i As Integer

        Dim AllPictures1(20) As System.Windows.Forms.PictureBox
        Dim AllPictures2(20) As System.Windows.Forms.PictureBox

        AllLabels1(0) = Label_tou1_0
        AllLabels1(1) = Label_tou1_1
        AllLabels1(2) = Label_tou1_2
        AllLabels1(3) = Label_tou1_3
        AllLabels1(4) = Label_tou1_4
        AllLabels1(5) = Label_tou1_5
        AllLabels1(6) = Label_tou1_6
        AllLabels1(7) = Label_tou1_7
        AllLabels1(8) = Label_tou1_8
        AllLabels1(9) = Label_tou1_9
        AllLabels1(10) = Label_tou1_10
        AllLabels1(11) = Label_tou1_11
        AllLabels1(12) = Label_tou1_12
        AllLabels1(13) = Label_tou1_13
        AllLabels1(14) = Label_tou1_14
        AllLabels1(15) = Label_tou1_15
        AllLabels1(16) = Label_tou1_16

        AllLabels2(0) = Label_tou2_0
        AllLabels2(1) = Label_tou2_1
        AllLabels2(2) = Label_tou2_2
        AllLabels2(3) = Label_tou2_3
        AllLabels2(4) = Label_tou2_4
        AllLabels2(5) = Label_tou2_5
        AllLabels2(17) = Label_tou2_17
        AllLabels2(18) = Label_tou2_18
        AllLabels2(19) = Label_tou2_19

        NLabels(0) = Label_sen0_0
        NLabels(1) = Label_sen0_1
        NLabels(2) = Label_sen0_2
        NLabels(3) = Label_sen0_3
        NLabels(4) = Label_sen0_4
        NLabels(5) = Label_sen0_5
        NLabels(6) = Label_sen0_6
        NLabels(7) = Label_sen0_7
        NLabels(8) = Label_sen0_8
        NLabels(9) = Label_sen0_9
        NLabels(10) = Label_sen0_10
        NLabels(11) = Label_sen0_11
        NLabels(12) = Label_sen0_12
        NLabels(13) = Label_sen0_13
        NLabels(14) = Label_sen0_14
        NLabels(15) = Label_sen0_15
        NLabels(16) = Label_sen0_16

        KLabels(0) = Label_sen1_0
        KLabels(1) = Label_sen1_1
        KLabels(2) = Label_sen1_2
        KLabels(3) = Label_sen1_3
        KLabels(4) = Label_sen1_4
        KLabels(5) = Label_sen1_5
        KLabels(17) = Label_sen1_17
        KLabels(18) = Label_sen1_18
        KLabels(19) = Label_sen1_19

        N1Labels(0) = Label_rui0_0
        N1Labels(1) = Label_rui0_1
        N1Labels(2) = Label_rui0_2
        N1Labels(3) = Label_rui0_3
        N1Labels(4) = Label_rui0_4
        N1Labels(5) = Label_rui0_5
        N1Labels(6) = Label_rui0_6
        N1Labels(7) = Label_rui0_7
        N1Labels(8) = Label_rui0_8
        N1Labels(9) = Label_rui0_9
        N1Labels(10) = Label_rui0_10
        N1Labels(11) = Label_rui0_11
        N1Labels(12) = Label_rui0_12
        N1Labels(13) = Label_rui0_13
        N1Labels(14) = Label_rui0_14
        N1Labels(15) = Label_rui0_15
        N1Labels(16) = Label_rui0_16

        K1Labels(0) = Label_rui1_0
        K1Labels(1) = Label_rui1_1
        K1Labels(2) = Label_rui1_2
        K1Labels(3) = Label_rui1_3
        K1Labels(4) = Label_rui1_4
        K1Labels(5) = Label_rui1_5
        K1Labels(17) = Label_rui1_17
        K1Labels(18) = Label_rui1_18
        K1Labels(19) = Label_rui1_19

        AllPictures1(0) = Picture_sen_0
        AllPictures1(1) = Picture_sen_1
        AllPictures1(2) = Picture_sen_2
        AllPictures1(3) = Picture_sen_3
        AllPictures1(4) = Picture_sen_4
        AllPictures1(5) = Picture_sen_5
        AllPictures1(6) = Picture_sen_6
        AllPictures1(7) = Picture_sen_7
        AllPictures1(8) = Picture_sen_8
        AllPictures1(9) = Picture_sen_9
        AllPictures1(10) = Picture_sen_10
        AllPictures1(11) = Picture_sen_11
        AllPictures1(12) = Picture_sen_12
        AllPictures1(13) = Picture_sen_13
        AllPictures1(14) = Picture_sen_14
        AllPictures1(15) = Picture_sen_15
        AllPictures1(16) = Picture_sen_16
        AllPictures1(17) = Picture_sen_17
        AllPictures1(18) = Picture_sen_18
        AllPictures1(19) = Picture_sen_19

        AllPictures2(0) = Picture_hei_0
        AllPictures2(1) = Picture_hei_1
        AllPictures2(2) = Picture_hei_2
        AllPictures2(3) = Picture_hei_3
        AllPictures2(4) = Picture_hei_4
        AllPictures2(5) = Picture_hei_5
        AllPictures2(6) = Picture_hei_6
        AllPictures2(7) = Picture_hei_7
        AllPictures2(8) = Picture_hei_8
        AllPictures2(9) = Picture_hei_9
        AllPictures2(10) = Picture_hei_10
        AllPictures2(11) = Picture_hei_11
        AllPictures2(12) = Picture_hei_12
        AllPictures2(13) = Picture_hei_13
        AllPictures2(14) = Picture_hei_14
        AllPictures2(15) = Picture_hei_15
        AllPictures2(16) = Picture_hei_16
        AllPictures2(17) = Picture_hei_17
        AllPictures2(18) = Picture_hei_18
        AllPictures2(19) = Picture_hei_19

        ' Both fonts are created for each page and disposed at the end of the handler.
        Dim gFont1 As New Font("ＭＳ ゴシック", 10, FontStyle.Bold)
        Dim gFont2 As New Font("ＭＳ Ｐゴシック", 8)

        Dim g As Graphics = e.Graphics

        ' Positions are given in millimetres through mm2inch. The header starts 20 from the
        ' top-left corner and measures 166.5 by 24.2.
        rc = New Rectangle(mm2inch(20), mm2inch(20), mm2inch(166.5), mm2inch(24.2))
        g.DrawImage(getBMPfromRes("tate_head_noco2.bmp"), rc)

        x = mm2inch(21)
        ' The body image starts 1 to the right of the header and directly below it, at 20 + 24.2 =
        ' 44.2. Every later field except the company and office lines is an offset from this x and
        ' y, so moving the body moves all of them.
        y = mm2inch(20) + mm2inch(24.2)

        rc = New Rectangle(x, y, mm2inch(170.2), mm2inch(172.3275))

        g.DrawImage(getBMPfromRes("月間比較.bmp"), rc)

        Dim s As String

        Dim tate_center As Integer

        ' tate_center is the right edge used to right-align text: x1 is 700 minus the measured
        ' width. For example, a name measuring 150 wide starts at 550 and ends at 700.
        tate_center = 700

        ' Each line is skipped when its string is empty. The two lines are drawn at fixed y values
        ' 104 and 120, not at offsets from y, so they do not follow the body image.
        If gCompany <> "" Then
            y1 = 104

            s = gCompany

            x1 = tate_center - CInt(e.Graphics.MeasureString(s, gFont1).Width)
            e.Graphics.DrawString(s, gFont1, Brushes.Black, x1, y1)

        End If

        If gJigyosyo <> "" Then
            y1 = 120

            s = gJigyosyo
            x1 = tate_center - CInt(e.Graphics.MeasureString(s, gFont1).Width)
            e.Graphics.DrawString(s, gFont1, Brushes.Black, x1, y1)
        End If

        ' The first pair of period strings sits on one row at offsets 31 and 138. The second pair
        ' sits at 449 and 465, and the last field takes its vertical offset from HEADER_HEIGHT
        ' rather than from a literal.
        printLocationX = x + dpi2inch2(31)
        printLocationY = y + dpi2inch2(66)
        textToPrint = save_combo_one_from
        draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(88), dpi2inch2(16), textToPrint, gFont2, Brushes.Black, 0, 1)

        printLocationX = x + dpi2inch2(138)
        printLocationY = y + dpi2inch2(66)
        textToPrint = save_combo_one_to
        draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(88), dpi2inch2(16), textToPrint, gFont2, Brushes.Black, 0, 1)

        printLocationX = x + dpi2inch2(449)
        printLocationY = y + dpi2inch2(64)
        textToPrint = save_combo_multi_from
        draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(88), dpi2inch2(16), textToPrint, gFont2, Brushes.Black, 0, 1)

        printLocationX = x + dpi2inch2(465)
        printLocationY = y + dpi2inch2(HEADER_HEIGHT)
        textToPrint = save_combo_multi_to
        draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(88), dpi2inch2(16), textToPrint, gFont2, Brushes.Black, 0, 1)

        ' Row i starts at offset 144 + 30·i, and rows 0 to 16 fill the table. For example, row 16
        ' starts at 624 and its 30-unit slot ends at 654.
        For i = 0 To 16

            printLocationX = x + dpi2inch2(149)
            printLocationY = y + dpi2inch2(144 + i * 30)
            textToPrint = AllLabels1(i).Text
            draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(51), dpi2inch2(29), textToPrint, gFont2, Brushes.Black, 1, 0)

            ' Each icon is a 24-unit square, set 3 units below its row top. For example, the row 2
            ' icon starts at 144 + 60 + 3 = 207. Graphics.DrawImage throws ArgumentNullException
            ' for a null image, so every picture box used here needs an Image when printing.
            e.Graphics.DrawImage(AllPictures1(i).Image, New RectangleF(x + dpi2inch2(321), y + dpi2inch2(144 + i * 30 + 3), dpi2inch2(24), dpi2inch2(24)))

            e.Graphics.DrawImage(AllPictures2(i).Image, New RectangleF(x + dpi2inch2(375), y + dpi2inch2(144 + i * 30 + 3), dpi2inch2(24), dpi2inch2(24)))

        Next i
        ' This column fills only rows 0 to 5 in the loop. Entries 17 to 19 are placed by hand
        ' below the table at 672, 706 and 736.
        For i = 0 To 5

            printLocationX = x + dpi2inch2(249)
            printLocationY = y + dpi2inch2(144 + i * 30)
            textToPrint = AllLabels2(i).Text
            draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(57), dpi2inch2(29), textToPrint, gFont2, Brushes.Black, 1, 0)
        Next i

        printLocationX = x + dpi2inch2(249)
        printLocationY = y + dpi2inch2(672)
        textToPrint = AllLabels2(17).Text
        draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(57), dpi2inch2(29), textToPrint, gFont2, Brushes.Black, 1, 0)

        printLocationX = x + dpi2inch2(249)
        printLocationY = y + dpi2inch2(706)
        textToPrint = AllLabels2(18).Text
        draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(57), dpi2inch2(29), textToPrint, gFont2, Brushes.Black, 1, 0)

        printLocationX = x + dpi2inch2(249)
        printLocationY = y + dpi2inch2(736)
        textToPrint = AllLabels2(19).Text
        draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(57), dpi2inch2(29), textToPrint, gFont2, Brushes.Black, 1, 0)

        ' The icons for entries 17 to 19 sit at 675, 709 and 739, which is each text row's top
        ' plus the same 3-unit inset used in the loop.
        e.Graphics.DrawImage(AllPictures1(17).Image, New RectangleF(x + dpi2inch2(321), y + dpi2inch2(675), dpi2inch2(24), dpi2inch2(24)))

        e.Graphics.DrawImage(AllPictures2(17).Image, New RectangleF(x + dpi2inch2(375), y + dpi2inch2(675), dpi2inch2(24), dpi2inch2(24)))

        e.Graphics.DrawImage(AllPictures1(18).Image, New RectangleF(x + dpi2inch2(321), y + dpi2inch2(709), dpi2inch2(24), dpi2inch2(24)))

        e.Graphics.DrawImage(AllPictures2(18).Image, New RectangleF(x + dpi2inch2(375), y + dpi2inch2(709), dpi2inch2(24), dpi2inch2(24)))

        e.Graphics.DrawImage(AllPictures1(19).Image, New RectangleF(x + dpi2inch2(321), y + dpi2inch2(739), dpi2inch2(24), dpi2inch2(24)))

        e.Graphics.DrawImage(AllPictures2(19).Image, New RectangleF(x + dpi2inch2(375), y + dpi2inch2(739), dpi2inch2(24), dpi2inch2(24)))

        ' The columns come in pairs 100 units apart: 149 and 249, 444 and 544, 619 and 719. The
        ' left column of each pair holds 17 rows with cells 51 wide. The right column holds rows 0
        ' to 5 and 17 to 19, with cells 57 or 58 wide.
        For i = 0 To 16

            printLocationX = x + dpi2inch2(444)
            printLocationY = y + dpi2inch2(144 + i * 30)
            textToPrint = NLabels(i).Text
            draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(51), dpi2inch2(29), textToPrint, gFont2, Brushes.Black, 1, 0)
        Next i
        For i = 0 To 5

            printLocationX = x + dpi2inch2(544)
            printLocationY = y + dpi2inch2(144 + i * 30)
            textToPrint = KLabels(i).Text
            draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(58), dpi2inch2(29), textToPrint, gFont2, Brushes.Black, 1, 0)
        Next i

        printLocationX = x + dpi2inch2(544)
        printLocationY = y + dpi2inch2(672)
        textToPrint = KLabels(17).Text
        draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(58), dpi2inch2(29), textToPrint, gFont2, Brushes.Black, 1, 0)

        printLocationX = x + dpi2inch2(544)
        printLocationY = y + dpi2inch2(706)
        textToPrint = KLabels(18).Text
        draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(58), dpi2inch2(29), textToPrint, gFont2, Brushes.Black, 1, 0)

        printLocationX = x + dpi2inch2(544)
        printLocationY = y + dpi2inch2(736)
        textToPrint = KLabels(19).Text
        draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(58), dpi2inch2(29), textToPrint, gFont2, Brushes.Black, 1, 0)

        For i = 0 To 16

            printLocationX = x + dpi2inch2(619)
            printLocationY = y + dpi2inch2(144 + i * 30)
            textToPrint = N1Labels(i).Text
            draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(51), dpi2inch2(29), textToPrint, gFont2, Brushes.Black, 1, 0)
        Next i
        For i = 0 To 5

            printLocationX = x + dpi2inch2(719)
            printLocationY = y + dpi2inch2(144 + i * 30)
            textToPrint = K1Labels(i).Text
            draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(58), dpi2inch2(29), textToPrint, gFont2, Brushes.Black, 1, 0)
        Next i

        printLocationX = x + dpi2inch2(719)
        printLocationY = y + dpi2inch2(672)
        textToPrint = K1Labels(17).Text
        draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(58), dpi2inch2(29), textToPrint, gFont2, Brushes.Black, 1, 0)

        printLocationX = x + dpi2inch2(719)
        printLocationY = y + dpi2inch2(706)
        textToPrint = K1Labels(18).Text
        draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(58), dpi2inch2(29), textToPrint, gFont2, Brushes.Black, 1, 0)

        printLocationX = x + dpi2inch2(719)
        printLocationY = y + dpi2inch2(736)
        textToPrint = K1Labels(19).Text
        draw_textbox(e.Graphics, printLocationX, printLocationY, dpi2inch2(58), dpi2inch2(29), textToPrint, gFont2, Brushes.Black, 1, 0)

        ' Setting this to False ends the print job after this one page.
        e.HasMorePages = False

        gFont1.Dispose()
        gFont2.Dispose()
    End Sub

End Class
