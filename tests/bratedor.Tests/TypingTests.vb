''' <summary>
''' Checks the typing screen (Form3) for a chosen exercise. Choose steps the main window to an
''' exercise of the copied master, and OpenTyping fills and shows Form3. The tests then call
''' Timer1_Tick by hand and read private fields such as gs_EnsyuTbl, gs_TaipLine and gs_EnsyuString
''' to follow the drill, the moving line and the score.
''' </summary>
Public Class TypingTests
    Inherits FormsTest

    Private Function Drill() As String()
        ' gi_EnsyuTblMax is the last used index, so the drill is the first max + 1 entries of the
        ' array.
        Dim max As Integer = CInt(Field(Forms.Form3, "gi_EnsyuTblMax"))
        Return CType(Field(Forms.Form3, "gs_EnsyuTbl"), String()).Take(max + 1).ToArray()
    End Function

    Private Sub Tick()
        ' Calling the handler directly makes each tick one step, whatever Timer1.Interval is.
        Raise(Forms.Form3, "Timer1_Tick")
    End Sub

    ''' <summary>Decides a new user and steps to the given exercise of the copied master.</summary>
    Private Sub Choose(exercise As Integer)
        StartMain()
        Decide("はなこ")
        ' Decide starts on exercise 0001, so for example Choose(3) steps twice.
        For i As Integer = 2 To exercise
            Raise(Forms.Form1, "Button6_Click")
        Next
    End Sub

    <Fact>
    Public Sub RowExerciseLoadsItsRowFilesAtItsSpeed()
        Choose(3)
        OpenTyping()

        ' Exercise 3's drill is the two row files joined by a space and then split on spaces.
        Dim rows As String = IO.File.ReadAllText("アルファベット\左手中段.txt") & " " & IO.File.ReadAllText("アルファベット\右手中段.txt")
        Assert.Equal(rows.Split(" "c), Drill())
        ' The exercise's speed puts TrackBar1 at 56 with a 1750 ms interval; moving the bar to 100
        ' gives 500 ms.
        Assert.Equal(1750, Forms.Form3.Timer1.Interval)
        Assert.Equal(56, Forms.Form3.TrackBar1.Value)

        Forms.Form3.TrackBar1.Value = 100
        Raise(Forms.Form3, "TrackBar1_Scroll")
        Assert.Equal(500, Forms.Form3.Timer1.Interval)
    End Sub

    <Fact>
    Public Sub TypedTextScoresHitsMissesAndLosses()
        Choose(1)
        OpenTyping()
        Raise(Forms.Form3, "Button1_Click")

        ' Without the case option, a lower-case a counts as a hit on Label13, and X counts as a
        ' miss on Label11.
        Type("a")
        Tick()
        Assert.Equal("001", Forms.Form3.Label13.Text)
        Tick()
        Type("X")
        Tick()
        Assert.Equal("001", Forms.Form3.Label11.Text)

        ' With the case option on, lower case no longer matches the drill's capitals.
        Forms.Form3.RadioButton1.Checked = True
        Tick()
        Type("d")
        Tick()
        Assert.Equal({"001", "002", "000"}, {Forms.Form3.Label13.Text, Forms.Form3.Label11.Text, Forms.Form3.Label24.Text})

        ' The untyped S reaches the left edge 20 ticks after it came in.
        For i As Integer = 1 To 16
            Tick()
        Next
        ' Five ticks come before the loop, so the S is lost on the 22nd tick after Button1 starts
        ' the typing.
        Assert.Equal("000", Forms.Form3.Label24.Text)
        Tick()
        Assert.Equal("001", Forms.Form3.Label24.Text)
    End Sub

    <Fact>
    Public Sub EndOfTypingSavesTheSession()
        Choose(1)
        ' A typmm of 1 plans a one-minute session.
        Execute("UPDATE mstTBL SET typmm='1' WHERE nnm='はなこ'")
        OpenTyping()
        Raise(Forms.Form3, "Button1_Click")
        Type("A")
        Tick()

        ' An hour and two and a half minutes on, past the planned minute: the end sound plays once.
        Dim started As Reflection.FieldInfo = GetType(Global.bratedor.Form3).GetField("D1_Start", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Dim start As Date = Now.AddSeconds(-3750)
        started.SetValue(Forms.Form3, start)
        Tick()
        ' Once the planned minute has passed, gi_TaipEnd becomes 1.
        Assert.Equal(1, Field(Forms.Form3, "gi_TaipEnd"))
        Raise(Forms.Form3, "Button2_Click")

        Dim session As Object() = Query("SELECT * FROM rkTBL").Rows(0).ItemArray
        Assert.Equal({"はなこ", "001", start.ToString("yyyyMMdd"), "1", "0001", "10000", "100", "0", "", "", ""}, session.Take(11))
        ' Column 11 holds the elapsed seconds: the 3750 set above plus the little time the test
        ' itself takes.
        Assert.InRange(CDbl(session(11)), 3750, 3752)
        Assert.Equal({1L, 0L, 0L}, session.Skip(12))
        ' uzTBL now records exercise 0001 and session 001, which is where a later Decide resumes.
        Assert.Equal({"はなこ", "0001", "001", 1L}, Query("SELECT * FROM uzTBL").Rows(0).ItemArray)
        Assert.False(Forms.Form3.Visible)
    End Sub

    <Fact>
    Public Sub MixedWidthWordsKeepTheLineItsCellsAndItsWidthInStep()
        ' Writes a word file, with a byte order mark, that mixes a full-width あ with half-width
        ' AB.
        IO.File.WriteAllText("単語\混合.txt", "あ AB", New Text.UTF8Encoding(True))
        Execute("INSERT INTO mstTBL VALUES ('マスタ', '0006', '0', '000000', '00000000000000000000', '100', '混合.txt', '', '', '0', '単語', '5', '0')")
        Choose(6)
        OpenTyping()
        Raise(Forms.Form3, "Button1_Click")

        ' Half-width AB comes in while full-width columns leave, and あ while half-width ones leave.
        For i As Integer = 1 To 40
            ' On every tick the line length equals gi_TaipLine_mojisu, and gs_EnsyuString holds
            ' seven characters per line character. The DscbChak widths also add up to 20, and no B
            ' stands twice in a row.
            Tick()
            Dim line As String = CStr(Field(Forms.Form3, "gs_TaipLine"))
            Dim cells As String = CStr(Field(Forms.Form3, "gs_EnsyuString"))
            Assert.Equal(line.Length, Field(Forms.Form3, "gi_TaipLine_mojisu"))
            Assert.Equal(line.Length * 7, cells.Length)
            Assert.Equal(20, line.Sum(Function(c) Forms.Form3.DscbChak(c)))
            Assert.DoesNotContain("BB", line)
            For k As Integer = 0 To line.Length - 1
                If line(k) <> " "c And line(k) <> "　"c Then
                    ' A cell's first three digits index the drill entry and the next three give a
                    ' 1-based position in it. For example, a cell starting 001002 names the second
                    ' character of Drill()(1).
                    Assert.Equal(line(k), Drill()(CInt(cells.Substring(k * 7, 3)))(CInt(cells.Substring(k * 7 + 3, 3)) - 1))
                End If
            Next
        Next
    End Sub

    <Fact>
    Public Sub WordListLoadsWordsWithReadingsAndHints()
        Execute("INSERT INTO mstTBL VALUES ('マスタ', '0006', '0', '000000', '00000000000000000000', '100', '基本単語.txt', '', '', '0', '単語', '5', '0')")
        Choose(6)
        OpenTyping()

        ' The file gives ten entries, and each has a reading and a romaji hint kept at the same
        ' index in parallel arrays.
        Assert.Equal("今日", Drill()(0))
        Assert.Equal("漢字", Drill()(1))
        Assert.Equal(10, Drill().Length)
        Assert.Equal("きょう", CType(Field(Forms.Form3, "gs_EnsyuTbl_yomi"), String())(0))
        Assert.Equal("kyou", CType(Field(Forms.Form3, "gs_EnsyuTbl_roma"), String())(0))

        ' Button3 picks the romaji hint and Button4 the reading; Label8 shows the chosen one once
        ' Button1 starts.
        Raise(Forms.Form3, "Button3_Click")
        Raise(Forms.Form3, "Button1_Click")
        Assert.Equal("kyou", Forms.Form3.Label8.Text)
        Raise(Forms.Form3, "Button4_Click")
        Raise(Forms.Form3, "Button1_Click")
        Assert.Equal("きょう", Forms.Form3.Label8.Text)
    End Sub

    <Fact>
    Public Sub AfterThirtyOneDaysOnlyTheRowDrillsLoadWithoutARegisteredKey()
        Execute("INSERT INTO mstTBL VALUES ('マスタ', '0006', '0', '000000', '00000000000000000000', '010', '', '短い文.txt', '', '0', '長文', '5', '0')")
        Choose(5)
        ' Moves the key's date 32 days back, past the thirty-one days.
        Execute("UPDATE keyrTBL SET dt=@p0", CStr(Now.AddDays(-32)))
        MessagesOf(Sub() Raise(Forms.Form1, "Button3_Click"))
        ' Exercise 0005 loads its kana drill without any message.
        Assert.Empty(MessagesOf(Sub() Forms.Form3.Show()))
        Assert.Equal({"あ", "い", "う"}, Drill().Take(3))

        Forms.Form3 = Nothing
        ' Stepping to the passage exercise 0006 and showing a fresh screen brings the registration
        ' message, and the screen stays hidden.
        Raise(Forms.Form1, "Button6_Click")
        MessagesOf(Sub() Raise(Forms.Form1, "Button3_Click"))
        Assert.Equal({"ソフトの登録をしてください。この機能は使用できません。"}, MessagesOf(Sub() Forms.Form3.Show()))
        Assert.False(Forms.Form3.Visible)
    End Sub
End Class
