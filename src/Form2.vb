' Edits one exercise record and writes it to the database. MasterHensyu packs the form's check
' boxes, combo boxes, text box, up-down control and radio buttons into the shared fields
' Wtext0–Wtext12, one per SQL parameter @p0–@p12. Button1_Click must call it before binding those
' fields with AddParams. Button1's caption picks the action: insert into mstTBL, update mstTBL, or
' replace the matching tepTBL row. The CheckBox23 and CheckBox24 handlers fill the two combo boxes
' with file names from subfolders of the current directory, and Button2 puts a chosen file path
' into TextBox1.
Imports System.Data.SqlServerCe
Imports System.IO
Public Class Form2

    Dim dAdp2 As SqlCeDataAdapter '定義したデータアダプタをdAdp2に置く
    ''' <summary>
    ''' Lives as long as the form, so each Fill in Button1_Click adds to the same q_キー table; only
    ''' its first row is ever read.
    ''' </summary>
    Dim dSet2 As New DataSet("ＤＢ２") '定義したデータセットをdSet2に置く
    ''' <summary>
    ''' Opened and closed only inside Button1_Click; every command in this form shares it.
    ''' </summary>
    Dim con As New SqlCeConnection("Data Source=hirotypDB.sdf") 'データベースへ接続するために使用される文字列

    Dim Wtext0 As String
    Dim Wtext1 As String
    Dim Wtext2 As String
    Dim Wtext3 As String
    Dim Wtext4 As String
    Dim Wtext5 As String
    Dim Wtext6 As String
    Dim Wtext7 As String
    Dim Wtext8 As String
    Dim Wtext9 As String
    Dim Wtext10 As String
    Dim Wtext11 As String
    Dim Wtext12 As String

    ''' <summary>
    ''' Clearing comes first, so unchecking the box, or a missing folder, leaves ComboBox1 empty.
    ''' </summary>
    Private Sub CheckBox23_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox23.CheckedChanged
        Me.ComboBox1.Items.Clear()
        If CheckBox23.Checked = True Then
            Dim encntnm As Integer

            Dim pathn As String = Directory.GetCurrentDirectory()
            pathn += "\単語"
            If Directory.Exists(pathn) = False Then
                MessageBox.Show("カレントフォルダは　" + pathn + "見つかりません", "通知")
                Exit Sub
            End If

            Dim targetFile As String
            For Each targetFile In Directory.GetFiles(pathn)

                ' InStr is 1-based and "単語" with its separator is 3 characters long, so Mid starting at encntnm + 3
                ' keeps only the file name. For example, "C:\app\単語\abc.txt" becomes "abc.txt".
                encntnm = InStr(targetFile, "単語" & IO.Path.DirectorySeparatorChar)
                targetFile = Mid(targetFile, encntnm + 3, Len(targetFile))
                Me.ComboBox1.Items.Add(targetFile)
            Next targetFile

        End If
    End Sub


    ''' <summary>
    ''' Needs at least one row in keyrTBL, because row 0 is read unconditionally. After whichever
    ''' branch runs, the connection is closed and the form closes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'データベースファイルを開く
        con.Open()

        'データベースから取得したいテーブル名を指定(keyrTBL) ※SQL文で記述している
        dAdp2 = New SqlCeDataAdapter("SELECT * FROM keyrTBL", con)
        'データアダプタにテーブル情報を格納
        dAdp2.Fill(dSet2, "q_キー")


        Dim cmd As SqlCeCommand


        Dim sKey As String
        ' The first column of the first keyrTBL row is shown on Form7.
        sKey = dSet2.Tables("q_キー").Rows(0).Item(0)
        Form7.Label5.Text = sKey

        Dim wkwnm As String
        ' Joins the 15th and 11th characters of the key, in that order; ninnum becomes 1 only when
        ' that pair equals AK.
        wkwnm = Mid(sKey, 15, 1) + Mid(sKey, 11, 1)
        Dim ninnum As Integer = 0
        If wkwnm = "AK" Then
            ninnum = 1
        End If

        ' The captions must match exactly, including the full-width spaces. With any other caption
        ' no SQL runs, but the connection and the form are still closed.
        Select Case Button1.Text
            Case "新　　規"
                Wtext0 = ""
                Wtext1 = ""
                Wtext2 = ""
                Wtext3 = ""
                Wtext4 = ""
                Wtext5 = ""
                Wtext6 = ""
                Wtext7 = ""
                Wtext8 = ""
                Wtext9 = ""
                Wtext10 = ""
                Wtext11 = ""
                Wtext12 = ""

                MasterHensyu()
                ' The insert is positional, so mstTBL's column order must match the order
                ' Wtext0–Wtext12 are packed in.
                cmd = New SqlCeCommand("INSERT INTO mstTBL VALUES(@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12)", con)
                AddParams(cmd, Wtext0, Wtext1, Wtext2, Wtext3, Wtext4, Wtext5, Wtext6, Wtext7, Wtext8, Wtext9, Wtext10, Wtext11, Wtext12)
                cmd.ExecuteNonQuery()
            Case "更　　新"
                Wtext0 = ""
                Wtext1 = ""
                Wtext2 = ""
                Wtext3 = ""
                Wtext4 = ""
                Wtext5 = ""
                Wtext6 = ""
                Wtext7 = ""
                Wtext8 = ""
                Wtext9 = ""
                Wtext10 = ""
                Wtext11 = ""
                Wtext12 = ""

                MasterHensyu()

                ' Rows are matched on nnm (Label13) and ksu (Label5); the other eleven values
                ' overwrite the remaining columns.
                cmd = New SqlCeCommand("UPDATE mstTBL SET del=@p2, alftxtflg=@p3, knatxt=@p4, txtknd=@p5, tngnm=@p6, bunnm=@p7, txtnm=@p8, rndkbn=@p9, txtstmi=@p10,typmm=@p11, spdkbn=@p12  WHERE nnm=@p0 AND ksu=@p1", con)
                AddParams(cmd, Wtext0, Wtext1, Wtext2, Wtext3, Wtext4, Wtext5, Wtext6, Wtext7, Wtext8, Wtext9, Wtext10, Wtext11, Wtext12)
                cmd.ExecuteNonQuery()

            ' Same packing, except ksu is taken from Label14 instead of Label5, so the tepTBL key
            ' differs from the mstTBL key.
            Case "決　　定"
                Wtext0 = ""
                Wtext1 = ""
                Wtext2 = ""
                Wtext3 = ""
                Wtext4 = ""
                Wtext5 = ""
                Wtext6 = ""
                Wtext7 = ""
                Wtext8 = ""
                Wtext9 = ""
                Wtext10 = ""
                Wtext11 = ""
                Wtext12 = ""

                MasterHensyu()

                Wtext1 = Me.Label14.Text


                Dim sAdp4 As SqlCeDataAdapter '定義したデータアダプタをsAdp4に置く
                Dim sSet4 As DataSet '定義したデータセットをsSet4に置く
                sSet4 = New DataSet("ＤＢ４")
                ' Counts tepTBL rows with the same nnm/ksu key, so an existing row is deleted
                ' before the insert. Together they act as insert-or-replace.
                sAdp4 = New SqlCeDataAdapter("SELECT COUNT(*) FROM tepTBL " + " WHERE nnm=@p0 AND ksu=@p1", con) 'ｷｰ項目に一致するレコード件数を取得し、データアダプタにセット
                AddParams(sAdp4.SelectCommand, Wtext0, Wtext1)
                sAdp4.Fill(sSet4, "t_カウント")
                If sSet4.Tables("t_カウント").Rows(0).Item(0) > 0 Then
                    'テンプIDとネームが一致する項目があれば(更新したい場合は(ようするにレコードがあれば！）） 一旦削除する
                    cmd = New SqlCeCommand("DELETE FROM tepTBL " + " WHERE nnm=@p0 AND ksu=@p1", con)
                    AddParams(cmd, Wtext0, Wtext1)
                    cmd.ExecuteNonQuery()
                End If
                ' Always runs, whether or not a row was deleted, so exactly one tepTBL row for
                ' this key remains after a successful save.
                cmd = New SqlCeCommand("INSERT INTO tepTBL VALUES(@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12)", con)
                AddParams(cmd, Wtext0, Wtext1, Wtext2, Wtext3, Wtext4, Wtext5, Wtext6, Wtext7, Wtext8, Wtext9, Wtext10, Wtext11, Wtext12)
                cmd.ExecuteNonQuery()

                'フォームへ選択したマスタID、演習名、ネームを連携して表示させる
                Form1.Label6.Text = Me.Label5.Text
                ' Copies this form's labels onto the default Form1 instance before this form
                ' closes.
                Form1.Label1.Text = Me.Label10.Text
                Form1.Label8.Text = Me.Label14.Text

        End Select

        'データベースを閉じる
        con.Close()

        Me.Close()

    End Sub

    Private Sub AddParams(cmd As SqlCeCommand, ParamArray values() As String)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, If(values(i), ""))
        Next
    End Sub

    ''' <summary>
    ''' Reads only control state and overwrites all thirteen Wtext fields, so calling it twice gives
    ''' the same result. Each check box becomes one character, "1" when checked and "0" otherwise.
    ''' </summary>
    Public Sub MasterHensyu()
        Dim wkstr As String = ""
        Wtext0 = Me.Label13.Text
        Wtext1 = Me.Label5.Text

        Wtext2 = "0" '削除フラグ

        ' Six flags from CheckBox1–CheckBox6 in order; with only boxes 1 and 3 checked, the value
        ' is "101000".
        Wtext3 = ""  '演習種類
        If Me.CheckBox1.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext3 += wkstr
        If Me.CheckBox2.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext3 += wkstr
        If Me.CheckBox3.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext3 += wkstr
        If Me.CheckBox4.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext3 += wkstr
        If Me.CheckBox5.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext3 += wkstr
        If Me.CheckBox6.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext3 += wkstr
        ' Sixteen flags from CheckBox7–CheckBox22, later extended to twenty characters.
        Wtext4 = ""  '演習種類
        If Me.CheckBox7.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext4 += wkstr
        If Me.CheckBox8.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext4 += wkstr
        If Me.CheckBox9.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext4 += wkstr
        If Me.CheckBox10.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext4 += wkstr
        If Me.CheckBox11.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext4 += wkstr
        If Me.CheckBox12.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext4 += wkstr
        If Me.CheckBox13.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext4 += wkstr
        If Me.CheckBox14.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext4 += wkstr
        If Me.CheckBox15.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext4 += wkstr
        If Me.CheckBox16.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext4 += wkstr
        If Me.CheckBox17.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext4 += wkstr
        If Me.CheckBox18.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext4 += wkstr
        If Me.CheckBox19.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext4 += wkstr
        If Me.CheckBox20.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext4 += wkstr
        If Me.CheckBox21.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext4 += wkstr
        If Me.CheckBox22.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext4 += wkstr

        If Me.CheckBox27.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        ' CheckBox27's flag is appended after the sixteen, then a fixed "000", so Wtext4 is always
        ' 20 characters long.
        Wtext4 = Wtext4 + wkstr + "000"  'ぱ列の特殊キーの３つ

        ' Three flags from CheckBox23–CheckBox25; the first two also control whether the combo
        ' boxes were filled.
        Wtext5 = ""  '単長タイプ
        If Me.CheckBox23.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext5 += wkstr
        If Me.CheckBox24.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext5 += wkstr

        If Me.CheckBox25.Checked = True Then
            wkstr = "1"
        Else
            wkstr = "0"
        End If
        Wtext5 += wkstr

        ' Holds whatever the combo boxes show: a file name listed by the check-box handlers, or
        ' typed text.
        Wtext6 = Me.ComboBox1.Text
        Wtext7 = Me.ComboBox2.Text
        Wtext8 = Me.TextBox1.Text

        If Me.CheckBox26.Checked = True Then
            Wtext9 = "1"
        Else
            Wtext9 = "0"
        End If

        Wtext10 = Me.Label10.Text
        ' The decimal value is converted to text, e.g. 5 becomes "5".
        Wtext11 = CStr(Me.NumericUpDown2.Value)
        ' Defaults to "0" when none of the three radio buttons is checked; otherwise 14, 15 and 16
        ' map to "0", "1" and "2".
        Wtext12 = "0"
        If Me.RadioButton14.Checked = True Then
            Wtext12 = "0"
        End If
        If Me.RadioButton15.Checked = True Then
            Wtext12 = "1"
        End If
        If Me.RadioButton16.Checked = True Then
            Wtext12 = "2"
        End If

    End Sub


    ''' <summary>
    ''' Same behaviour as the CheckBox23 handler, but for the 長文 folder and ComboBox2.
    ''' </summary>
    Private Sub CheckBox24_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox24.CheckedChanged
        Me.ComboBox2.Items.Clear()
        If CheckBox24.Checked = True Then
            Dim encntnm As Integer
            Dim pathn As String = Directory.GetCurrentDirectory()
            pathn += "\長文"
            If Directory.Exists(pathn) = False Then
                MessageBox.Show("カレントフォルダは　" + pathn + "見つかりません", "通知")
                Exit Sub
            End If

            Dim targetFile As String
            For Each targetFile In Directory.GetFiles(pathn)

                ' 長文 plus the separator is also three characters, so the same +3 offset leaves
                ' just the file name.
                encntnm = InStr(targetFile, "長文" & IO.Path.DirectorySeparatorChar)
                targetFile = Mid(targetFile, encntnm + 3, Len(targetFile))
                Me.ComboBox2.Items.Add(targetFile)

            Next targetFile

        End If
    End Sub

    ''' <summary>
    ''' Takes the first selected file's full path; with no confirmed selection, TextBox1 keeps its
    ''' old text.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim SavePath As String
        SavePath = Directory.GetCurrentDirectory()
        If Me.OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Me.TextBox1.Text = Me.OpenFileDialog1.FileNames(0)
        End If
        ' Restores the working directory, so the check-box handlers, which build their paths from
        ' it, still look under the original folder.
        Directory.SetCurrentDirectory(SavePath)
    End Sub

End Class
