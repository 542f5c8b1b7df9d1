''' <summary>
''' Drives the exercise editor (Form2) as the exercise list (Form6) and the main window (Form1) open
''' it, then checks what is saved and what is shown. Each test starts the main window and decides a
''' user, which gives that user a copy of the master exercises. Nested Answer calls let a button on
''' one form open the next dialog while the inner reply sets that dialog's boxes and presses its
''' buttons. Results are read back from mstTBL, tepTBL and rkTBL with Query, or from the forms'
''' labels and check boxes.
''' </summary>
Public Class ExerciseEditorTests
    Inherits FormsTest

    ''' <summary>Presses ①演習選択（一時的）and saves a one-off exercise of one kana row box.</summary>
    Private Sub MakeOneOff(kana As CheckBox)
        ' The box belongs to Form2's default instance, which is the dialog that Form1's Button1
        ' shows. Ticking it in the reply therefore ticks it on the open dialog, and Form2's
        ' Button1 then saves.
        Answer(Forms.Form2,
               Sub()
                   kana.Checked = True
                   Raise(Forms.Form2, "Button1_Click")
               End Sub,
               Sub() Raise(Forms.Form1, "Button1_Click"))
    End Sub

    <Fact>
    Public Sub NewExerciseOfTheListIsInsertedFromTheBoxes()
        StartMain()
        Decide("はなこ")
        Answer(Forms.Form6,
               Sub()
                   ' Button7 turns to the next page. With only the five copied exercises that page
                   ' is blank, so its first slot takes the new number 0006.
                   Raise(Forms.Form6, "Button7_Click")
                   Forms.Form6.TextBox1.Text = "0006"
                   Forms.Form6.TextBox2.Text = "右手の練習"
                   Answer(Forms.Form2,
                          Sub()
                              Forms.Form2.CheckBox4.Checked = True
                              Forms.Form2.CheckBox5.Checked = True
                              Forms.Form2.CheckBox23.Checked = True
                              Forms.Form2.ComboBox1.Text = "基本単語.txt"
                              Forms.Form2.NumericUpDown2.Value = 10
                              Forms.Form2.RadioButton16.Checked = True
                              Raise(Forms.Form2, "Button1_Click")
                          End Sub,
                          Sub() Raise(Forms.Form6, "Button1_Click"))
               End Sub,
               Sub() Raise(Forms.Form1, "Button8_Click"))

        ' The columns run nnm, ksu, del, alftxtflg, knatxt, txtknd, tngnm, bunnm, txtnm, rndkbn,
        ' txtstmi, typmm, spdkbn. CheckBox4 and CheckBox5 become the fourth and fifth of six
        ' alftxtflg flags, and with no kana box ticked knatxt is twenty zeros. The word box gives
        ' txtknd 100 with ComboBox1's file, NumericUpDown2 gives typmm 10, and RadioButton16 gives
        ' spdkbn 2.
        Assert.Equal({"はなこ", "0006", "0", "000110", New String("0"c, 20), "100", "基本単語.txt", "", "", "0", "右手の練習", "10", "2"},
                     Query("SELECT * FROM mstTBL WHERE nnm='はなこ' AND ksu='0006'").Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub DetailShowsTheExerciseAndUpdatesIt()
        StartMain()
        Decide("はなこ")
        ' Sets two kana flags on 0002, so that its detail opens with kana boxes ticked.
        Execute("UPDATE mstTBL SET knatxt=@p0 WHERE nnm='はなこ' AND ksu='0002'", "00000000000000011000")
        Dim shown As Object() = Nothing
        Dim leftover As New List(Of Boolean)
        Dim lastRows As Action = Sub() leftover.AddRange({Forms.Form2.CheckBox22.Checked, Forms.Form2.CheckBox27.Checked})
        Answer(Forms.Form6,
               Sub()
                   Answer(Forms.Form2,
                          Sub()
                              shown = {Forms.Form2.Label5.Text, Forms.Form2.Label10.Text, Forms.Form2.Button1.Text,
                                       Forms.Form2.CheckBox4.Checked, Forms.Form2.CheckBox5.Checked, Forms.Form2.CheckBox6.Checked,
                                       Forms.Form2.CheckBox22.Checked, Forms.Form2.CheckBox27.Checked}
                              Forms.Form2.CheckBox6.Checked = True
                              Raise(Forms.Form2, "Button1_Click")
                          End Sub,
                          Sub() Raise(Forms.Form6, "Button2_Click"))
                   ' 詳細 of 0001, whose kana flags are all 0; then 新規 in a blank slot after 0002 again.
                   Answer(Forms.Form2, lastRows, Sub() Raise(Forms.Form6, "Button1_Click"))
                   ' Showing 0002 again leaves its kana boxes ticked on the default instance just
                   ' before the new exercise opens. The last lastRows therefore tells whether a
                   ' new exercise clears them.
                   Answer(Forms.Form2, Sub() Return, Sub() Raise(Forms.Form6, "Button2_Click"))
                   Raise(Forms.Form6, "Button7_Click")
                   Answer(Forms.Form2, lastRows, Sub() Raise(Forms.Form6, "Button1_Click"))
               End Sub,
               Sub() Raise(Forms.Form1, "Button8_Click"))

        Assert.Equal({"0002", "右手中段の練習", "更　　新", False, True, False, True, True}, shown)
        Assert.Equal({"000011", "00000000000000011000"}, Query("SELECT alftxtflg, knatxt FROM mstTBL WHERE nnm='はなこ' AND ksu='0002'").Rows(0).ItemArray)
        Assert.Equal({False, False, False, False}, leftover)
    End Sub

    <Fact>
    Public Sub OneOffExerciseReplacesTheSessionsRowAndShowsOnTheMainWindow()
        StartMain()
        Decide("はなこ")
        MakeOneOff(Forms.Form2.CheckBox27)
        MakeOneOff(Forms.Form2.CheckBox8)

        Dim rows As DataTable = Query("SELECT nnm, ksu, knatxt, txtstmi FROM tepTBL")
        ' The second save replaces the first, leaving one row with ksu 001. Its knatxt carries
        ' only CheckBox8's flag, so the tick on CheckBox27 did not carry over.
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal({"はなこ", "001", "01000000000000000000", "一時的演習"}, rows.Rows(0).ItemArray)
        Assert.Equal({"一時的演習", "0001", "001"}, {Forms.Form1.Label1.Text, Forms.Form1.Label6.Text, Forms.Form1.Label8.Text})
    End Sub

    <Fact>
    Public Sub ContinueCopiesTheLastOneOffToTheNextSession()
        StartMain()
        Decide("はなこ")
        ' The first pass types the user's own exercise and the second a one-off. Button2 ends the
        ' typing and saves the session, and dropping Form3 makes the next pass open a fresh
        ' screen.
        For Each oneOff As Boolean In {False, True}
            If oneOff Then MakeOneOff(Forms.Form2.CheckBox7)
            OpenTyping()
            Raise(Forms.Form3, "Button1_Click")
            Raise(Forms.Form3, "Button2_Click")
            Forms.Form3 = Nothing
        Next
        ' mstkbn is 1 for the session on the user's own exercise and 0 for the one-off.
        Assert.Equal({"1", "0"}, Query("SELECT mstkbn FROM rkTBL ORDER BY jsu").Rows.Cast(Of DataRow).Select(Function(r) r(0)))

        Raise(Forms.Form1, "Button2_Click")
        Dim rows As DataTable = Query("SELECT * FROM tepTBL ORDER BY ksu")
        Assert.Equal({"002", "003"}, rows.Rows.Cast(Of DataRow).Select(Function(r) r("ksu")))
        ' Form1's Button2 adds a copy of the one-off under the next ksu. After skipping nnm and
        ' ksu, its next eleven columns equal those of the one-off.
        Assert.Equal(rows.Rows(0).ItemArray.Skip(2).Take(11), rows.Rows(1).ItemArray.Skip(2).Take(11))
        Assert.Equal("一時的演習", Forms.Form1.Label1.Text)
    End Sub

    <Fact>
    Public Sub WordAndPassageBoxesListTheirFolders()
        ' No start is needed here, because the default Form2 is made on first use. Ticking the two
        ' boxes fills the combos from the 単語 and 長文 folders that the fixture copied.
        Forms.Form2.CheckBox23.Checked = True
        Forms.Form2.CheckBox24.Checked = True
        Assert.Equal({"基本単語.txt"}, Forms.Form2.ComboBox1.Items.Cast(Of String))
        Assert.Equal({"短い文.txt"}, Forms.Form2.ComboBox2.Items.Cast(Of String))
    End Sub
End Class
