Imports System.Data.SqlServerCe

Public Class Form1

    'ユーザテーブル　
    Dim gt_Name As String
    ''' <summary>
    ''' Mode chosen by the decide button (Button9): 1 is the name マスタ with no user row, 2 is a new
    ''' user whose exercises are copied from the マスタ template, and 3 is an existing user.
    ''' </summary>
    Dim gt_FL As Integer
    ''' <summary>
    ''' Index of the current row in dSet2's "q_マスタ" table. Button6 and Button7 keep it within 0 to
    ''' gi_MaxKaisu.
    ''' </summary>
    Dim gi_GenKaisu As Integer
    ''' <summary>
    ''' Last valid row index of "q_マスタ", which is the row count minus one. With no rows it is -1.
    ''' </summary>
    Dim gi_MaxKaisu As Integer
    ''' <summary>
    ''' Tap count. It is loaded from column 3 of the user row and reset to 0 whenever the user moves
    ''' to another exercise or starts a temporary one.
    ''' </summary>
    Dim gi_TapSu As Integer
    ''' <summary>
    ''' Practice count from column 2 of the user row. Button3 increments it, and Button2 formats it
    ''' as the three-digit jsu key.
    ''' </summary>
    Dim gi_JKaisu As Integer
    ''' <summary>
    ''' Practice count used for the results list. Button1 copies gi_JKaisu into it, and Form2 and
    ''' Form3 are shown this value plus one.
    ''' </summary>
    Dim gi_JKaisuS As Integer

    ''' <summary>
    ''' Stays 0 until Button9 runs, then becomes 1. Button1, Button3, Button6 and Button7 refuse to
    ''' act while it is 0, because dSet2 and the user fields are only filled by Button9.
    ''' </summary>
    Dim gi_keteiClick As Integer   '決定確認

    ''' <summary>
    ''' Shared adapter variable that Form1_Load and Button9 reassign to a new query each time. It
    ''' holds no state between handlers.
    ''' </summary>
    Dim dAdp As SqlCeDataAdapter
    Dim dadp2 As SqlCeDataAdapter
    Dim dadp3 As SqlCeDataAdapter


    ''' <summary>
    ''' Holds the user names bound to ComboBox1.
    ''' </summary>
    Dim dSet As New DataSet("ＤＢ")
    ''' <summary>
    ''' Holds the selected user's exercise list (ksu, txtstmi). It is filled by Button9 and read by
    ''' the navigation buttons, so it must be cleared before each refill.
    ''' </summary>
    Dim dSet2 As New DataSet("ＤＢ２")

    ''' <summary>
    ''' One connection is shared by every handler. Each handler opens it at the start and closes it
    ''' before returning or before showing a modal dialog.
    ''' </summary>
    Dim con As New SqlCeConnection("Data Source=hirotypDB.sdf")

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' 34 candidate characters for the generated key. Int(34 * Rnd()) gives an index from 0 to
        ' 33, because Rnd returns a value in [0, 1).
        Dim Aryd(33) As String
        Aryd(0) = "A"
        Aryd(1) = "B"
        Aryd(2) = "C"
        Aryd(3) = "D"
        Aryd(4) = "F"
        Aryd(5) = "G"
        Aryd(6) = "H"
        Aryd(7) = "I"
        Aryd(8) = "J"
        Aryd(9) = "K"
        Aryd(10) = "L"
        Aryd(11) = "M"
        Aryd(12) = "N"
        Aryd(13) = "O"
        Aryd(14) = "P"
        Aryd(15) = "Q"
        Aryd(16) = "R"
        Aryd(17) = "S"
        Aryd(18) = "T"
        Aryd(19) = "U"
        Aryd(20) = "V"
        Aryd(21) = "W"
        Aryd(22) = "X"
        Aryd(23) = "Y"
        Aryd(24) = "Z"
        Aryd(25) = "1"
        Aryd(26) = "2"
        Aryd(27) = "3"
        Aryd(28) = "4"
        Aryd(29) = "5"
        Aryd(30) = "6"
        Aryd(31) = "7"
        Aryd(32) = "8"
        Aryd(33) = "9"


        con.Open()
        gi_keteiClick = 0

        '-------コンボボックス設定----
        dAdp = New SqlCeDataAdapter("SELECT nnm FROM uzTBL", con)
        ' Binds ComboBox1 to the nnm column, so the combo text is the user name that Button9 later
        ' looks up.
        dAdp.Fill(dSet, "t_ユーザ")

        ComboBox1.DataSource = dSet.Tables("t_ユーザ")
        ComboBox1.DisplayMember = "nnm"

        '-----------------------------

        Dim dSet1 As New DataSet("キー")            'キーテーブルへ飛ぶか
        Dim dasp1 As New SqlCeDataAdapter("SELECT * FROM keyrTBL", con)
        dasp1.Fill(dSet1, "t_キー")

        Dim kl As Integer
        ' kl is 0 when keyrTBL is empty, which means a key must be generated. Otherwise only the
        ' first stored row is checked.
        If dSet1.Tables("t_キー").Rows.Count = 0 Then
            kl = 0
        Else
            kl = 1

        End If

        Dim i_flg As Integer

        Dim txtkey As String

        '------------あるキーをデータテーブルに登録-----------------
        If kl = 0 Then

            txtkey = ""
            ' Seeds Rnd from the system timer, so each run produces a different key.
            Randomize()
            '------乱数の発生----------------
            For i_flg = 0 To 15
                Dim keyi As String = Aryd(Int(34 * Rnd() + 0))
                ' i_flg 10 and 14 are characters 11 and 15 of the key, the two positions the check
                ' reads. A drawn K or A there is redrawn once only, so the replacement can still
                ' be that same letter.
                If i_flg = 10 Then If keyi = "K" Then keyi = Aryd(Int(34 * Rnd() + 0))
                If i_flg = 14 Then If keyi = "A" Then keyi = Aryd(Int(34 * Rnd() + 0))
                txtkey = txtkey + keyi
            Next

            Dim txkey As String = txtkey

            Dim dt As DateTime = Now()
            ' Stores the key with the current time. CStr converts the time to text using the
            ' current culture's date format.
            Dim cmd As New SqlCeCommand("INSERT INTO keyrTBL VALUES" & "(@key, @dt)", con)
            cmd.Parameters.AddWithValue("@key", txkey)
            cmd.Parameters.AddWithValue("@dt", CStr(dt))
            cmd.ExecuteNonQuery()

            ' A newly generated key is always shown in Form7. The connection is closed first so it
            ' is not left open while the modal dialog runs.
            Form7.Label5.Text = txkey
            con.Close()

            Form7.ShowDialog()

            '------------ここまで-----------------------
        Else
            '-------キーテーブルから、キーを取得し正規のキーか検証----
            Dim dr As DataRow = dSet1.Tables("t_キー").Rows(0)
            ' Only the first keyrTBL row is used, and column 0 holds the key.
            Dim txtkey1 As String = dr.Item(0)
            Form7.Label5.Text = txtkey1
            ' Joins character 15 and character 11 in that order. For example, a key with K at
            ' position 11 and A at position 15 gives "AK", which passes and skips Form7. Any other
            ' pair reopens Form7.
            Dim txtkey2 As String = Mid(txtkey1, 15, 1) & Mid(txtkey1, 11, 1)
            Dim k As Integer
            If txtkey2 = "AK" Then k = 1 Else k = 0
            If k = 0 Then
                con.Close()
                Form7.ShowDialog()
            End If
        End If

        ' Also runs after the branches above have already closed the connection. Closing an
        ' already closed connection has no effect.
        con.Close()

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click



        Dim dSet1 As New DataSet("ＤＢ１")
        Dim dSet3 As New DataSet("ＤＢ３")

        Dim iTop As Integer
        Dim i_ix As Integer

        ' Unlocks the other buttons, which check this flag.
        gi_keteiClick = 1

        con.Open()


        gt_Name = ComboBox1.Text

        dSet1.Reset()
        ' Looks up the typed or selected name. Column 1 of the row is the saved exercise number,
        ' column 2 the practice count, and column 3 the tap count.
        dAdp = New SqlCeDataAdapter("SELECT * FROM uzTBL WHERE nnm = @nnm", con)
        dAdp.SelectCommand.Parameters.AddWithValue("@nnm", gt_Name)
        dAdp.Fill(dSet1, "t_ユーザ")


        If dSet1.Tables("t_ユーザ").Rows.Count = 0 Then
            ' The special name マスタ with no user row gets mode 1, in which the Select Case below
            ' does nothing. Its exercise list is not loaded.
            If gt_Name = "マスタ" Then
                gt_FL = 1   'マスタ追加
            Else
                gt_FL = 2
            End If
        Else
            gt_FL = 3       '既存と認める
            ' Only the first matching user row is read.
            gi_TapSu = dSet1.Tables("t_ユーザ").Rows(0).Item(3)
        End If

        Select Case gt_FL
            Case 1

            Case 2  'マスタからユーザレコードの追加
                ' Reads the template's active rows (del = '0') in ksu order. Each row is copied
                ' into mstTBL under the new user's name, with column 0 replaced and all 12 other
                ' columns kept.
                dAdp = New SqlCeDataAdapter("SELECT * FROM mstTBL WHERE nnm='マスタ' AND del='0' ORDER BY ksu", con)
                dAdp.Fill(dSet3, "t_マスタ")
                Dim nnm, ksu, del, alftxtflg, knatxt, txtknd, tngnm As String
                Dim bunnm, txtnm, rndkbn, txtstmi, typmm, spdkbn As String

                '---------------------------------------------
                For i_ix = 0 To dSet3.Tables("t_マスタ").Rows.Count - 1
                    nnm = gt_Name
                    ksu = dSet3.Tables("t_マスタ").Rows(i_ix).Item(1)
                    del = dSet3.Tables("t_マスタ").Rows(i_ix).Item(2)
                    alftxtflg = dSet3.Tables("t_マスタ").Rows(i_ix).Item(3)
                    knatxt = dSet3.Tables("t_マスタ").Rows(i_ix).Item(4)
                    txtknd = dSet3.Tables("t_マスタ").Rows(i_ix).Item(5)
                    tngnm = dSet3.Tables("t_マスタ").Rows(i_ix).Item(6)
                    bunnm = dSet3.Tables("t_マスタ").Rows(i_ix).Item(7)
                    txtnm = dSet3.Tables("t_マスタ").Rows(i_ix).Item(8)
                    rndkbn = dSet3.Tables("t_マスタ").Rows(i_ix).Item(9)
                    txtstmi = dSet3.Tables("t_マスタ").Rows(i_ix).Item(10)
                    typmm = dSet3.Tables("t_マスタ").Rows(i_ix).Item(11)
                    spdkbn = dSet3.Tables("t_マスタ").Rows(i_ix).Item(12)

                    Dim cm As New SqlCeCommand("INSERT INTO mstTBL VALUES" & "(@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13)", con)
                    cm.Parameters.AddWithValue("@p1", nnm)
                    cm.Parameters.AddWithValue("@p2", ksu)
                    cm.Parameters.AddWithValue("@p3", del)
                    cm.Parameters.AddWithValue("@p4", alftxtflg)
                    cm.Parameters.AddWithValue("@p5", knatxt)
                    cm.Parameters.AddWithValue("@p6", txtknd)
                    cm.Parameters.AddWithValue("@p7", tngnm)
                    cm.Parameters.AddWithValue("@p8", bunnm)
                    cm.Parameters.AddWithValue("@p9", txtnm)
                    cm.Parameters.AddWithValue("@p10", rndkbn)
                    cm.Parameters.AddWithValue("@p11", txtstmi)
                    cm.Parameters.AddWithValue("@p12", typmm)
                    cm.Parameters.AddWithValue("@p13", spdkbn)
                    cm.ExecuteNonQuery()

                Next

                ' The same query as in Case 3. It reloads the user's own copy so that dSet2 refers
                ' to this user's rows rather than the template's.
                dAdp = New SqlCeDataAdapter("SELECT ksu,txtstmi FROM mstTBL WHERE nnm = @nnm AND  del='0' ORDER BY ksu", con)
                dAdp.SelectCommand.Parameters.AddWithValue("@nnm", gt_Name)
                ' Fill adds rows to an existing table, so clearing first stops the previous user's
                ' rows from mixing in.
                dSet2.Clear()
                dAdp.Fill(dSet2, "q_マスタ")
                gi_GenKaisu = 0        '開始回数
                ' Label1 shows txtstmi and Label6 shows ksu for the current row. This indexing of
                ' row 0 needs the template to have at least one active row.
                Label1.Text = dSet2.Tables("q_マスタ").Rows(gi_GenKaisu).Item(1)
                Label6.Text = dSet2.Tables("q_マスタ").Rows(gi_GenKaisu).Item(0)
                gi_MaxKaisu = dSet2.Tables("q_マスタ").Rows.Count - 1

                '-------ユーザーテーブルに書き出し登録------

                gi_TapSu = 0     '打点数
                gi_JKaisu = 0    '実習回数
                gi_JKaisuS = 0   '実績一欄実習回数
                ' Creates the user row with saved exercise "0000", practice count "000" and tap
                ' count "0". Because of this row, the next click on the decide button for the same
                ' name takes Case 3.
                Dim cm1 As New SqlCeCommand("INSERT INTO uzTBL VALUES" & "(@p1,@p2,@p3,@p4)", con)
                cm1.Parameters.AddWithValue("@p1", gt_Name)
                cm1.Parameters.AddWithValue("@p2", "0000")
                cm1.Parameters.AddWithValue("@p3", "000")
                cm1.Parameters.AddWithValue("@p4", "0")
                cm1.ExecuteNonQuery()
                '--------ここまで----------
            Case 3
                '--------圧縮フィルＤＢのデータセットに取り込み、開始回数を抽出-------


                dAdp = New SqlCeDataAdapter("SELECT ksu, txtstmi FROM mstTBL WHERE nnm = @nnm AND  del='0' ORDER BY ksu", con)
                dAdp.SelectCommand.Parameters.AddWithValue("@nnm", gt_Name)
                dSet2.Clear()
                dAdp.Fill(dSet2, "q_マスタ")
                gi_MaxKaisu = dSet2.Tables("q_マスタ").Rows.Count - 1

                gi_GenKaisu = 0        '開始回数（保存した演習がなければ先頭）
                ' Searches for the row whose ksu equals the saved exercise number in the user row.
                ' For example, saved "0005" matching row 4 resumes at index 4. If there is no
                ' match, the index stays at the first exercise.
                For iTop = 0 To dSet2.Tables("q_マスタ").Rows.Count - 1
                    If dSet2.Tables("q_マスタ").Rows(iTop).Item(0) = dSet1.Tables("t_ユーザ").Rows(0).Item(1) Then
                        gi_GenKaisu = iTop
                        Exit For
                    End If
                Next

                Label1.Text = dSet2.Tables("q_マスタ").Rows(gi_GenKaisu).Item(1)
                Label6.Text = dSet2.Tables("q_マスタ").Rows(gi_GenKaisu).Item(0)

                ' The practice count is loaded into both counters, so the list count starts equal
                ' to it.
                gi_JKaisu = dSet1.Tables("t_ユーザ").Rows(0).Item(2)
                gi_JKaisuS = dSet1.Tables("t_ユーザ").Rows(0).Item(2)
                '-------ここまで-------

        End Select

        con.Close()

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Passes the current user name to Form6 before showing it modally.
        Form6.Label5.Text = gt_Name
        Form6.ShowDialog()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click


        Dim dSet3 As New DataSet("ＤＢ３")
        Dim key As String
        Dim tkey1 As String

        con.Open()
        dadp2 = New SqlCeDataAdapter("SELECT * FROM keyrTBL", con)
        dadp2.Fill(dSet3, "q_キー")

        ' Reads the first key row: column 0 is the key and column 1 is the stored time.
        key = dSet3.Tables("q_キー").Rows(0).Item(0)
        Form3.Label10.Text = key
        Form3.Label15.Text = dSet3.Tables("q_キー").Rows(0).Item(1)
        Form3.Label17.Text = gt_Name
        Form3.Label19.Text = Label6.Text

        ' The counter is raised before the checks below, so it advances on every click, whether or
        ' not Form3 opens.
        gi_JKaisu = gi_JKaisu + 1
        ' Zero-pads to three digits by keeping the rightmost three characters. For example, 7
        ' gives "0007" and then "007". Values above 999 keep only their last three digits.
        Form3.Label20.Text = Microsoft.VisualBasic.Right("000" & gi_JKaisu, 3)
        Form3.Label22.Text = Label1.Text
        Form3.Label23.Text = gi_TapSu
        Form3.Label32.Text = Microsoft.VisualBasic.Right("000" & gi_JKaisuS + 1, 3)
        ' Uses the same position 15 and position 11 test as Form1_Load. Form3 opens only after the
        ' decide button has been pressed and the stored key passes.
        tkey1 = Mid(key, 15, 1) & Mid(key, 11, 1)
        If gi_keteiClick = 0 Then
            MsgBox("決定を押してください。")

        ElseIf tkey1 = "AK" Then
            con.Close()
            Form3.ShowDialog()
        Else
            MsgBox("キーを取得し登録してください。")
        End If

        con.Close()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If gi_keteiClick = 0 Then
            MsgBox("決定を押してください。")
        Else
            gi_GenKaisu = gi_GenKaisu + 1
            ' Clamps at the last exercise, so repeated clicks stay on the final row.
            If gi_GenKaisu > gi_MaxKaisu Then gi_GenKaisu = gi_MaxKaisu
            Label1.Text = dSet2.Tables("q_マスタ").Rows(gi_GenKaisu).Item(1)
            Label6.Text = dSet2.Tables("q_マスタ").Rows(gi_GenKaisu).Item(0)
            ' A new exercise starts with zero taps.
            gi_TapSu = 0
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If gi_keteiClick = 0 Then
            MsgBox("決定を押してください。")
        Else
            gi_GenKaisu = gi_GenKaisu - 1
            ' Clamps at the first exercise, mirroring Button6.
            If gi_GenKaisu < 0 Then gi_GenKaisu = 0
            Label1.Text = dSet2.Tables("q_マスタ").Rows(gi_GenKaisu).Item(1)
            Label6.Text = dSet2.Tables("q_マスタ").Rows(gi_GenKaisu).Item(0)
            gi_TapSu = 0
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim dAdp2 As SqlCeDataAdapter
        Dim cm As SqlCeCommand

        Dim dSet3 As New DataSet("ＤＢ３")
        Dim dSet4 As New DataSet("ＤＢ４")

        con.Open()

        '-------実習回数０の場合テンプレートマスタから抜き出し------その他は圧縮テーブルから抜き出し
        Dim jsu As String
        Dim nnm, ksu, del, alftxtflg, knatxt, txtknd, tngnm As String
        Dim bunnm, txtnm, rndkbn, txtstmi, typmm, spdkbn As String

        ' The same three-digit form that Button3 shows, used here as the jsu lookup key in rkTBL
        ' and tepTBL.
        jsu = Microsoft.VisualBasic.Right("000" & gi_JKaisu, 3)

        dadp3 = New SqlCeDataAdapter("SELECT  mstkbn FROM rkTBL WHERE nnm = @nnm AND  jsu = @jsu", con)
        dadp3.SelectCommand.Parameters.AddWithValue("@nnm", gt_Name)
        dadp3.SelectCommand.Parameters.AddWithValue("@jsu", jsu)
        dadp3.Fill(dSet3, "t_マスタ区分")
        ' Does nothing unless rkTBL has a row for this user and practice count whose mstkbn is
        ' "0".
        If dSet3.Tables("t_マスタ区分").Rows.Count > 0 Then
            If dSet3.Tables("t_マスタ区分").Rows(0).Item(0) = "0" Then
                '------ここまで-------------
                dAdp2 = New SqlCeDataAdapter("SELECT  * FROM tepTBL WHERE nnm = @nnm AND  jsu = @jsu", con)
                dAdp2.SelectCommand.Parameters.AddWithValue("@nnm", gt_Name)
                dAdp2.SelectCommand.Parameters.AddWithValue("@jsu", jsu)
                dAdp2.Fill(dSet4, "t_一時的マスタ")

                nnm = gt_Name
                ' The copied row gets the next exercise number. For example, a ksu of "004"
                ' becomes 4 + 1 = 5, and then "005".
                ksu = Microsoft.VisualBasic.Right("000" & (CInt(dSet4.Tables("t_一時的マスタ").Rows(0).Item(1)) + 1), 3)
                del = dSet4.Tables("t_一時的マスタ").Rows(0).Item(2)
                alftxtflg = dSet4.Tables("t_一時的マスタ").Rows(0).Item(3)
                knatxt = dSet4.Tables("t_一時的マスタ").Rows(0).Item(4)
                txtknd = dSet4.Tables("t_一時的マスタ").Rows(0).Item(5)
                tngnm = dSet4.Tables("t_一時的マスタ").Rows(0).Item(6)
                bunnm = dSet4.Tables("t_一時的マスタ").Rows(0).Item(7)
                txtnm = dSet4.Tables("t_一時的マスタ").Rows(0).Item(8)
                rndkbn = dSet4.Tables("t_一時的マスタ").Rows(0).Item(9)
                txtstmi = dSet4.Tables("t_一時的マスタ").Rows(0).Item(10)
                typmm = dSet4.Tables("t_一時的マスタ").Rows(0).Item(11)
                spdkbn = dSet4.Tables("t_一時的マスタ").Rows(0).Item(12)

                ' Appends a copy of the first matching tepTBL row to tepTBL. Only ksu changes; the
                ' copy keeps the same nnm and every other column.
                cm = New SqlCeCommand("INSERT INTO tepTBL VALUES" &
                "(@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13)", con)
                cm.Parameters.AddWithValue("@p1", nnm)
                cm.Parameters.AddWithValue("@p2", ksu)
                cm.Parameters.AddWithValue("@p3", del)
                cm.Parameters.AddWithValue("@p4", alftxtflg)
                cm.Parameters.AddWithValue("@p5", knatxt)
                cm.Parameters.AddWithValue("@p6", txtknd)
                cm.Parameters.AddWithValue("@p7", tngnm)
                cm.Parameters.AddWithValue("@p8", bunnm)
                cm.Parameters.AddWithValue("@p9", txtnm)
                cm.Parameters.AddWithValue("@p10", rndkbn)
                cm.Parameters.AddWithValue("@p11", txtstmi)
                cm.Parameters.AddWithValue("@p12", typmm)
                cm.Parameters.AddWithValue("@p13", spdkbn)
                cm.ExecuteNonQuery()
                Label1.Text = "一時的演習"
            End If
        End If


        con.Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Every Form2 input is reset here, before the decide check below. The reset happens even
        ' when the dialog is not shown.
        Form2.CheckBox1.Checked = False
        Form2.CheckBox2.Checked = False
        Form2.CheckBox3.Checked = False
        Form2.CheckBox6.Checked = False
        Form2.CheckBox5.Checked = False
        Form2.CheckBox4.Checked = False
        Form2.CheckBox7.Checked = False
        Form2.CheckBox8.Checked = False
        Form2.CheckBox9.Checked = False
        Form2.CheckBox10.Checked = False
        Form2.CheckBox11.Checked = False
        Form2.CheckBox12.Checked = False
        Form2.CheckBox13.Checked = False
        Form2.CheckBox14.Checked = False
        Form2.CheckBox15.Checked = False
        Form2.CheckBox16.Checked = False
        Form2.CheckBox17.Checked = False
        Form2.CheckBox18.Checked = False
        Form2.CheckBox19.Checked = False
        Form2.CheckBox20.Checked = False
        Form2.CheckBox21.Checked = False
        Form2.CheckBox22.Checked = False
        Form2.CheckBox27.Checked = False
        Form2.CheckBox23.Checked = False
        Form2.CheckBox24.Checked = False
        Form2.CheckBox25.Checked = False
        Form2.CheckBox26.Checked = False
        Form2.ComboBox1.Text = ""
        Form2.ComboBox2.Text = ""
        Form2.TextBox1.Text = ""
        ' The default value put into Form2's NumericUpDown2.
        Form2.NumericUpDown2.Value = 15
        Form2.Button1.Text = "決　　定"
        Form2.Label13.Text = gt_Name
        Form2.Label5.Text = Label6.Text
        Form2.Label10.Text = "一時的演習"
        ' The temporary exercise is counted as the next practice, so Form2 shows gi_JKaisu + 1.
        ' For example, 3 becomes "004".
        gi_JKaisuS = gi_JKaisu   'この演習は次の実習回数で行う
        Form2.Label14.Text = Microsoft.VisualBasic.Right("000" & gi_JKaisuS + 1, 3)
        ' Starts the temporary exercise with zero taps.
        gi_TapSu = 0
        If gi_keteiClick = 0 Then
            MsgBox("決定をクリックしてください。")
            Exit Sub
        End If
        Form2.ShowDialog()

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Form5.ShowDialog()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim dSet3 As New DataSet("ＤＢ３")

        Dim key As String


        con.Open()
        ' Reads keyrTBL again so Form7 shows the stored key. This needs at least one key row,
        ' which Form1_Load creates on first run.
        dadp2 = New SqlCeDataAdapter("SELECT * FROM keyrTBL", con)
        dadp2.Fill(dSet3, "q_キー")

        key = dSet3.Tables("q_キー").Rows(0).Item(0)
        Form7.Label5.Text = key

        ' Sets the caption of Form7's button to キーの取得 before the form opens.
        Form7.Button1.Text = "キーの取得"
        con.Close()
        Form7.ShowDialog()


    End Sub
End Class
