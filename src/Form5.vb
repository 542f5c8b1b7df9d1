' Shows one user's typing history from a local SQL Server Compact database as a paged chart drawn
' on PictureBox1. Loading the form fills ComboBox1 with the names in uzTBL and selects the name
' showing on Form1. Button1 reads that name's rkTBL rows, sorted by jsu, into dSet2 and draws the
' first page. Each page plots up to 42 rows as three bars and a connecting line, with two text
' labels under each slot. Button2 and Button3 move the shared offset gi_start back or forward by
' 42 rows and redraw from the table Button1 filled, without querying again.
Imports System.Data.SqlServerCe

Public Class Form5
    ''' <summary>
    ''' Index in t_履歴 of the row drawn in the leftmost slot; Button1 and Form5_Load set it to 0, and
    ''' Button2 and Button3 move it in steps of 42.
    ''' </summary>
    Private gi_start As Integer
    Private gi_RecSu As Integer
    Private dAdp As SqlCeDataAdapter
    ''' <summary>
    ''' dSet holds the name list bound to ComboBox1; dSet2 holds the history rows for the chosen
    ''' name, which all three buttons draw from.
    ''' </summary>
    Private dSet As New DataSet("ＤＢ")
    Private dAdp2 As SqlCeDataAdapter
    Private dSet2 As New DataSet("ＤＢ２")
    Private con As New SqlCeConnection("Data Source=hirotypDB.sdf")

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Reset drops the previous table, so rows of a name chosen earlier do not stay alongside
        ' the new ones that Fill adds.
        dSet2.Reset()
        ' This handler draws the first page, so paging starts again from there.
        gi_start = 0
        con.Open()
        dAdp2 = New SqlCeDataAdapter("SELECT * FROM rkTBL WHERE nnm = @nnm ORDER BY jsu", con)
        ' The name is passed as a parameter rather than joined into the SQL text. ORDER BY jsu
        ' fixes the left-to-right order of the slots, and so which rows land on each page.
        dAdp2.SelectCommand.Parameters.AddWithValue("@nnm", ComboBox1.Text)
        ' Button2 and Button3 page through this table, so they do nothing until this handler has run.
        dAdp2.Fill(dSet2, "t_履歴")

        Dim g As Graphics
        Dim i, j, ji, ki As Integer
        Dim fnt As New Font("ＭＳ ゴシック", 10, FontStyle.Regular)
        Dim sf As New StringFormat
        sf.FormatFlags = StringFormatFlags.DirectionVertical

        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        '座標軸を描く。
        g = PictureBox1.CreateGraphics
        ' The Graphics comes from CreateGraphics, so the drawing goes straight onto the control's
        ' surface and lasts only until the control repaints. Each handler clears and redraws the
        ' whole chart.
        g.Clear(Color.White)
        ' The origin sits at pixel (100, 400), the vertical axis rises to y=50 and the horizontal
        ' axis runs to x=750. Every plotted value is subtracted from 400, so one unit of data is
        ' one pixel upward.
        g.DrawLine(New Pen(Color.Blue, 5), 100, 50, 100, 400)
        g.DrawLine(New Pen(Color.Blue, 5), 100, 400, 750, 400)
        '目盛を打つ。
        i = 0
        Do
            ' Str(i * 10 / 50) is i/5 with a leading space, and its last character is "0" exactly
            ' when i is a multiple of 50. For i=50 it gives " 10", a thick labelled blue line; for
            ' i=30 it gives " 6", a thin black line.
            If Microsoft.VisualBasic.Right(Str(i * 10 / 50), 1) = "0" Then
                g.DrawLine(New Pen(Color.Blue, 2), 100, 400 - i, 750, 400 - i)
                g.DrawString(i, fnt, Brushes.Blue, 60, 400 - i)
            Else
                g.DrawLine(New Pen(Color.Black, 1), 100, 400 - i, 750, 400 - i)
            End If
            i = i + 10
        Loop While i <= 350
        '縦軸の意味
        g.DrawString("タイピング数", fnt, Brushes.Blue, 5, 5)
        g.DrawString("分×１０", fnt, Brushes.Black, 5, 18)
        '凡例
        g.DrawLine(New Pen(Color.Black, 2), 380, 400 - 400 + 9, 395, 400 - 400 + 9)
        g.DrawString("タイピング" & vbCrLf & "時間", fnt, Brushes.Black, 400, 5)

        g.DrawLine(New Pen(Color.Green, 3), 480, 400 - 400 + 9, 495, 400 - 400 + 9)
        g.DrawString("正解", fnt, Brushes.Green, 500, 5)

        g.DrawLine(New Pen(Color.Red, 3), 580, 400 - 400 + 9, 595, 400 - 400 + 9)
        g.DrawString("誤解", fnt, Brushes.Red, 600, 5)

        g.DrawLine(New Pen(Color.YellowGreen, 3), 680, 400 - 400 + 9, 695, 400 - 400 + 9)
        g.DrawString("ロス", fnt, Brushes.YellowGreen, 700, 5)

        ' These captions head the two rows of vertical text under each slot, at y=415 and y=450.
        g.DrawString("実回数", fnt, Brushes.Brown, 55, 400 + 15)
        g.DrawString("日付", fnt, Brushes.Brown, 55, 400 + 15 + 35)


        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        '棒グラフの作成
        '１日分の棒グラフの作成
        If dSet2.Tables("t_履歴").Rows.Count <= 42 Then
            ' Slot i spans x from 110+15i to 116+15i, so the last slot, i=41, ends at 731, inside
            ' the 750-pixel axis. With 10 rows ki is 9; with no rows ki is -1 and the loop does
            ' not run.
            ki = dSet2.Tables("t_履歴").Rows.Count - 1
        Else
            ki = 41
        End If

        For i = 0 To ki
            'タイピング数（実行回数）
            j = dSet2.Tables("t_履歴").Rows(i)(12)
            ' Columns are read by position (12, 13, 14, then 1, 2 and 11), so they depend on the
            ' column order SELECT * returns from rkTBL. A bar's height in pixels is the value
            ' itself: 120 draws from y=400 up to y=280.
            g.DrawLine(New Pen(Color.Green, 3), 100 + 10 + i * 15, 400 - j, 100 + 10 + i * 15, 400 - 0)
            '誤打数
            j = dSet2.Tables("t_履歴").Rows(i)(13)
            g.DrawLine(New Pen(Color.Red, 3), 100 + 13 + i * 15, 400 - j, 100 + 13 + i * 15, 400 - 0)
            'ロス時間
            j = dSet2.Tables("t_履歴").Rows(i)(14)
            g.DrawLine(New Pen(Color.YellowGreen, 3), 100 + 16 + i * 15, 400 - j, 100 + 16 + i * 15, 400 - 0)
            '実回数
            g.DrawString(dSet2.Tables("t_履歴").Rows(i)(1), fnt, Brushes.Brown, 100 + 5 + i * 15, 400 + 15, sf)
            '登録日
            g.DrawString(dSet2.Tables("t_履歴").Rows(i)(2), fnt, Brushes.Brown, 100 + 5 + i * 15, 400 + 15 + 35, sf)
            'タイピング時間
            j = dSet2.Tables("t_履歴").Rows(i)(11) / 6
            ' Column 11 divided by 6 is a Double that the Integer assignment rounds, so 100 / 6 =
            ' 16.67 becomes 17. A segment joins this point to the next one, so the last slot, or a
            ' page of one row, gets no segment.
            If i + 1 <= ki Then
                'タイピング時間
                ji = dSet2.Tables("t_履歴").Rows(i + 1)(11) / 6
                g.DrawLine(New Pen(Color.Black, 2), 100 + 16 + i * 15, 400 - j, 100 + 16 + (i + 1) * 15, 400 - ji)
            End If
        Next i

        con.Close()

    End Sub

    Private Sub Form5_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' dSet2 has no table until Button1 runs, and the guards in Button2 and Button3 depend on
        ' that.
        gi_start = 0
        dSet.Reset()
        con.Open()
        dAdp = New SqlCeDataAdapter("SELECT nnm FROM uzTBL", con)
        dAdp.Fill(dSet, "t_ユーザ")
        ' ComboBox1 displays nnm from the bound name table. Setting Text afterwards selects the
        ' name showing on Form1's ComboBox1, which Button1 then uses as the query parameter.
        ComboBox1.DataSource = dSet.Tables("t_ユーザ")
        ComboBox1.DisplayMember = "nnm"
        ComboBox1.Text = Form1.ComboBox1.Text
        con.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Without the table, no name has been loaded yet and there is nothing to page through.
        If dSet2.Tables("t_履歴") Is Nothing Then Exit Sub
        Dim g As Graphics
        Dim i, j, ji, ki As Integer
        Dim fnt As New Font("ＭＳ ゴシック", 10, FontStyle.Regular)
        Dim sf As New StringFormat
        sf.FormatFlags = StringFormatFlags.DirectionVertical

        '前へ

        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        '座標軸を描く。
        g = PictureBox1.CreateGraphics
        g.Clear(Color.White)
        g.DrawLine(New Pen(Color.Blue, 5), 100, 50, 100, 400)
        g.DrawLine(New Pen(Color.Blue, 5), 100, 400, 750, 400)
        '目盛を打つ。
        i = 0
        Do
            If Microsoft.VisualBasic.Right(Str(i * 10 / 50), 1) = "0" Then
                g.DrawLine(New Pen(Color.Blue, 2), 100, 400 - i, 750, 400 - i)
                g.DrawString(i, fnt, Brushes.Blue, 60, 400 - i)
            Else
                g.DrawLine(New Pen(Color.Black, 1), 100, 400 - i, 750, 400 - i)
            End If
            i = i + 10
        Loop While i <= 350
        '縦軸の意味
        g.DrawString("タイピング数", fnt, Brushes.Blue, 5, 5)
        g.DrawString("分×１０", fnt, Brushes.Black, 5, 18)
        '凡例
        g.DrawLine(New Pen(Color.Black, 2), 380, 400 - 400 + 9, 395, 400 - 400 + 9)
        g.DrawString("タイピング" & vbCrLf & "時間", fnt, Brushes.Black, 400, 5)

        g.DrawLine(New Pen(Color.Green, 3), 480, 400 - 400 + 9, 495, 400 - 400 + 9)
        g.DrawString("正解", fnt, Brushes.Green, 500, 5)

        g.DrawLine(New Pen(Color.Red, 3), 580, 400 - 400 + 9, 595, 400 - 400 + 9)
        g.DrawString("誤解", fnt, Brushes.Red, 600, 5)

        g.DrawLine(New Pen(Color.YellowGreen, 3), 680, 400 - 400 + 9, 695, 400 - 400 + 9)
        g.DrawString("ロス", fnt, Brushes.YellowGreen, 700, 5)

        g.DrawString("実回数", fnt, Brushes.Brown, 55, 400 + 15)
        g.DrawString("日付", fnt, Brushes.Brown, 55, 400 + 15 + 35)


        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        '棒グラフの作成
        '１日分の棒グラフの作成
        gi_start = gi_start - 42
        ' Moving back from the first page keeps the offset at 0, so a click there just redraws
        ' rows 0 to 41.
        If gi_start < 0 Then
            gi_start = 0
        End If
        ' ki is the last slot index for this page: the rows left from gi_start, capped at 41. With
        ' 100 rows and the offset going from 84 to 42, 100-1-42 = 57 is not below 41, so rows 42
        ' to 83 are drawn.
        If dSet2.Tables("t_履歴").Rows.Count - 1 - gi_start < 41 Then
            ki = dSet2.Tables("t_履歴").Rows.Count - 1 - gi_start
        Else
            ki = 41
        End If

        For i = 0 To ki
            'タイピング数（実行回数）
            j = dSet2.Tables("t_履歴").Rows(i + gi_start)(12)
            g.DrawLine(New Pen(Color.Green, 3), 100 + 10 + i * 15, 400 - j, 100 + 10 + i * 15, 400 - 0)
            '誤打数
            j = dSet2.Tables("t_履歴").Rows(i + gi_start)(13)
            g.DrawLine(New Pen(Color.Red, 3), 100 + 13 + i * 15, 400 - j, 100 + 13 + i * 15, 400 - 0)
            'ロス時間
            j = dSet2.Tables("t_履歴").Rows(i + gi_start)(14)
            g.DrawLine(New Pen(Color.YellowGreen, 3), 100 + 16 + i * 15, 400 - j, 100 + 16 + i * 15, 400 - 0)
            '実回数
            g.DrawString(dSet2.Tables("t_履歴").Rows(i + gi_start)(1), fnt, Brushes.Brown, 100 + 5 + i * 15, 400 + 15, sf)
            '登録日
            g.DrawString(dSet2.Tables("t_履歴").Rows(i + gi_start)(2), fnt, Brushes.Brown, 100 + 5 + i * 15, 400 + 15 + 35, sf)
            'タイピング時間
            j = dSet2.Tables("t_履歴").Rows(i + gi_start)(11) / 6
            If i + 1 <= ki Then
                'タイピング時間
                ji = dSet2.Tables("t_履歴").Rows(i + 1 + gi_start)(11) / 6
                g.DrawLine(New Pen(Color.Black, 2), 100 + 16 + i * 15, 400 - j, 100 + 16 + (i + 1) * 15, 400 - ji)
            End If
        Next i

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Without the table, no name has been loaded yet and there is nothing to page forward
        ' through.
        If dSet2.Tables("t_履歴") Is Nothing Then Exit Sub
        Dim g As Graphics
        Dim i, j, ji, ki As Integer
        Dim fnt As New Font("ＭＳ ゴシック", 10, FontStyle.Regular)
        Dim sf As New StringFormat
        sf.FormatFlags = StringFormatFlags.DirectionVertical
        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        '座標軸を描く。
        g = PictureBox1.CreateGraphics
        g.Clear(Color.White)
        g.DrawLine(New Pen(Color.Blue, 5), 100, 50, 100, 400)
        g.DrawLine(New Pen(Color.Blue, 5), 100, 400, 750, 400)
        '目盛を打つ。
        i = 0
        Do
            If Microsoft.VisualBasic.Right(Str(i * 10 / 50), 1) = "0" Then
                g.DrawLine(New Pen(Color.Blue, 2), 100, 400 - i, 750, 400 - i)
                g.DrawString(i, fnt, Brushes.Blue, 60, 400 - i)
            Else
                g.DrawLine(New Pen(Color.Black, 1), 100, 400 - i, 750, 400 - i)
            End If
            i = i + 10
        Loop While i <= 350
        '縦軸の意味
        g.DrawString("タイピング数", fnt, Brushes.Blue, 5, 5)
        g.DrawString("分×１０", fnt, Brushes.Black, 5, 18)
        '凡例
        g.DrawLine(New Pen(Color.Black, 2), 380, 400 - 400 + 9, 395, 400 - 400 + 9)
        g.DrawString("タイピング" & vbCrLf & "時間", fnt, Brushes.Black, 400, 5)

        g.DrawLine(New Pen(Color.Green, 3), 480, 400 - 400 + 9, 495, 400 - 400 + 9)
        g.DrawString("正解", fnt, Brushes.Green, 500, 5)

        g.DrawLine(New Pen(Color.Red, 3), 580, 400 - 400 + 9, 595, 400 - 400 + 9)
        g.DrawString("誤解", fnt, Brushes.Red, 600, 5)

        g.DrawLine(New Pen(Color.YellowGreen, 3), 680, 400 - 400 + 9, 695, 400 - 400 + 9)
        g.DrawString("ロス", fnt, Brushes.YellowGreen, 700, 5)

        g.DrawString("実回数", fnt, Brushes.Brown, 55, 400 + 15)
        g.DrawString("日付", fnt, Brushes.Brown, 55, 400 + 15 + 35)


        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        'oｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰoｰ
        '棒グラフの作成
        '１日分の棒グラフの作成
        If dSet2.Tables("t_履歴").Rows.Count - 42 - gi_start > 0 Then
            ' The offset moves only while rows remain past the current page. With 100 rows, 0
            ' becomes 42 and 42 becomes 84. At 84 the test gives 100-42-84 = -26 and fails, so
            ' further clicks redraw rows 84 to 99. With exactly 84 rows at offset 42 the test
            ' gives 0, so no empty page is reached.
            gi_start = gi_start + 42
        End If

        ki = dSet2.Tables("t_履歴").Rows.Count - 1 - gi_start
        ' With no rows, ki is -1 and the loop draws nothing.
        ' A page holds at most 42 sessions, indexes 0 to 41.
        If ki > 41 Then ki = 41

        For i = 0 To ki
            'タイピング数（実行回数）
            j = dSet2.Tables("t_履歴").Rows(i + gi_start)(12)
            g.DrawLine(New Pen(Color.Green, 3), 100 + 10 + i * 15, 400 - j, 100 + 10 + i * 15, 400 - 0)
            '誤打数
            j = dSet2.Tables("t_履歴").Rows(i + gi_start)(13)
            g.DrawLine(New Pen(Color.Red, 3), 100 + 13 + i * 15, 400 - j, 100 + 13 + i * 15, 400 - 0)
            'ロス時間
            j = dSet2.Tables("t_履歴").Rows(i + gi_start)(14)
            g.DrawLine(New Pen(Color.YellowGreen, 3), 100 + 16 + i * 15, 400 - j, 100 + 16 + i * 15, 400 - 0)
            '実回数
            g.DrawString(dSet2.Tables("t_履歴").Rows(i + gi_start)(1), fnt, Brushes.Brown, 100 + 5 + i * 15, 400 + 15, sf)
            '登録日
            g.DrawString(dSet2.Tables("t_履歴").Rows(i + gi_start)(2), fnt, Brushes.Brown, 100 + 5 + i * 15, 400 + 15 + 35, sf)
            'タイピング時間
            j = dSet2.Tables("t_履歴").Rows(i + gi_start)(11) / 6
            ' As in Button1, the segment needs the next row within this page, which is read at i +
            ' 1 + gi_start.
            If i + 1 <= ki Then
                'タイピング時間
                ji = dSet2.Tables("t_履歴").Rows(i + 1 + gi_start)(11) / 6
                g.DrawLine(New Pen(Color.Black, 2), 100 + 16 + i * 15, 400 - j, 100 + 16 + (i + 1) * 15, 400 - ji)
            End If
        Next i
    End Sub
End Class
