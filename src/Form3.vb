''' <summary>
''' Runs a scrolling typing drill backed by a SQL Server Compact database. Form3_Load reads one
''' settings row, joins the selected practice text files into one string and splits it into numbered
''' entries, each with an optional bracketed reading that yomi_henkan turns into romaji.
''' Button1_Click puts the first character of the current entry onto the scroll line and starts
''' Timer1. On each tick Timer1_Tick scores the text that TextBox1_KeyUp has queued in gs_AtacText
''' since the previous tick, then shifts the line one cell left and feeds in the next character.
''' Three strings move in step, cell by cell: gs_TaipLine holds the characters, gs_AtacLine a marker
''' per cell, and gs_EnsyuString seven characters per cell giving entry index, character position
''' and a hit flag. Button2_Click saves counts and time only if Start was pressed, then closes the
''' form.
''' </summary>
Public Class Form3
    ''' <summary>
    ''' All selected source texts joined end to end, with one half-width space between pieces; the
    ''' parsing loop at the end of Form3_Load splits it into gs_EnsyuTbl on half-width spaces only.
    ''' </summary>
    Dim gs_EnsyuMoto As String
    ''' <summary>
    ''' Characters now on the scroll line, drawn in PictureBox2 with the 40-point font; half-width
    ''' text uses half-width cells and full-width text full-width cells, so one full-width cell
    ''' takes the room of two half-width ones.
    ''' </summary>
    Dim gs_TaipLine As String
    ''' <summary>
    ''' Number of cells in gs_TaipLine and gs_AtacLine: 20 or 10 after Start, then raised or lowered
    ''' by one in Timer1_Tick when half-width and full-width cells replace each other, so the line
    ''' keeps its width on screen.
    ''' </summary>
    Dim gi_TaipLine_mojisu As Integer
    Dim gi_TaipLine_Dscb(0 To 20) As Integer
    ''' <summary>
    ''' One marker per cell of gs_TaipLine: ･ or ・ for an empty cell, ! or ！ for a character still
    ''' to be typed, * or ＊ for one typed correctly; the half-width or full-width form follows the
    ''' width of the cell's character.
    ''' </summary>
    Dim gs_AtacLine As String
    Dim gi_AtacLine_Dscb As String
    ''' <summary>
    ''' "1" picks entries at random instead of in order; read from column 9 of the settings row and
    ''' saved with the session.
    ''' </summary>
    Dim gs_rand As String
    ''' <summary>
    ''' 0 shows no reading, 1 the romaji table and 2 the kana reading table; set by Button3 and
    ''' Button4 and read on every tick.
    ''' </summary>
    Dim gi_yomisw As Integer
    ''' <summary>
    ''' 1 until the first Start; while it is 1 Start also sets D1_Start, so later restarts keep
    ''' counting elapsed time from the first one.
    ''' </summary>
    Dim gi_FarStartSw As Integer
    ''' <summary>
    ''' Text seen at the previous Enter, compared with the next Enter to tell a
    ''' conversion-confirming Enter from a committing one.
    ''' </summary>
    Dim gs_SaveText As String
    Dim gi_Seikai As Integer
    Dim gi_Ayamari As Integer
    ''' <summary>
    ''' Index into gs_EnsyuTbl of the entry now being fed into the line; seeded from Label23 in
    ''' Form3_Load and written to uzTBL by Button2_Click.
    ''' </summary>
    Dim gi_MotoPoint As Integer
    Dim gi_MotoPoint_text As Integer
    ''' <summary>
    ''' Queue of committed input lines filled by TextBox1_KeyUp and drained and cleared on each
    ''' tick; gi_AtacText_ix is the next free slot, and the array has slots 0 to 100.
    ''' </summary>
    Dim gs_AtacText(0 To 100) As String
    Dim gi_AtacText_ix As Integer
    ''' <summary>
    ''' Parallel entry tables, indices 0 to 2000: the text to type, its bracketed reading, and the
    ''' romaji built from that reading by yomi_henkan.
    ''' </summary>
    Dim gs_EnsyuTbl(0 To 2000) As String
    Dim gs_EnsyuTbl_yomi(0 To 2000) As String
    Dim gs_EnsyuTbl_roma(0 To 2000) As String

    ''' <summary>
    ''' Width class of each entry's first character as returned by DscbChak: 1 half-width, 2
    ''' full-width; Button1_Click uses it to choose the marker kind for the first cell.
    ''' </summary>
    Dim gi_EnsyuTbl_Dscb(0 To 2000) As Integer
    ''' <summary>
    ''' Character position used by Button1_Click; since it is 0 before Start and reset to 0 on every
    ''' later Start, it is always 1 when used.
    ''' </summary>
    Dim gi_EnsyuIx As Integer
    Dim gi_EnsyuTblMax As Integer

    ''' <summary>
    ''' 1-based position in the current entry of the character last fed into the line; 0 means a
    ''' blank gap cell is being fed between two entries.
    ''' </summary>
    Dim gi_EnsyuTbl_Point As Integer
    ''' <summary>
    ''' Seven characters per cell of the scroll line: three-digit entry index, three-digit character
    ''' position, then a flag that is "1" while the character is pending and "0" once hit; gap cells
    ''' are six spaces and "0". Its length stays gi_TaipLine_mojisu times 7.
    ''' </summary>
    Dim gs_EnsyuString As String

    ''' <summary>
    ''' Elapsed minutes since D1_Start, as a fraction, refreshed each tick.
    ''' </summary>
    Dim gi_JtaipHun As Double
    ''' <summary>
    ''' Counts of correct keys, mistyped keys and characters that scrolled off untyped, shown as
    ''' three digits and saved to rkTBL.
    ''' </summary>
    Dim gi_SeikaiKaisu As Double
    Dim gi_GokaiKaisu As Double
    Dim gi_RosuKaisu As Double
    ''' <summary>
    ''' Planned minutes from column 11; when non-zero and reached, the end sound plays once.
    ''' </summary>
    Dim gi_YoteiTime As Integer
    ''' <summary>
    ''' "1" when the settings came from mstTBL, "0" when they came from tepTBL; saved with the
    ''' session.
    ''' </summary>
    Dim gs_Mastkubun As String
    ''' <summary>
    ''' Flags saved as a five-character string: slot 0 is set by alphabet rows, slot 1 by kana,
    ''' word, long-text and file selections.
    ''' </summary>
    Dim gs_MojiSyubetu(0 To 4) As String
    ''' <summary>
    ''' Flags saved as a three-character string: slot 0 for left-hand alphabet rows, slot 1 for
    ''' right-hand rows; kana and text selections set all three.
    ''' </summary>
    Dim gs_HandSyubetu(0 To 2) As String
    ''' <summary>
    ''' 1 once Start has been pressed; Button2_Click saves nothing and TrackBar1_Scroll leaves the
    ''' timer off while it is 0.
    ''' </summary>
    Dim gs_startclik As Integer
    ''' <summary>
    ''' Sum of the saved time column in rkTBL; saved times are minutes times 60, so dividing by 60
    ''' gives minutes for Label27.
    ''' </summary>
    Dim gi_RuikeJikan As Double
    ''' <summary>
    ''' Set to 1 after a first Enter on full-width text, so that a second Enter on the same text
    ''' commits it; any other key clears it.
    ''' </summary>
    Dim gi_KanjiEnter As Integer
    ''' <summary>
    ''' Set once the end sound has played so it plays only once per Start.
    ''' </summary>
    Dim gi_TaipEnd As Integer
    ''' <summary>
    ''' Loads the settings row, the comment labels and the practice text, and builds the entry
    ''' tables; the order matters because the text parse needs every file appended first and
    ''' yomi_henkan needs the parsed readings.
    ''' </summary>
    Private Sub Form3_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim li_EnsyuCnt As Integer
        Dim ls_CheckDir As String
        Dim lk_start As Integer
        Dim li_dir As Integer
        ' Default interval; the speed column of the settings row replaces it below.
        Timer1.Interval = 3000
        gi_AtacText_ix = 0
        gi_yomisw = 0
        gs_startclik = 0
        gi_EnsyuIx = 0
        gi_Seikai = 0
        gi_Ayamari = 0
        gs_EnsyuMoto = ""
        gi_JtaipHun = 0
        ' Marks that Start has not been pressed yet (see gi_FarStartSw).
        gi_FarStartSw = 1

        lk_start = 1
        Dim ls_monogatari As String
        Dim lo_now As Date          '開始日時取得用変数
        Dim lo_end As Date          '開始日時取得用変数

        Dim days As TimeSpan
        Dim li_Hiduke As Integer
        Dim li_ix As Integer

        Dim ls_san As String

        ls_monogatari = Label10.Text
        lo_now = Now()
        lo_end = CDate(Label15.Text)
        days = lo_now.Subtract(lo_end)
        li_Hiduke = days.Days
        ' li_dir becomes 1 when characters 15 and 11 of Label10 read "AK", or when no more than 31
        ' whole days have passed since the date in Label15; otherwise it is 0 and a column-5
        ' selection later closes the form.
        ls_san = Mid(ls_monogatari, 15, 1) & Mid(ls_monogatari, 11, 1)
        If ls_san = "AK" Then
            li_dir = 1
        Else
            If li_Hiduke > 31 Then
                li_dir = 0
            Else
                li_dir = 1
            End If
        End If
        For li_ix = 0 To 4
            gs_MojiSyubetu(li_ix) = "0"
        Next

        For li_ix = 0 To 2
            gs_HandSyubetu(li_ix) = "0"
        Next

        gs_TaipLine = Space(20)
        gs_AtacLine = "････････････････････"
        gi_TaipLine_mojisu = 20
        gs_EnsyuString = Space(120)
        gi_EnsyuTbl_Point = 1
        gi_SeikaiKaisu = 0
        gi_GokaiKaisu = 0
        gi_RosuKaisu = 0
        Label13.Text = Format(gi_SeikaiKaisu, "000")
        Label11.Text = Format(gi_GokaiKaisu, "000")
        Label24.Text = Format(gi_RosuKaisu, "000")

        RadioButton1.Checked = False

        ' This loop also reuses lk_start, leaving it at 21 rather than 0, so the first text
        ' appended below gets no leading space; after each append lk_start is 0 and later pieces
        ' get a separating space.
        For lk_start = 1 To gi_TaipLine_mojisu
            gi_TaipLine_Dscb(lk_start) = 1
        Next lk_start
        ' Label23 is converted to Integer implicitly here, so it must hold a number.
        gi_MotoPoint = Label23.Text

        dSet3.Reset()

        con.Open()

        ' Permanent exercises read their row from mstTBL by Label19 and total the past time from
        ' rkTBL; temporary ones read tepTBL by Label32 and keep the accumulated time at 0.
        If Not Label22.Text = "一時的演習" Then

            gs_Mastkubun = "1"
            dAdp3 = New System.Data.SqlServerCe.SqlCeDataAdapter("SELECT * FROM mstTBL WHERE nnm=@nnm AND ksu=@ksu", con)
            dAdp3.SelectCommand.Parameters.AddWithValue("@nnm", Label17.Text)
            dAdp3.SelectCommand.Parameters.AddWithValue("@ksu", Label19.Text)
            dAdp3.Fill(dSet3, "q_マスタ")
            Dim dSet4 As DataSet = New DataSet("q_集計") 'データセット
            Dim dAdp4 As System.Data.SqlServerCe.SqlCeDataAdapter
            ' One row comes back with the summed time and the row count for this user and number.
            dAdp4 = New System.Data.SqlServerCe.SqlCeDataAdapter("SELECT SUM(jtypmm),COUNT(*) FROM rkTBL  WHERE nnm=@nnm AND mstksu=@mstksu AND mstkbn= '0'", con)
            dAdp4.SelectCommand.Parameters.AddWithValue("@nnm", Label17.Text)
            dAdp4.SelectCommand.Parameters.AddWithValue("@mstksu", Label19.Text)
            dAdp4.Fill(dSet4, "q_集計")
            ' With zero matching rows SUM gives no value, so the count decides and the time is set
            ' to 0 instead of reading the sum.
            If dSet4.Tables("q_集計").Rows(0).Item(1) = 0 Then
                gi_RuikeJikan = 0
            Else
                gi_RuikeJikan = dSet4.Tables("q_集計").Rows(0).Item(0)
            End If

        Else
            '' レコードを選択

            gs_Mastkubun = "0"
            dAdp3 = New System.Data.SqlServerCe.SqlCeDataAdapter("SELECT * FROM tepTBL WHERE nnm=@nnm AND ksu=@ksu", con)
            dAdp3.SelectCommand.Parameters.AddWithValue("@nnm", Label17.Text)
            dAdp3.SelectCommand.Parameters.AddWithValue("@ksu", Label32.Text)
            dAdp3.Fill(dSet3, "q_マスタ")
        End If

        ls_CheckDir = System.IO.Directory.GetCurrentDirectory()


        ' Only the first row of the result is used; columns are read by position: 9 random flag,
        ' 11 planned minutes, 12 speed code, 3 to 8 the text selections.
        gs_rand = dSet3.Tables("q_マスタ").Rows(0).Item(9)
        Label2.Text = dSet3.Tables("q_マスタ").Rows(0).Item(11)
        gi_YoteiTime = dSet3.Tables("q_マスタ").Rows(0).Item(11)
        con.Close()


        Label5.Text = "00.0"
        Label27.Text = Format(gi_RuikeJikan / 60, "00.0")
        ' Speed codes "0", "1" and "2" set the tick interval and the slider position; any other
        ' value keeps 3000.
        Select Case dSet3.Tables("q_マスタ").Rows(0).Item(12)
            Case "0"
                Timer1.Interval = 3000
                TrackBar1.Value = 37
            Case "1"
                Timer1.Interval = 1750
                TrackBar1.Value = 56
            Case "2"
                Timer1.Interval = 500
                TrackBar1.Value = 100
        End Select
        Dim content As String = ""
        Dim lines(3) As String

        ' A six-character column 3 other than all zeros means some alphabet row is selected; its
        ' comment file's first four lines go into Label40 to Label43, and later kana or text
        ' selections overwrite them.
        If Not dSet3.Tables("q_マスタ").Rows(0).Item(3) = "000000" Then
            Label40.Text = ""
            Label41.Text = ""
            Label42.Text = ""
            Label43.Text = ""
            If System.IO.File.Exists(ls_CheckDir & "\コメント\アルファベット.dat") Then
                content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\コメント\アルファベット.dat", System.Text.Encoding.Default)
                lines = content.Split(vbNewLine)
                For li_ix = 0 To lines.Length - 1
                    Select Case li_ix
                        Case 0
                            Label40.Text = lines(li_ix)
                        Case 1
                            Label41.Text = lines(li_ix)
                        Case 2
                            Label42.Text = lines(li_ix)
                        Case 3
                            Label43.Text = lines(li_ix)

                    End Select

                Next li_ix

            End If

        End If

        ' Each of the six flags in column 3 appends one alphabet row file; files are read with
        ' ReadAllText's default encoding, unlike the kana files below.
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(3), 1, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\アルファベット\左手上段.txt")

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(0) = "1"
            gs_HandSyubetu(0) = "1"

        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(3), 2, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\アルファベット\左手中段.txt")

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(0) = "1"
            gs_HandSyubetu(0) = "1"
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(3), 3, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\アルファベット\左手下段.txt")

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(0) = "1"
            gs_HandSyubetu(0) = "1"

        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(3), 4, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\アルファベット\右手上段.txt")

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(0) = "1"
            gs_HandSyubetu(1) = "1"
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(3), 5, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\アルファベット\右手中段.txt")

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(0) = "1"
            gs_HandSyubetu(1) = "1"
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(3), 6, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\アルファベット\右手下段.txt")

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(0) = "1"
            gs_HandSyubetu(1) = "1"
        End If

        ' Column 4 holds kana row flags; the comment file is loaded the same way as for the
        ' alphabet rows.
        If Not dSet3.Tables("q_マスタ").Rows(0).Item(4) = "00000000000000000000" Then
            Label40.Text = ""
            Label41.Text = ""
            Label42.Text = ""
            Label43.Text = ""
            If System.IO.File.Exists(ls_CheckDir & "\コメント\かな.dat") Then
                content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\コメント\かな.dat", System.Text.Encoding.Default)
                lines = content.Split(vbNewLine)
                For li_ix = 0 To lines.Length - 1
                    Select Case li_ix
                        Case 0
                            Label40.Text = lines(li_ix)
                        Case 1
                            Label41.Text = lines(li_ix)
                        Case 2
                            Label42.Text = lines(li_ix)
                        Case 3
                            Label43.Text = lines(li_ix)

                    End Select

                Next li_ix

            End If

        End If
        ' Each set flag appends one kana row file read with the system's ANSI code page; the first
        ' 17 flag positions are checked.
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(4), 1, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\かな\あ行.txt", System.Text.Encoding.Default)

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(4), 2, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\かな\か行.txt", System.Text.Encoding.Default)

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(4), 3, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\かな\さ行.txt", System.Text.Encoding.Default)

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(4), 4, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\かな\た行.txt", System.Text.Encoding.Default)

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(4), 5, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\かな\な行.txt", System.Text.Encoding.Default)

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(4), 6, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\かな\は行.txt", System.Text.Encoding.Default)

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(4), 7, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\かな\ま行.txt", System.Text.Encoding.Default)

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(4), 8, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\かな\や行.txt", System.Text.Encoding.Default)

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(4), 9, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\かな\ら行.txt", System.Text.Encoding.Default)

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(4), 10, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\かな\わ・を・ん行.txt", System.Text.Encoding.Default)

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(4), 11, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\かな\が行.txt", System.Text.Encoding.Default)

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(4), 12, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\かな\ざ行.txt", System.Text.Encoding.Default)

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(4), 13, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\かな\だ行.txt", System.Text.Encoding.Default)

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(4), 14, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\かな\ば行.txt", System.Text.Encoding.Default)

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(4), 15, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\かな\ふぁ行.txt", System.Text.Encoding.Default)

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(4), 16, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\かな\じゃ行.txt", System.Text.Encoding.Default)

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
        End If
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(4), 17, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\かな\ぱ行.txt", System.Text.Encoding.Default)

            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            gs_EnsyuMoto = gs_EnsyuMoto & content

            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
        End If
        ' ここまでは無料版

        If Not Mid(dSet3.Tables("q_マスタ").Rows(0).Item(5), 1, 3) = "000" Then

            ' Any selection in column 5 needs li_dir to be 1; otherwise a message is shown and the
            ' form closes before the text is parsed.
            If li_dir = 0 Then
                MsgBox("ソフトの登録をしてください。この機能は使用できません。")
                Me.Close()
                Exit Sub
            End If

        End If

        ' Column 5 selects a word file named in column 6, a long text named in column 7 or a full
        ' path in column 8; line breaks and full-width spaces become half-width spaces so every
        ' word becomes its own entry.
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(5), 1, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\単語\" & dSet3.Tables("q_マスタ").Rows(0).Item(6), System.Text.Encoding.Default)
            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            Dim content_S As String
            content_S = content.Replace(vbNewLine, " ")
            gs_EnsyuMoto = gs_EnsyuMoto & content_S.Replace("　", " ")
            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
            Label40.Text = ""
            Label41.Text = ""
            Label42.Text = ""
            Label43.Text = ""
            Dim ls_kind As String
            ls_kind = dSet3.Tables("q_マスタ").Rows(0).Item(6)
            ' The comment file shares the text file's name with .txt replaced by .dat.
            If System.IO.File.Exists(ls_CheckDir & "\コメント\" & ls_kind.Replace(".txt", ".dat")) Then
                content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\コメント\" & ls_kind.Replace(".txt", ".dat"), System.Text.Encoding.Default)
                lines = content.Split(vbNewLine)
                For li_ix = 0 To lines.Length - 1
                    Select Case li_ix
                        Case 0
                            Label40.Text = lines(li_ix)
                        Case 1
                            Label41.Text = lines(li_ix)
                        Case 2
                            Label42.Text = lines(li_ix)
                        Case 3
                            Label43.Text = lines(li_ix)

                    End Select

                Next li_ix

            End If

        End If

        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(5), 2, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\長文\" & dSet3.Tables("q_マスタ").Rows(0).Item(7), System.Text.Encoding.Default)
            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            Dim content_S As String
            content_S = content.Replace(vbNewLine, " ")
            gs_EnsyuMoto = gs_EnsyuMoto & content_S.Replace("　", " ")
            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next
            Label40.Text = ""
            Label41.Text = ""
            Label42.Text = ""
            Label43.Text = ""

            Dim ls_kind As String
            ls_kind = dSet3.Tables("q_マスタ").Rows(0).Item(7)
            If System.IO.File.Exists(ls_CheckDir & "\コメント\" & ls_kind.Replace(".txt", ".dat")) Then
                content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(ls_CheckDir & "\コメント\" & ls_kind.Replace(".txt", ".dat"), System.Text.Encoding.Default)
                lines = content.Split(vbNewLine)
                For li_ix = 0 To lines.Length - 1
                    Select Case li_ix
                        Case 0
                            Label40.Text = lines(li_ix)
                        Case 1
                            Label41.Text = lines(li_ix)
                        Case 2
                            Label42.Text = lines(li_ix)
                        Case 3
                            Label43.Text = lines(li_ix)

                    End Select

                Next li_ix

            End If

        End If
        ' Column 8 is used as a full path, not joined to the current directory, and has no comment
        ' file.
        If Mid(dSet3.Tables("q_マスタ").Rows(0).Item(5), 3, 1) = "1" Then
            content = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(dSet3.Tables("q_マスタ").Rows(0).Item(8), System.Text.Encoding.Default)
            If lk_start = 0 Then
                gs_EnsyuMoto = gs_EnsyuMoto & " "
            End If
            Dim content_S As String
            content_S = content.Replace(vbNewLine, " ")
            gs_EnsyuMoto = gs_EnsyuMoto & content_S.Replace("　", " ")
            lk_start = 0
            gs_MojiSyubetu(1) = "1"
            For li_ix = 0 To 2
                gs_HandSyubetu(li_ix) = "1"
            Next

        End If

        ' Starts at -1 so the first entry gets index 0; gi_EnsyuTblMax keeps the last index used.
        li_EnsyuCnt = -1

        ' Each non-space character starts a new entry; the inner loop consumes the rest of that
        ' entry, and the For step then skips the space or closing bracket that ended it.
        For li_ix = 1 To Len(gs_EnsyuMoto)
            If Mid(gs_EnsyuMoto, li_ix, 1) <> " " Then
                li_EnsyuCnt = li_EnsyuCnt + 1
                gs_EnsyuTbl(li_EnsyuCnt) = ""
                gs_EnsyuTbl_yomi(li_EnsyuCnt) = ""
                Dim ia As Integer
                Dim ib As Integer
                ia = 0
                ib = 0
                ' The width class comes from the entry's first character only.
                gi_EnsyuTbl_Dscb(li_EnsyuCnt) = DscbChak(Mid(gs_EnsyuMoto, li_ix, 1))
                Do While ia = 0
                    If li_ix = Len(gs_EnsyuMoto) Then
                        ia = 1
                    End If
                    ' Text after "[" up to "]", a space or the end goes to the reading table.
                    ' Example: "漢字[かんじ] abc" gives entry 0 "漢字" with reading "かんじ", then entry 1
                    ' "abc" with no reading.
                    If Mid(gs_EnsyuMoto, li_ix, 1) = "[" Then
                        If li_ix = Len(gs_EnsyuMoto) Then
                            ib = 1
                            ia = 1
                        End If
                        li_ix = li_ix + 1
                        Do While ib = 0
                            If li_ix = Len(gs_EnsyuMoto) Then
                                ib = 1
                                ia = 1
                            End If
                            gs_EnsyuTbl_yomi(li_EnsyuCnt) = gs_EnsyuTbl_yomi(li_EnsyuCnt) & Mid(gs_EnsyuMoto, li_ix, 1)
                            li_ix = li_ix + 1
                            If Mid(gs_EnsyuMoto, li_ix, 1) = " " Then
                                ib = 1
                                ia = 1
                            End If
                            If Mid(gs_EnsyuMoto, li_ix, 1) = "]" Then
                                ib = 1
                                ia = 1
                            End If


                        Loop

                    Else
                        gs_EnsyuTbl(li_EnsyuCnt) = gs_EnsyuTbl(li_EnsyuCnt) & Mid(gs_EnsyuMoto, li_ix, 1)
                        li_ix = li_ix + 1
                        If Mid(gs_EnsyuMoto, li_ix, 1) = " " Then
                            ia = 1
                        End If
                    End If

                Loop
                ' With no entries at all this line is never reached and gi_EnsyuTblMax stays 0.
                gi_EnsyuTblMax = li_EnsyuCnt
            End If
        Next

        ' Starts a full-width layout when the first entry is full-width; Button1_Click sets the
        ' layout again from the entry it starts with.
        If DscbChak(Mid(gs_EnsyuTbl(0), 1, 1)) = 2 Then
            gs_AtacLine = "・・・・・・・・・・"
            gi_TaipLine_mojisu = 10
            gs_TaipLine = "　　　　　　　　　　"
            gs_EnsyuString = Space(60)

        End If

        ' Romaji is built once here from the parsed readings; it needs gi_EnsyuTblMax to be final.
        yomi_henkan()

    End Sub

    ''' <summary>
    ''' Start: resets the line to empty cells, feeds in the first character of the current entry and
    ''' starts Timer1; each later character comes from Timer1_Tick.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        gs_startclik = 1

        gi_AtacText_ix = 0
        gi_TaipEnd = 0

        Timer1.Enabled = False
        ' CurDir is the process's current directory, the same base used for the text and image
        ' files.
        My.Computer.Audio.Play(CurDir + "\サウンド\taipstart.wav", AudioPlayMode.Background)
        Dim myGraphics As Graphics
        myGraphics = PictureBox2.CreateGraphics

        myGraphics.Clear(Color.White)

        If gs_rand = "1" Then
            Randomize()
            ' Gives a whole number from 0 to gi_EnsyuTblMax; example: 10 entries and Rnd 0.73 give
            ' Int(7.3) = 7.
            gi_MotoPoint = Int((gi_EnsyuTblMax + 1) * Rnd())
        End If
        ' A seeded index past the last entry starts again from entry 0.
        If gi_MotoPoint > gi_EnsyuTblMax Then
            gi_MotoPoint = 0
            gi_EnsyuIx = 0
        End If
        If gi_FarStartSw = 0 Then
            gi_EnsyuIx = 0
        End If

        gi_EnsyuIx = gi_EnsyuIx + 1

        ' Line layout follows the current entry: 10 full-width cells with 70 characters of cell
        ' data, or 20 half-width cells with 140.
        If DscbChak(Mid(gs_EnsyuTbl(gi_MotoPoint), 1, 1)) = 2 Then
            gs_AtacLine = "・・・・・・・・・・"
            gi_TaipLine_mojisu = 10
            gs_TaipLine = "　　　　　　　　　　"
            gs_EnsyuString = Space(70)
        Else
            gs_AtacLine = "････････････････････"
            gi_TaipLine_mojisu = 20
            gs_TaipLine = Space(20)
            gs_EnsyuString = Space(140)

        End If
        ' Drops the leftmost cell and appends the entry's first character as the rightmost cell.
        gs_TaipLine = Mid(gs_TaipLine, 2, gi_TaipLine_mojisu - 1) & Mid(gs_EnsyuTbl(gi_MotoPoint), gi_EnsyuIx, 1)
        ' Drops the first seven-character cell and appends the new one; example: entry 5 gives
        ' "005", then position "001" and pending flag "1", so "0050011".
        gs_EnsyuString = Mid(gs_EnsyuString, 8, (gi_TaipLine_mojisu - 1) * 7) & Microsoft.VisualBasic.Right("000" & gi_MotoPoint, 3) & "0011"


        'PictureBox4
        Dim myGraphics4 As Graphics = PictureBox4.CreateGraphics
        myGraphics4.Clear(Color.White)
        ' Shows the whole entry's reading once at Start; Timer1_Tick then redraws readings for
        ' every entry start on the line.
        Select Case gi_yomisw
            Case 1

                myGraphics4.DrawString(gs_EnsyuTbl_roma(gi_MotoPoint), myFont1, Brushes.Red, 0, 0)
            Case 2
                myGraphics4.DrawString(gs_EnsyuTbl_yomi(gi_MotoPoint), myFont1, Brushes.Red, 0, 0)
        End Select
        Select Case gi_yomisw
            Case 1

                Label8.Text = gs_EnsyuTbl_roma(gi_MotoPoint)
            Case 2
                Label8.Text = gs_EnsyuTbl_yomi(gi_MotoPoint)
        End Select

        myGraphics.DrawString(gs_TaipLine, myFont, Brushes.Brown, 0, 0)

        Dim myGraphics3 As Graphics
        myGraphics3 = PictureBox3.CreateGraphics
        myGraphics3.Clear(Color.White)
        ' A half-width space marks an empty cell; any other character becomes pending, in the
        ' width matching the entry.
        If gi_EnsyuTbl_Dscb(gi_MotoPoint) = 1 Then
            If Mid(gs_TaipLine, gi_TaipLine_mojisu, 1) = " " Then
                gs_AtacLine = Mid(gs_AtacLine, 2, gi_TaipLine_mojisu - 1) & "･"
            Else
                gs_AtacLine = Mid(gs_AtacLine, 2, gi_TaipLine_mojisu - 1) & "!"
            End If

        Else
            If Mid(gs_TaipLine, gi_TaipLine_mojisu, 1) = "　" Then
                gs_AtacLine = Mid(gs_AtacLine, 2, gi_TaipLine_mojisu - 1) & "・"
            Else
                gs_AtacLine = Mid(gs_AtacLine, 2, gi_TaipLine_mojisu - 1) & "！"

            End If

        End If
        myGraphics3.DrawString(gs_AtacLine, myFont, Brushes.Brown, 0, 0)
        myGraphics.Dispose()
        myGraphics3.Dispose()
        myGraphics4.Dispose()

        ' The first character is already on the line, so the next tick continues from position 2.
        gi_EnsyuTbl_Point = 1

        ' D1_Start is set only on the first Start, so elapsed and saved time cover all restarts.
        If gi_FarStartSw = 1 Then
            D1_Start = Now
        End If
        gi_KanjiEnter = 0
        gi_FarStartSw = 0
        Timer1.Enabled = True
        TextBox1.Select()

    End Sub
    Dim D1_Start As DateTime
    Dim myFont As New Font("ＭＳ ゴシック", 40, FontStyle.Regular)

    ''' <summary>
    ''' Queues text for scoring on Enter. Full-width text needs two Enters on the same text, because
    ''' the first Enter confirms the input method's conversion; half-width text is queued on the
    ''' first Enter. Queued text is cleared from the box.
    ''' </summary>
    Private Sub TextBox1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp


        If e.KeyCode = Keys.Enter Then
            ' Example: typing "かな", Enter saves it and arms the flag; Enter again with unchanged
            ' text queues it. Changed text at the second Enter is saved again and armed instead.
            If DscbChak(Mid(TextBox1.Text, 1, 1)) = 2 Then
                If gs_SaveText = TextBox1.Text.Replace(vbNewLine, "") Then
                    gi_KanjiEnter = 1
                Else
                    gi_KanjiEnter = 0
                End If
                If gi_KanjiEnter = 1 Then
                    gs_AtacText(gi_AtacText_ix) = TextBox1.Text
                    gi_AtacText_ix = gi_AtacText_ix + 1
                    TextBox1.Text = ""
                    gi_KanjiEnter = 0
                Else
                    gs_SaveText = TextBox1.Text.Replace(vbNewLine, "")
                    gi_KanjiEnter = 1
                End If
            Else
                gs_AtacText(gi_AtacText_ix) = TextBox1.Text
                gi_AtacText_ix = gi_AtacText_ix + 1
                TextBox1.Text = ""
            End If
        Else
            ' Any key other than Enter disarms, so the next Enter on full-width text is taken as a
            ' conversion again.
            gi_KanjiEnter = 0

        End If

    End Sub

    ''' <summary>
    ''' End: saves one result row and the user's current position when a session was started, then
    ''' closes the form either way.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim rkcmd As System.Data.SqlServerCe.SqlCeCommand
        Dim ls_nnm As String
        Dim ls_jsu As String
        Dim ls_ymd As String
        Dim ls_mstksu As String
        Dim ls_mojisyubetu As String
        Dim ls_handsyubetu As String

        Dim li_ix As Integer

        Dim ld_taipjikan_mm As Double
        Timer1.Enabled = False

        con.Open()


        If gs_startclik = 1 Then

            Timer1.Enabled = False
            'rkTBL
            ls_nnm = Label17.Text
            ls_jsu = Label20.Text
            ' Date as eight digits, with month and day padded to two; month 3 becomes "03".
            ls_ymd = D1_Start.Year & Microsoft.VisualBasic.Right("0" & D1_Start.Month, 2) & Microsoft.VisualBasic.Right("0" & D1_Start.Day, 2)
            ls_mstksu = Label19.Text

            ls_mojisyubetu = ""

            ' Example: alphabet rows only give "10000" and hand flags "100" for left rows only or
            ' "110" for both hands; kana gives "01000" and "111".
            For li_ix = 0 To 4

                ls_mojisyubetu = ls_mojisyubetu & gs_MojiSyubetu(li_ix)

            Next


            ls_handsyubetu = ""
            For li_ix = 0 To 2

                ls_handsyubetu = ls_handsyubetu & gs_HandSyubetu(li_ix)

            Next

            Dim ls_tngnm As String
            Dim ls_bunnm As String
            Dim ls_path As String

            ls_tngnm = dSet3.Tables("q_マスタ").Rows(0).Item(6)
            ls_bunnm = dSet3.Tables("q_マスタ").Rows(0).Item(7)
            ls_path = dSet3.Tables("q_マスタ").Rows(0).Item(8)

            ' Minutes times 60; 2.5 minutes saves 150, matching how Form3_Load divides by 60.
            ld_taipjikan_mm = gi_JtaipHun * 60


            ' VALUES is positional, so the 15 parameters must stay in the table's column order.
            rkcmd = New System.Data.SqlServerCe.SqlCeCommand("INSERT INTO rkTBL VALUES(@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15)", con)
            rkcmd.Parameters.AddWithValue("@p1", ls_nnm)
            rkcmd.Parameters.AddWithValue("@p2", ls_jsu)
            rkcmd.Parameters.AddWithValue("@p3", ls_ymd)
            rkcmd.Parameters.AddWithValue("@p4", gs_Mastkubun)
            rkcmd.Parameters.AddWithValue("@p5", ls_mstksu)
            rkcmd.Parameters.AddWithValue("@p6", ls_mojisyubetu)
            rkcmd.Parameters.AddWithValue("@p7", ls_handsyubetu)
            rkcmd.Parameters.AddWithValue("@p8", gs_rand)
            rkcmd.Parameters.AddWithValue("@p9", ls_tngnm)
            rkcmd.Parameters.AddWithValue("@p10", ls_bunnm)
            rkcmd.Parameters.AddWithValue("@p11", ls_path)
            rkcmd.Parameters.AddWithValue("@p12", ld_taipjikan_mm)
            rkcmd.Parameters.AddWithValue("@p13", gi_SeikaiKaisu)
            rkcmd.Parameters.AddWithValue("@p14", gi_GokaiKaisu)
            rkcmd.Parameters.AddWithValue("@p15", gi_RosuKaisu)
            rkcmd.ExecuteNonQuery()

            Dim uzcmd As System.Data.SqlServerCe.SqlCeCommand
            Dim upd_ksu As String
            Dim upd_jsu As String
            Dim upd_typmsu As Double

            upd_ksu = Label19.Text
            upd_jsu = Label20.Text
            upd_typmsu = gi_MotoPoint
            ' Stores the settings number, the value from Label20 and the current entry index for
            ' this user.
            uzcmd = New System.Data.SqlServerCe.SqlCeCommand("UPDATE uzTBL SET ksu=@ksu, jsu=@jsu, typmsu=@typmsu WHERE nnm=@nnm", con)
            uzcmd.Parameters.AddWithValue("@ksu", upd_ksu)
            uzcmd.Parameters.AddWithValue("@jsu", upd_jsu)
            uzcmd.Parameters.AddWithValue("@typmsu", upd_typmsu)
            uzcmd.Parameters.AddWithValue("@nnm", Label17.Text)
            uzcmd.ExecuteNonQuery()

        End If
        ' Closes the connection Form3_Load left closed and this method opened, whether or not a
        ' row was written.
        con.Close()
        Me.Close()

    End Sub

    ''' <summary>
    ''' One step of the drill: updates times, scores queued input against the pending cells, plays
    ''' sound and counts misses for the leftmost cell, shifts every line one cell, feeds in the next
    ''' character or gap, and redraws. Scoring happens before the shift, so cell positions in
    ''' li_atacpoint are still valid.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Dim lo_now As Date
        Dim lo_ts As TimeSpan
        Dim myGraphics2 As Graphics
        Dim myGraphics3 As Graphics
        Dim myGraphics4 As Graphics
        Dim li_ix As Integer
        Dim lk_ix As Integer
        Dim ls_Seikai As String
        Dim ls_String As String
        Dim ls_key As String
        Dim li_jyuudann As Integer
        Dim li_atacpoint(0 To 20) As Integer
        lo_now = Now()
        lo_ts = lo_now.Subtract(D1_Start)
        ' Elapsed minutes, with seconds as a fraction: 2 min 30 s gives 2.5, 1 h 2 min gives 62.
        gi_JtaipHun = Int(lo_ts.TotalMinutes) + (lo_ts.Seconds / 60)
        ' Total minutes are the saved time divided by 60 plus this session's minutes.
        Label27.Text = Format(gi_RuikeJikan / 60 + gi_JtaipHun, "00.0")
        Label5.Text = Format(gi_JtaipHun, "00.0")
        ls_Seikai = ""
        ls_String = ""
        If Not gi_YoteiTime = 0 Then
            If gi_YoteiTime <= gi_JtaipHun Then
                If gi_TaipEnd = 0 Then
                    ' WaitToComplete blocks this tick until the sound finishes.
                    My.Computer.Audio.Play(CurDir + "\サウンド\taipend.wav", AudioPlayMode.WaitToComplete)
                    gi_TaipEnd = 1

                End If
            End If
        End If


        For li_ix = 1 To 20
            li_atacpoint(li_ix) = 0
        Next

        li_jyuudann = 0
        ls_key = ""
        ' The drum image is restored each tick; it is replaced below only when a hit reaches the
        ' left edge.
        PictureBox1.Image = System.Drawing.Image.FromFile(IO.Path.Combine(CurDir(), "太鼓.bmp"))
        ' Collects pending cells left to right: their characters in ls_String, their cell
        ' positions in li_atacpoint and their widths ("1" or "2") in ls_Seikai, so the nth pending
        ' character is the nth one to type.
        For li_ix = 1 To gi_TaipLine_mojisu

            If Mid(gs_AtacLine, li_ix, 1) = "!" Then
                ls_String = ls_String & Mid(gs_TaipLine, li_ix, 1)
                li_jyuudann = li_jyuudann + 1
                li_atacpoint(li_jyuudann) = li_ix
                ls_Seikai = ls_Seikai & "1"

            End If
            If Mid(gs_AtacLine, li_ix, 1) = "！" Then
                ls_String = ls_String & Mid(gs_TaipLine, li_ix, 1)
                li_jyuudann = li_jyuudann + 1
                li_atacpoint(li_jyuudann) = li_ix
                ls_Seikai = ls_Seikai & "2"

            End If

        Next
        ' Joins everything queued since the last tick into one string, without line breaks.
        For lk_ix = 0 To gi_AtacText_ix
            If Not gs_AtacText(lk_ix) = "" Then
                ls_key = ls_key & gs_AtacText(lk_ix).Replace(vbNewLine, "")
                gs_AtacText(lk_ix) = ""
            End If
        Next

        ' With RadioButton1 unchecked, input is uppercased, so letters only match uppercase
        ' targets.
        If Not (RadioButton1.Checked = True) Then
            ls_key = StrConv(ls_key, VbStrConv.Uppercase)
        End If
        If Not ls_key = "" Then
            If Not li_jyuudann = 0 Then
                ' Compares typed characters with pending ones in order, starting from the leftmost
                ' pending cell; typed characters beyond the number of pending cells are not
                ' scored.
                For li_ix = 1 To li_jyuudann

                    If Mid(ls_String, li_ix, 1) = Mid(ls_key, li_ix, 1) Then
                        gi_SeikaiKaisu = gi_SeikaiKaisu + 1
                        ' Sets the hit flag of cell k, which sits at character (k-1)*7+7; example:
                        ' k = 3 keeps 20 characters, writes "0" at 21 and appends the rest from
                        ' 22.
                        gs_EnsyuString = Mid(gs_EnsyuString, 1, (li_atacpoint(li_ix) - 1) * 7 + 6) & "0" & Mid(gs_EnsyuString, (li_atacpoint(li_ix) - 1) * 7 + 8, Len(gs_EnsyuString) - ((li_atacpoint(li_ix) - 1) * 7 + 8) + 1)
                        ' The pending marker becomes a hit marker of the same width; the three
                        ' branches handle the first cell, the last cell and one in between.
                        If Mid(ls_Seikai, li_ix, 1) = 1 Then
                            If li_atacpoint(li_ix) = 1 Then

                                gs_AtacLine = "*" & Mid(gs_AtacLine, 2, gi_TaipLine_mojisu - 1)
                            ElseIf li_atacpoint(li_ix) = gi_TaipLine_mojisu Then
                                gs_AtacLine = Mid(gs_AtacLine, 1, gi_TaipLine_mojisu - 1) & "*"
                            Else
                                gs_AtacLine = Mid(gs_AtacLine, 1, li_atacpoint(li_ix) - 1) & "*" & Mid(gs_AtacLine, li_atacpoint(li_ix) + 1, gi_TaipLine_mojisu - li_atacpoint(li_ix))
                            End If
                        Else
                            If li_atacpoint(li_ix) = 1 Then

                                gs_AtacLine = "＊" & Mid(gs_AtacLine, 2, gi_TaipLine_mojisu - 1)
                            ElseIf li_atacpoint(li_ix) = gi_TaipLine_mojisu Then
                                gs_AtacLine = Mid(gs_AtacLine, 1, gi_TaipLine_mojisu - 1) & "＊"
                            Else
                                gs_AtacLine = Mid(gs_AtacLine, 1, li_atacpoint(li_ix) - 1) & "＊" & Mid(gs_AtacLine, li_atacpoint(li_ix) + 1, gi_TaipLine_mojisu - li_atacpoint(li_ix))
                            End If
                        End If

                    Else
                        ' The first mismatch counts it and every later typed character as
                        ' mistyped. Example: pending "ABC", typed "ABX": two correct, then 3-3+1 =
                        ' 1 mistype; typed "XBC" gives 3; typed "A" against "AB" compares "" at
                        ' position 2 and adds 1-2+1 = 0.
                        gi_GokaiKaisu = gi_GokaiKaisu + (Len(ls_key) - li_ix + 1)
                        Exit For
                    End If
                Next

            End If
        End If
        gs_AtacText(lk_ix) = ""
        ' The queue is emptied every tick, so each line of input is scored only once.
        gi_AtacText_ix = 0

        myGraphics2 = PictureBox2.CreateGraphics
        myGraphics2.Clear(Color.White)
        ' Advances within the entry; past its last character the next tick feeds a gap (position
        ' 0) and moves to the next entry, at random or in order. Example: a three-character entry
        ' reaches position 4, which becomes 0.
        gi_EnsyuTbl_Point = gi_EnsyuTbl_Point + 1
        If gi_EnsyuTbl_Point > Len(gs_EnsyuTbl(gi_MotoPoint)) Then
            gi_EnsyuTbl_Point = 0
            If gs_rand = "1" Then
                gi_MotoPoint = Int((gi_EnsyuTblMax + 1) * Rnd())
            Else
                gi_MotoPoint = gi_MotoPoint + 1
            End If

        End If
        ' Wraps back to entry 0 after the last one.
        If gi_MotoPoint > gi_EnsyuTblMax Then
            gi_MotoPoint = 0
        End If

        ' A hit in the leftmost cell is about to scroll off, so the drum sound and attack image
        ' play then.
        If Mid(gs_AtacLine, 1, 1) = "*" Then
            My.Computer.Audio.Play(CurDir + "\サウンド\don.wav", AudioPlayMode.Background)
            PictureBox1.Image = System.Drawing.Image.FromFile(IO.Path.Combine(CurDir(), "アタック（S）.bmp"))
        End If
        If Mid(gs_AtacLine, 1, 1) = "＊" Then
            My.Computer.Audio.Play(CurDir + "\サウンド\don.wav", AudioPlayMode.Background)
            PictureBox1.Image = System.Drawing.Image.FromFile(IO.Path.Combine(CurDir(), "アタック（S）.bmp"))
        End If
        ' For a full-width character the shift below can drop two half-width cells at once, so a
        ' hit in the second cell behind a half-width space also triggers the drum.
        If DscbChak(Mid(gs_EnsyuTbl(gi_MotoPoint), 1, 1)) = 2 Then
            If Mid(gs_AtacLine, 1, 2) = " *" Then
                My.Computer.Audio.Play(CurDir + "\サウンド\don.wav", AudioPlayMode.Background)
                PictureBox1.Image = System.Drawing.Image.FromFile(IO.Path.Combine(CurDir(), "アタック（S）.bmp"))
            End If
        End If

        ' A pending marker still in the first cell leaves the line untyped with the shift below
        ' and counts as missed.
        If Mid(gs_AtacLine, 1, 1) = "!" Then
            gi_RosuKaisu = gi_RosuKaisu + 1
        End If
        If Mid(gs_AtacLine, 1, 1) = "！" Then
            gi_RosuKaisu = gi_RosuKaisu + 1
        End If
        ls_Seikai = ""

        ' The four shift cases keep the screen width steady: a full-width cell equals two
        ' half-width ones, so replacing one with the other changes gi_TaipLine_mojisu by one.
        ' Example: 20 half-width cells receiving a full-width character drop two cells and become
        ' 18 half-width plus 1 full-width, 19 cells.
        If gi_EnsyuTbl_Point = 0 Then
            If DscbChak(Mid(gs_EnsyuTbl(gi_MotoPoint), 1, 1)) = 1 Then
                If DscbChak(Mid(gs_TaipLine, 1, 1)) = 1 Then
                    gs_TaipLine = Mid(gs_TaipLine, 2, gi_TaipLine_mojisu - 1) & " "
                    ls_Seikai = "･"
                    gs_AtacLine = Mid(gs_AtacLine, 2, gi_TaipLine_mojisu - 1) & ls_Seikai
                    gs_EnsyuString = Mid(gs_EnsyuString, 8, (gi_TaipLine_mojisu - 1) * 7) & Space(6) & "0"
                Else
                    ' The full-width leftmost cell is replaced by two half-width gap cells, so the
                    ' cell count grows by one.
                    gs_TaipLine = Mid(gs_TaipLine, 2, gi_TaipLine_mojisu - 1) & "  "
                    ls_Seikai = "･･"
                    gs_AtacLine = Mid(gs_AtacLine, 2, gi_TaipLine_mojisu - 1) & ls_Seikai
                    gs_EnsyuString = Mid(gs_EnsyuString, 8, (gi_TaipLine_mojisu - 1) * 7) & Space(6) & "0" & Space(6) & "0"
                    gi_TaipLine_mojisu = gi_TaipLine_mojisu + 1
                End If
            Else

                If DscbChak(Mid(gs_TaipLine, 1, 1)) = 1 Then
                    ' Two half-width cells leave and two half-width gap cells arrive, so the count
                    ' stays the same and the cell data drops 14 characters.
                    gs_TaipLine = Mid(gs_TaipLine, 3, gi_TaipLine_mojisu - 1) & "  "
                    ls_Seikai = "･･"
                    gs_EnsyuString = Mid(gs_EnsyuString, 15, (gi_TaipLine_mojisu - 1) * 7) & Space(6) & "0" & Space(6) & "0"
                    gs_AtacLine = Mid(gs_AtacLine, 3, gi_TaipLine_mojisu - 2) & ls_Seikai
                Else
                    ls_Seikai = "・"
                    ' Full-width gap cell for a full-width entry when the leftmost cell is also
                    ' full-width.
                    gs_TaipLine = Mid(gs_TaipLine, 2, gi_TaipLine_mojisu - 1) & "　"
                    gs_AtacLine = Mid(gs_AtacLine, 2, gi_TaipLine_mojisu - 1) & ls_Seikai
                    gs_EnsyuString = Mid(gs_EnsyuString, 8, (gi_TaipLine_mojisu - 1) * 7) & Space(6) & "0"
                End If
            End If
        Else

            ' Half-width next character: a plain one-cell shift when the leftmost cell is
            ' half-width, otherwise the full-width leftmost cell gives way to two half-width
            ' cells.
            If DscbChak(Mid(gs_EnsyuTbl(gi_MotoPoint), gi_EnsyuTbl_Point, 1)) = 1 Then
                If DscbChak(Mid(gs_TaipLine, 1, 1)) = 1 Then
                    gs_TaipLine = Mid(gs_TaipLine, 2, gi_TaipLine_mojisu - 1) & Mid(gs_EnsyuTbl(gi_MotoPoint), gi_EnsyuTbl_Point, 1)
                    ls_Seikai = "!"
                    gs_AtacLine = Mid(gs_AtacLine, 2, gi_TaipLine_mojisu - 1) & ls_Seikai
                    gs_EnsyuString = Mid(gs_EnsyuString, 8, (gi_TaipLine_mojisu - 1) * 7) & Microsoft.VisualBasic.Right("000" & gi_MotoPoint, 3) & Microsoft.VisualBasic.Right("000" & gi_EnsyuTbl_Point, 3) & "1"
                Else
                    ' At the entry's last character the second new cell is a gap, and the count
                    ' grows by one.
                    If gi_EnsyuTbl_Point + 1 > Len(gs_EnsyuTbl(gi_MotoPoint)) Then
                        gs_TaipLine = Mid(gs_TaipLine, 2, gi_TaipLine_mojisu - 1) & Mid(gs_EnsyuTbl(gi_MotoPoint) & " ", gi_EnsyuTbl_Point, 2)
                        ls_Seikai = "!･"
                        gs_AtacLine = Mid(gs_AtacLine, 2, gi_TaipLine_mojisu - 1) & ls_Seikai
                        gs_EnsyuString = Mid(gs_EnsyuString, 8, (gi_TaipLine_mojisu - 1) * 7) & Microsoft.VisualBasic.Right("000" & gi_MotoPoint, 3) & Microsoft.VisualBasic.Right("000" & gi_EnsyuTbl_Point, 3) & "1" _
                                       & Space(6) & "0"
                        gi_TaipLine_mojisu = gi_TaipLine_mojisu + 1

                    Else
                        gs_TaipLine = Mid(gs_TaipLine, 2, gi_TaipLine_mojisu - 1) & Mid(gs_EnsyuTbl(gi_MotoPoint) & " ", gi_EnsyuTbl_Point, 2)
                        If Mid(gs_EnsyuTbl(gi_MotoPoint) & " ", gi_EnsyuTbl_Point + 1, 2) = " " Then
                            ls_Seikai = "!･"
                            gs_EnsyuString = Mid(gs_EnsyuString, 8, (gi_TaipLine_mojisu - 1) * 7) & Microsoft.VisualBasic.Right("000" & gi_MotoPoint, 3) & Microsoft.VisualBasic.Right("000" & gi_EnsyuTbl_Point, 3) & "1" _
                                          & Space(6) & "0"
                        Else
                            ' Both half-width characters are pending, so two cells are written,
                            ' the second with the position plus one, and the next tick goes on
                            ' after the second.
                            ls_Seikai = "!!"
                            gs_EnsyuString = Mid(gs_EnsyuString, 8, (gi_TaipLine_mojisu - 1) * 7) & Microsoft.VisualBasic.Right("000" & gi_MotoPoint, 3) & Microsoft.VisualBasic.Right("000" & gi_EnsyuTbl_Point, 3) & "1" _
                                          & Microsoft.VisualBasic.Right("000" & gi_MotoPoint, 3) & Microsoft.VisualBasic.Right("000" & gi_EnsyuTbl_Point + 1, 3) & "1"
                            gi_EnsyuTbl_Point = gi_EnsyuTbl_Point + 1
                        End If
                        gs_AtacLine = Mid(gs_AtacLine, 2, gi_TaipLine_mojisu - 1) & ls_Seikai
                        gi_TaipLine_mojisu = gi_TaipLine_mojisu + 1
                    End If
                End If
            Else
                ' Full-width next character over a half-width leftmost cell: two half-width cells
                ' leave and one full-width cell arrives, so the count drops by one and the cell
                ' data drops 14 characters.
                If DscbChak(Mid(gs_TaipLine, 1, 1)) = 1 Then
                    gs_TaipLine = Mid(gs_TaipLine, 3, gi_TaipLine_mojisu - 2) & Mid(gs_EnsyuTbl(gi_MotoPoint), gi_EnsyuTbl_Point, 1)
                    gs_EnsyuString = Mid(gs_EnsyuString, 15, (gi_TaipLine_mojisu - 2) * 7) & Microsoft.VisualBasic.Right("000" & gi_MotoPoint, 3) & Microsoft.VisualBasic.Right("000" & gi_EnsyuTbl_Point, 3) & "1"
                    ls_Seikai = "！"
                    gs_AtacLine = Mid(gs_AtacLine, 3, gi_TaipLine_mojisu - 2) & ls_Seikai
                    gi_TaipLine_mojisu = gi_TaipLine_mojisu - 1
                Else
                    ' Full-width character over a full-width leftmost cell: one-cell shift.
                    gs_TaipLine = Mid(gs_TaipLine, 2, gi_TaipLine_mojisu - 1) & Mid(gs_EnsyuTbl(gi_MotoPoint), gi_EnsyuTbl_Point, 1)
                    ls_Seikai = "！"
                    gs_AtacLine = Mid(gs_AtacLine, 2, gi_TaipLine_mojisu - 1) & ls_Seikai
                    gs_EnsyuString = Mid(gs_EnsyuString, 8, (gi_TaipLine_mojisu - 1) * 7) & Microsoft.VisualBasic.Right("000" & gi_MotoPoint, 3) & Microsoft.VisualBasic.Right("000" & gi_EnsyuTbl_Point, 3) & "1"
                End If
            End If
        End If

        Label13.Text = Format(gi_SeikaiKaisu, "000")
        Label11.Text = Format(gi_GokaiKaisu, "000")
        Label24.Text = Format(gi_RosuKaisu, "000")
        myGraphics2.DrawString(gs_TaipLine, myFont, Brushes.Brown, 0, 0)
        myGraphics3 = PictureBox3.CreateGraphics
        myGraphics3.Clear(Color.White)
        myGraphics4 = PictureBox4.CreateGraphics
        myGraphics4.Clear(Color.White)
        Dim lk_len As Integer
        lk_len = 0

        ' Label8 shows the raw cell data string.
        Label8.Text = gs_EnsyuString
        ' Readings are drawn only for cells holding position "001", the first character of an
        ' entry; gap cells have spaces there. The length is always a multiple of 7, so the count
        ' of cells is exact.
        For li_jyuudann = 0 To Len(gs_EnsyuString) / 7 - 1
            If Mid(gs_EnsyuString, 1 + li_jyuudann * 7 + 3, 3) = "001" Then

                Select Case gi_yomisw
                    Case 1
                        ' The first three digits are used as the table index after implicit
                        ' conversion ("005" becomes 5); the reading is red while that first
                        ' character is still pending and blue once hit.
                        If Mid(gs_EnsyuString, 1 + li_jyuudann * 7 + 6, 1) = "1" Then
                            myGraphics4.DrawString(gs_EnsyuTbl_roma(Mid(gs_EnsyuString, 1 + li_jyuudann * 7, 3)), myFont1, Brushes.Red, lk_len, 0)

                        Else
                            myGraphics4.DrawString(gs_EnsyuTbl_roma(Mid(gs_EnsyuString, 1 + li_jyuudann * 7, 3)), myFont1, Brushes.Blue, lk_len, 0)
                        End If
                        ' Each romaji reading advances the x position by its length plus one,
                        ' times 20 pixels; example: "kanji" moves 120 pixels right.
                        lk_len = lk_len + ((Len(gs_EnsyuTbl_roma(Mid(gs_EnsyuString, 1 + li_jyuudann * 7, 3))) + 1) * 20)
                    Case 2
                        If Mid(gs_EnsyuString, 1 + li_jyuudann * 7 + 6, 1) = "1" Then
                            myGraphics4.DrawString(gs_EnsyuTbl_yomi(Mid(gs_EnsyuString, 1 + li_jyuudann * 7, 3)), myFont1, Brushes.Red, lk_len, 0)

                        Else
                            myGraphics4.DrawString(gs_EnsyuTbl_yomi(Mid(gs_EnsyuString, 1 + li_jyuudann * 7, 3)), myFont1, Brushes.Blue, lk_len, 0)
                        End If
                        ' Kana readings advance by 30 pixels per character plus one, since they
                        ' are wider.
                        lk_len = lk_len + ((Len(gs_EnsyuTbl_yomi(Mid(gs_EnsyuString, 1 + li_jyuudann * 7, 3))) + 1) * 30)

                End Select

            End If

        Next

        myGraphics3.DrawString(gs_AtacLine, myFont, Brushes.Brown, 0, 0)
        myGraphics2.Dispose()
        myGraphics3.Dispose()
        myGraphics4.Dispose()
    End Sub

    ''' <summary>
    ''' Returns 2 when converting the string to full-width leaves it unchanged, else 1. Examples:
    ''' "あ" gives 2, "a" gives 1, a half-width space gives 1, and an empty string gives 2.
    ''' </summary>
    Function DscbChak(ByVal s As String) As Integer

        If s = StrConv(s, vbWide) Then
            Return 2
        Else
            Return 1
        End If

    End Function

    ''' <summary>
    ''' The 20-point font draws the readings in PictureBox4; the 40-point font draws the scroll and
    ''' marker lines.
    ''' </summary>
    Dim myFont1 As New Font("ＭＳ ゴシック", 20, FontStyle.Regular)
    Dim myFont2 As New Font("ＭＳ ゴシック", 20, FontStyle.Regular)

    ''' <summary>
    ''' Builds gs_EnsyuTbl_roma from each entry's kana reading by table lookup; entries without a
    ''' reading get no romaji.
    ''' </summary>
    Sub yomi_henkan()
        Dim li_ix As Integer
        Dim li_ix2 As Integer
        Dim li_ix3 As Integer
        Dim lk_henkansw As Integer

        ' Two-character combinations, matched before single characters; lr_moji2 holds their
        ' romaji at the same index.
        Dim lr_moji1() As String = { _
"きゃ", _
"きぃ", _
"きゅ", _
"きぇ", _
"きょ", _
"しゃ", _
"しぃ", _
"しゅ", _
"しぇ", _
"しょ", _
"ちゃ", _
"ちぃ", _
"ちゅ", _
"ちぇ", _
"ちょ", _
"にゃ", _
"にぃ", _
"にゅ", _
"にぇ", _
"にょ", _
"ひゃ", _
"ひぃ", _
"ひゅ", _
"ひぇ", _
"ひょ", _
"みゃ", _
"みぃ", _
"みゅ", _
"みぇ", _
"みょ", _
"りゃ", _
"りぃ", _
"りゅ", _
"りぇ", _
"りょ", _
"ぎゃ", _
"ぎぃ", _
"ぎゅ", _
"ぎぇ", _
"ぎょ", _
"じゃ", _
"じぃ", _
"じゅ", _
"じぇ", _
"じょ", _
"ぢゃ", _
"ぢぃ", _
"ぢゅ", _
"ぢぇ", _
"ぢょ", _
"びゃ", _
"びぃ", _
"びゅ", _
"びぇ", _
"びょ", _
"ぴゃ", _
"ぴぃ", _
"ぴゅ", _
"ぴぇ", _
"ぴょ", _
"ふぁ", _
"ふぃ", _
"ふぇ", _
"ふぉ", _
"ふゃ", _
"ふゅ", _
"ふょ"}
        Dim lr_moji2() As String = { _
"kya", _
"kyi", _
"kyu", _
"kye", _
"kyo", _
"sya", _
"syi", _
"syu", _
"sye", _
"syo", _
"cya", _
"cyi", _
"cyu", _
"cye", _
"cyo", _
"nya", _
"nyi", _
"nyu", _
"nye", _
"nyo", _
"hya", _
"hyi", _
"hyu", _
"hye", _
"hyo", _
"mya", _
"myi", _
"myu", _
"mye", _
"myo", _
"rya", _
"ryi", _
"ryu", _
"rye", _
"ryo", _
"gya", _
"gyi", _
"gyu", _
"gye", _
"gyo", _
"jya", _
"jyi", _
"jyu", _
"jye", _
"jyo", _
"dya", _
"dyi", _
"dyu", _
"dye", _
"dyo", _
"bya", _
"byi", _
"byu", _
"bye", _
"byo", _
"pya", _
"pyi", _
"pyu", _
"pye", _
"pyo", _
"fa", _
"fi", _
"fe", _
"fo", _
"fya", _
"fyu", _
"fyo"}


        ' Single kana matched when no combination fits; lr_moji4 holds their romaji at the same
        ' index.
        Dim lr_moji3() As String = {"あ", _
"い", _
"う", _
"え", _
"お", _
"か", _
"き", _
"く", _
"け", _
"こ", _
"さ", _
"し", _
"す", _
"せ", _
"そ", _
"た", _
"ち", _
"つ", _
"て", _
"と", _
"な", _
"に", _
"ぬ", _
"ね", _
"の", _
"は", _
"ひ", _
"ふ", _
"へ", _
"ほ", _
"ま", _
"み", _
"む", _
"め", _
"も", _
"や", _
"ゆ", _
"よ", _
"ら", _
"り", _
"る", _
"れ", _
"ろ", _
"わ", _
"を", _
"ん", _
"っ", _
"ぁ", _
"ぃ", _
"ぅ", _
"ぇ", _
"ぉ", _
"が", _
"ぎ", _
"ぐ", _
"げ", _
"ご", _
"ざ", _
"じ", _
"ず", _
"ぜ", _
"ぞ", _
"だ", _
"ぢ", _
"づ", _
"で", _
"ど", _
"ば", _
"び", _
"ぶ", _
"べ", _
"ぼ", _
"ぱ", _
"ぴ", _
"ぷ", _
"ぺ", _
"ぽ"}
        Dim lr_moji4() As String = {"a", _
"i", _
"u", _
"e", _
"o", _
"ka", _
"ki", _
"ku", _
"ke", _
"ko", _
"sa", _
"si", _
"su", _
"se", _
"so", _
"ta", _
"ti", _
"tu", _
"te", _
"to", _
"na", _
"ni", _
"nu", _
"ne", _
"no", _
"ha", _
"hi", _
"hu", _
"he", _
"ho", _
"ma", _
"mi", _
"mu", _
"me", _
"mo", _
"ya", _
"yu", _
"yo", _
"ra", _
"ri", _
"ru", _
"re", _
"ro", _
"wa", _
"wo", _
"nn", _
"ltu", _
"la", _
"li", _
"lu", _
"le", _
"lo", _
"ga", _
"gi", _
"gu", _
"ge", _
"go", _
"za", _
"zi", _
"zu", _
"ze", _
"zo", _
"da", _
"di", _
"du", _
"de", _
"do", _
"ba", _
"bi", _
"bu", _
"be", _
"bo", _
"pa", _
"pi", _
"pu", _
"pe", _
"po"}
        ' Rebuilds each romaji string from empty, so running it again gives the same result.
        For li_ix = 0 To gi_EnsyuTblMax
            If Not gs_EnsyuTbl_yomi(li_ix) = "" Then
                gs_EnsyuTbl_roma(li_ix) = ""
                For li_ix2 = 1 To Len(gs_EnsyuTbl_yomi(li_ix))
                    lk_henkansw = 0
                    ' lr_moji2 and lr_moji4 must stay in the same order as their partners.
                    For li_ix3 = 0 To UBound(lr_moji1)


                        ' The appended space lets the two-character test read one past the last
                        ' kana. On a match the extra step on li_ix2 skips the second kana.
                        ' Example: "きょう" matches "きょ" to "kyo", then "う" to "u", giving "kyou".
                        If Mid(gs_EnsyuTbl_yomi(li_ix) & " ", li_ix2, 2) = lr_moji1(li_ix3) Then
                            gs_EnsyuTbl_roma(li_ix) = gs_EnsyuTbl_roma(li_ix) & lr_moji2(li_ix3)
                            lk_henkansw = 1
                            li_ix2 = li_ix2 + 1
                            Exit For
                        End If
                    Next
                    ' Example: "かんじ" has no combinations, so each kana is looked up alone: "ka",
                    ' "nn", "zi", giving "kannzi".
                    If lk_henkansw = 0 Then
                        For li_ix3 = 0 To UBound(lr_moji3)

                            If Mid(gs_EnsyuTbl_yomi(li_ix) & " ", li_ix2, 1) = lr_moji3(li_ix3) Then
                                gs_EnsyuTbl_roma(li_ix) = gs_EnsyuTbl_roma(li_ix) & lr_moji4(li_ix3)
                                lk_henkansw = 1
                                Exit For
                            End If
                        Next
                    End If
                    ' Characters in neither table, such as katakana or punctuation, are copied
                    ' unchanged.
                    If lk_henkansw = 0 Then
                        gs_EnsyuTbl_roma(li_ix) = gs_EnsyuTbl_roma(li_ix) & Mid(gs_EnsyuTbl_yomi(li_ix) & " ", li_ix2, 1)
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Switches the reading display to romaji from the next redraw and returns focus to the input
    ''' box.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        gi_yomisw = 1
        TextBox1.Select()
    End Sub

    ''' <summary>
    ''' Switches the reading display to kana readings and returns focus to the input box.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        gi_yomisw = 2
        TextBox1.Select()
    End Sub


    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Maps the slider to the tick interval. During a session the timer is stopped and restarted
    ''' around the change; before Start it stays off.
    ''' </summary>
    Private Sub TrackBar1_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar1.Scroll

        If gs_startclik = 1 Then
            Timer1.Enabled = False
        End If
        ' Interval in milliseconds from 4500 at 0 down to 500 at 100; example: 37 gives 4500 -
        ' 1480 = 3020, 56 gives 2260.
        Timer1.Interval = 4500 - (4000 * TrackBar1.Value / 100)
        If gs_startclik = 1 Then
            Timer1.Enabled = True
        End If
        TextBox1.Select()

    End Sub

    ''' <summary>
    ''' Adapter that fills the settings row in Form3_Load.
    ''' </summary>
    Private dAdp3 As System.Data.SqlServerCe.SqlCeDataAdapter

    ''' <summary>
    ''' Holds the "q_マスタ" settings table; Form3_Load fills it and Button2_Click reads the text names
    ''' from it.
    ''' </summary>
    Private dSet3 As DataSet = New DataSet("ＤＢ３") 'データセット

    ''' <summary>
    ''' Connection to the database file, resolved from the process's current directory; Form3_Load
    ''' and Button2_Click each open and close it.
    ''' </summary>
    Private con As New System.Data.SqlServerCe.SqlCeConnection("Data Source=hirotypDB.sdf")

End Class
