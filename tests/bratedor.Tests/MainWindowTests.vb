''' <summary>
''' Checks the main window's start-up registration, how deciding a user sets up that user's data,
''' and the step buttons that move through the exercises. The tests use the registration dialog
''' (Form7) and the tables keyrTBL, mstTBL and uzTBL.
''' </summary>
Public Class MainWindowTests
    Inherits FormsTest

    <Fact>
    Public Sub FirstStartStoresARequestKeyAndOpensTheRegistration()
        ' The first start stores one request key in keyrTBL and shows Form7 once, with the key on
        ' Label5.
        Assert.Equal(1, StartMain())

        Dim keys As DataTable = Query("SELECT * FROM keyrTBL")
        Assert.Equal(1, keys.Rows.Count)
        Dim key As String = CStr(keys.Rows(0)(0))
        ' The key is sixteen characters taken from capitals without E and digits without 0, and dt
        ' lies within the last minute.
        Assert.Matches("^[A-DF-Z1-9]{16}$", key)
        Assert.InRange(CDate(keys.Rows(0)(1)), Now.AddMinutes(-1), Now)
        Assert.Equal(key, Forms.Form7.Label5.Text)

        ' A later start finds the key unregistered and opens the dialog again, making no new key.
        Forms.Form1 = Nothing
        Assert.Equal(1, StartMain())
        Assert.Equal(1, Query("SELECT * FROM keyrTBL").Rows.Count)
    End Sub

    <Fact>
    Public Sub RegistrationRefusesAWrongKey()
        StartMain()
        Dim before As DataTable = Query("SELECT * FROM keyrTBL")
        Dim message As String = Nothing
        Answer(Forms.Form7,
               Sub()
                   ' Form1's Button10 opens registration. A wrong key sets Label8's message and
                   ' leaves the keyrTBL row exactly as it was.
                   Forms.Form7.TextBox1.Text = "????"
                   Raise(Forms.Form7, "Button1_Click")
                   message = Forms.Form7.Label8.Text
               End Sub,
               Sub() Raise(Forms.Form1, "Button10_Click"))

        Assert.Equal("メッセージ：入力キーの誤り", message)
        Assert.Equal(before.Rows(0).ItemArray, Query("SELECT * FROM keyrTBL").Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub DecideCopiesTheMasterForANewUserAndResumesAnExistingOne()
        StartMain()
        Decide("はなこ")

        Dim copied As DataTable = Query("SELECT ksu, alftxtflg, txtstmi FROM mstTBL WHERE nnm='はなこ' ORDER BY ksu")
        Dim master As DataTable = Query("SELECT ksu, alftxtflg, txtstmi FROM mstTBL WHERE nnm='マスタ' AND del='0' ORDER BY ksu")
        Assert.Equal(master.Rows.Count, copied.Rows.Count)
        For i As Integer = 0 To master.Rows.Count - 1
            Assert.Equal(master.Rows(i).ItemArray, copied.Rows(i).ItemArray)
        Next
        ' A new user gets a uzTBL row at exercise 0000 and session 000, and starts on 0001 with
        ' that exercise's title.
        Assert.Equal({"はなこ", "0000", "000", 0L}, Query("SELECT * FROM uzTBL").Rows(0).ItemArray)
        Assert.Equal("0001", Forms.Form1.Label6.Text)
        Assert.Equal(CStr(master.Rows(0)(2)), Forms.Form1.Label1.Text)

        ' After a session of exercise 0003 and a restart, the same name resumes there; a name
        ' that has typed nothing starts at the first exercise.
        Decide("たろう")
        Execute("UPDATE uzTBL SET ksu='0003', jsu='004' WHERE nnm='はなこ'")
        Forms.Form1 = Nothing
        StartMain()
        Decide("はなこ")
        Assert.Equal("0003", Forms.Form1.Label6.Text)
        Assert.Equal(CStr(master.Rows(2)(2)), Forms.Form1.Label1.Text)
        Decide("たろう")
        Assert.Equal("0001", Forms.Form1.Label6.Text)
        ' Deciding an existing name copies nothing more, so the user still has five rows.
        Assert.Equal(5, Query("SELECT * FROM mstTBL WHERE nnm='はなこ'").Rows.Count)
    End Sub

    <Fact>
    Public Sub StepsGoThroughTheExercisesAndStopAtTheEnds()
        StartMain()
        ' Stepping before any name is decided only shows a message.
        Assert.Equal({"決定を押してください。"}, MessagesOf(Sub() Raise(Forms.Form1, "Button6_Click")))

        Decide("はなこ")
        ' Six steps forward stop at 0005, the last of the five exercises, and later steps back
        ' stop at 0001.
        For i As Integer = 1 To 6
            Raise(Forms.Form1, "Button6_Click")
        Next
        Assert.Equal("0005", Forms.Form1.Label6.Text)
        Raise(Forms.Form1, "Button7_Click")
        Assert.Equal("0004", Forms.Form1.Label6.Text)
        For i As Integer = 1 To 6
            Raise(Forms.Form1, "Button7_Click")
        Next
        Assert.Equal("0001", Forms.Form1.Label6.Text)
    End Sub
End Class
