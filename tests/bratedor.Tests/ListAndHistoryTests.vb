''' <summary>
''' Checks paging and pass marks in the exercise list (Form6) and paging in the history window
''' (Form5), which Form1's Button8 and Button5 open. Rows are put straight into mstTBL and rkTBL
''' with Execute, and the dialogs are driven inside Answer. Results are read from text boxes, combo
''' items and the private fields that Field returns.
''' </summary>
Public Class ListAndHistoryTests
    Inherits FormsTest

    ''' <summary>
    ''' Copies exercise 0001's row under each number from 0006 to last, four digits wide. For
    ''' example, AddExercises(11) adds 0006 to 0011, making eleven exercises with the five that
    ''' Decide copied; a value of last below 6 adds none.
    ''' </summary>
    Private Sub AddExercises(last As Integer)
        For ksu As Integer = 6 To last
            Execute("INSERT INTO mstTBL SELECT nnm, @p0, del, alftxtflg, knatxt, txtknd, tngnm, bunnm, txtnm, rndkbn, txtstmi, typmm, spdkbn FROM mstTBL WHERE nnm='はなこ' AND ksu='0001'", ksu.ToString("0000"))
        Next
    End Sub

    ''' <summary>
    ''' Returns the number boxes of the page's five slots, in order; a blank slot gives an empty
    ''' string.
    ''' </summary>
    Private Function Slots() As String()
        Dim f As Global.bratedor.Form6 = Forms.Form6
        Return {f.TextBox1.Text, f.TextBox4.Text, f.TextBox6.Text, f.TextBox8.Text, f.TextBox10.Text}
    End Function

    <Fact>
    Public Sub HistoryListsUsersByNameAndPagesTheChosenUsersSessions()
        StartMain()
        Decide("たろう")
        Decide("はなこ")
        ' Fifty sessions, jsu 001 to 050, for one user, and a single session for the other.
        For jsu As Integer = 1 To 50
            Execute("INSERT INTO rkTBL VALUES ('はなこ', @p0, '20261201', '1', '0001', '10000', '100', '0', '', '', '', 60, 30, 2, 1)", jsu.ToString("000"))
        Next
        Execute("INSERT INTO rkTBL VALUES ('たろう', '001', '20261201', '1', '0001', '10000', '100', '0', '', '', '', 60, 30, 2, 1)")

        Dim users As New List(Of String())
        Dim listUsers As Action = Sub() users.Add(Forms.Form5.ComboBox1.Items.Cast(Of Object).Select(Function(item) Forms.Form5.ComboBox1.GetItemText(item)).ToArray())
        ' 次 and 前 before 表示 have nothing to page through.
        Answer(Forms.Form5,
               Sub()
                   listUsers()
                   Raise(Forms.Form5, "Button3_Click")
                   Raise(Forms.Form5, "Button2_Click")
               End Sub,
               Sub() Raise(Forms.Form1, "Button5_Click"))
        Dim pages As New List(Of Object)
        Answer(Forms.Form5,
               Sub()
                   listUsers()
                   ' Button1 loads the chosen user's sessions into dSet2's t_履歴 table. The check
                   ' that follows expects rows of はなこ alone.
                   Raise(Forms.Form5, "Button1_Click")
                   pages.Add(CType(Field(Forms.Form5, "dSet2"), DataSet).Tables("t_履歴").Rows.Cast(Of DataRow).Select(Function(r) r("nnm")).Distinct().ToArray())
                   ' With fifty sessions, the first Button3 moves gi_start from 0 to 42 and a
                   ' second press keeps it at 42. Button2 goes back to 0 and stays there.
                   For Each button As String In {"Button3_Click", "Button3_Click", "Button2_Click", "Button2_Click", "Button3_Click"}
                       Raise(Forms.Form5, button)
                       pages.Add(Field(Forms.Form5, "gi_start"))
                   Next
                   ' Another user's chart starts on its first page; one with no sessions has none.
                   For Each name As String In {"たろう", "じろう"}
                       Forms.Form5.ComboBox1.Text = name
                       Raise(Forms.Form5, "Button1_Click")
                       Raise(Forms.Form5, "Button3_Click")
                       pages.Add(Field(Forms.Form5, "gi_start"))
                   Next
               End Sub,
               Sub() Raise(Forms.Form1, "Button5_Click"))

        ' Both openings list the two decided names in name order; じろう was never decided and is not
        ' listed.
        Assert.Equal({New String() {"たろう", "はなこ"}, New String() {"たろう", "はなこ"}}, users)
        Assert.Equal({New Object() {"はなこ"}, 42, 42, 0, 0, 42, 0, 0}, pages)
    End Sub

    <Fact>
    Public Sub ExerciseListShowsFivePerPageBothWays()
        StartMain()
        Decide("はなこ")
        AddExercises(11)
        Dim pages As New List(Of String())
        Dim last As String() = Nothing
        Answer(Forms.Form6,
               Sub()
                   pages.Add(Slots())
                   For Each button As String In {"Button7_Click", "Button6_Click", "Button7_Click", "Button7_Click", "Button6_Click", "Button6_Click"}
                       Raise(Forms.Form6, button)
                       pages.Add(Slots())
                       ' After four presses the list shows its third page, holding only 0011.
                       ' Button1 serves that filled slot as 更新 and Button2 the blank slot as 新規.
                       If pages.Count = 5 Then last = {Forms.Form6.Button1.Text, Forms.Form6.Button2.Text}
                   Next
               End Sub,
               Sub() Raise(Forms.Form1, "Button8_Click"))

        Assert.Equal({"0001", "0006", "0001", "0006", "0011", "0006", "0001"}, pages.Select(Function(p) p(0)))
        Assert.Equal({"0011", "", "", "", ""}, pages(4))
        Assert.Equal({"更新", "新規"}, last)
    End Sub

    <Fact>
    Public Sub PassMarksOnlyTheTickedExercisesAndTheStepsSkipThem()
        StartMain()
        Decide("はなこ")
        AddExercises(7)
        Answer(Forms.Form6,
               Sub()
                   ' CheckBox2 ticks the second slot, 0002, and Button8 marks each ticked exercise
                   ' with del 1.
                   Forms.Form6.CheckBox2.Checked = True
                   Raise(Forms.Form6, "Button8_Click")
                   Forms.Form6.CheckBox2.Checked = False
                   Raise(Forms.Form6, "Button7_Click")
                   ' On the second page the second slot is 0007 and the third is blank, so only
                   ' 0007 gets marked.
                   Forms.Form6.CheckBox2.Checked = True
                   Forms.Form6.CheckBox3.Checked = True
                   Raise(Forms.Form6, "Button8_Click")
               End Sub,
               Sub() Raise(Forms.Form1, "Button8_Click"))

        Assert.Equal({"0002", "0007"}, Query("SELECT ksu FROM mstTBL WHERE nnm='はなこ' AND del='1' ORDER BY ksu").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
        ' After deciding again, one step from 0001 passes over the marked 0002 and lands on 0003.
        Decide("はなこ")
        Raise(Forms.Form1, "Button6_Click")
        Assert.Equal("0003", Forms.Form1.Label6.Text)
    End Sub
End Class
