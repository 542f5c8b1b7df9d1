' Lists the logged-in user's mstTBL rows five at a time and hands the row in a chosen slot to
' Form2 for editing, or an empty Form2 for a new entry. Load reads every row whose nnm equals
' Label5's text into the t_マスタ table of dSet2, sorted by ksu, and fills the first page. Button6
' and Button7 page backward and forward through that table in memory, and Button1 to Button5 open
' Form2 for their slot. Button8 flags the ticked slots as deleted in the database. All handlers
' share t_マスタ, the five slot row indexes and the gl_ paging fields, and none reloads the table, so
' Load must run first.
Imports System.Data.SqlServerCe

Public Class Form6
    'データセット
    Dim dAdp2 As SqlCeDataAdapter
    ''' <summary>
    ''' Holds t_マスタ, the in-memory copy that every paging handler and Form2Hensyu index into by row
    ''' number.
    ''' </summary>
    Dim dSet2 As New DataSet("ＤＢ２")

    'データベース
    Dim con As New SqlCeConnection("Data Source=hirotypDB.sdf")

    ''' <summary>
    ''' Row index in t_マスタ shown in slot 1. It is set to 0 when the slot is empty, and 0 is also a
    ''' real row index, so the slot's button caption, not this value, tells whether the slot holds a
    ''' row.
    ''' </summary>
    Dim wk_i1 As Integer
    ''' <summary>
    ''' Row index for slot 2, with the same rule as slot 1.
    ''' </summary>
    Dim wk_i2 As Integer
    ''' <summary>
    ''' Row index for slot 3, with the same rule as slot 1.
    ''' </summary>
    Dim wk_i3 As Integer
    ''' <summary>
    ''' Row index for slot 4, with the same rule as slot 1.
    ''' </summary>
    Dim wk_i4 As Integer
    ''' <summary>
    ''' Row index for slot 5, with the same rule as slot 1. A short page always leaves this slot
    ''' empty.
    ''' </summary>
    Dim wk_i5 As Integer

    ''' <summary>
    ''' gl_SyokiPage is 1 while page one is shown. gl_LastPage is 1 while a short page is
    ''' shown. gl_GenPage is the index just past the last row shown. gl_LastHasu is the number of
    ''' filled slots on a short page, used to step back from it.
    ''' </summary>
    Dim gl_SyokiPage As Integer
    Dim gl_LastPage As Integer
    Dim gl_GenPage As Integer
    Dim gl_LastHasu As Integer

    ''' <summary>
    ''' Builds the first page. A full page is shown when at least five rows exist. Otherwise each
    ''' slot is filled while rows remain, and the rest are blanked with the caption 新規.
    ''' </summary>
    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim wk_i As Integer
        Dim wk_s As Integer

        ' Reset drops any tables already in dSet2, so the Fill below creates t_マスタ from this query
        ' alone instead of merging into older rows.
        dSet2.Reset() 'データセットの初期化
        con.Open()

        'mstTBL 全件を、キーに０（演習）ねーむはログインしている人のものだけよみだす
        dAdp2 = New SqlCeDataAdapter("SELECT * FROM mstTBL WHERE nnm = @nnm ORDER BY ksu", con) 'SQL文の設定
        ' Label5 must already hold the user's name when the form loads, because it becomes the
        ' only filter on the query.
        dAdp2.SelectCommand.Parameters.AddWithValue("@nnm", Label5.Text)
        dAdp2.Fill(dSet2, "t_マスタ") 'データセットへの設定

        ' Index 4 is the fifth row, so the test Count > wk_s below means at least five rows exist.
        wk_s = 4        '終了行設定
        wk_i = 0        '初期行設定
        gl_SyokiPage = 1
        gl_LastPage = 0
        gl_LastHasu = 0
        '-----------------------------------
        '１ページ目設定
        '-----------------------------------
        If dSet2.Tables("t_マスタ").Rows.Count > wk_s Then
            ' Each slot shows column 1 in one text box and column 10 in the other. The 更新 caption
            ' marks the slot as holding an existing row.
            TextBox1.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
            TextBox2.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
            Button1.Text = "更新"
            wk_i1 = wk_i
            wk_i = wk_i + 1

            TextBox4.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
            TextBox3.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
            Button2.Text = "更新"
            wk_i2 = wk_i
            wk_i = wk_i + 1

            TextBox6.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
            TextBox5.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
            Button3.Text = "更新"
            wk_i3 = wk_i
            wk_i = wk_i + 1

            TextBox8.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
            TextBox7.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
            Button4.Text = "更新"
            wk_i4 = wk_i
            wk_i = wk_i + 1

            TextBox10.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
            TextBox9.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
            Button5.Text = "更新"
            wk_i5 = wk_i
            wk_i = wk_i + 1

            wk_s = wk_s + 5
            ' Row index just past slot 5, where the next page starts. With 12 rows this is 5.
            gl_GenPage = wk_i       ''現在処理している場所
        Else
            ' With wk_s at 4, the tests below become Count > 0, > 1, > 2 and > 3, so slot n is
            ' filled only when row n-1 exists. With 3 rows, slots 1 to 3 are filled, gl_LastHasu
            ' is 3, gl_GenPage is 3, and slots 4 and 5 read 新規.
            gl_LastPage = 1

            If dSet2.Tables("t_マスタ").Rows.Count > wk_s - 4 Then
                TextBox1.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
                TextBox2.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
                Button1.Text = "更新"
                wk_i1 = wk_i
                wk_i = wk_i + 1
                gl_LastHasu = 1
            Else
                TextBox1.Text = ""
                TextBox2.Text = ""
                Button1.Text = "新規"
                wk_i1 = 0
            End If

            If dSet2.Tables("t_マスタ").Rows.Count > wk_s - 3 Then
                TextBox4.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
                TextBox3.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
                Button2.Text = "更新"
                wk_i2 = wk_i
                wk_i = wk_i + 1
                gl_LastHasu = 2
            Else
                TextBox3.Text = ""
                TextBox4.Text = ""
                Button2.Text = "新規"
                wk_i2 = 0
            End If

            If dSet2.Tables("t_マスタ").Rows.Count > wk_s - 2 Then
                TextBox6.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
                TextBox5.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
                Button3.Text = "更新"
                wk_i3 = wk_i
                wk_i = wk_i + 1
                gl_LastHasu = 3
            Else
                TextBox5.Text = ""
                TextBox6.Text = ""
                Button3.Text = "新規"
                wk_i3 = 0
            End If

            If dSet2.Tables("t_マスタ").Rows.Count > wk_s - 1 Then
                TextBox8.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
                TextBox7.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
                Button4.Text = "更新"
                wk_i4 = wk_i
                wk_i = wk_i + 1
                gl_LastHasu = 4
            Else
                TextBox7.Text = ""
                TextBox8.Text = ""
                Button4.Text = "新規"
                wk_i4 = 0
            End If
            gl_GenPage = wk_i       ''現在処理している場所

            ' This branch means at most four rows remain, so slot 5 can never hold a row here and
            ' is blanked without a test.
            TextBox9.Text = ""
            TextBox10.Text = ""
            Button5.Text = "新規"
            wk_i5 = 0
        End If
        con.Close()

    End Sub

    ''' <summary>
    ''' Copies slot 1's two text boxes and the user's name into Form2's labels, loads the rest of
    ''' Form2 from the row or blanks it according to the caption, then shows Form2 modally. Button2
    ''' to Button5 repeat this for their own slots.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form2.Label5.Text = TextBox1.Text
        Form2.Label10.Text = TextBox2.Text
        Form2.Label13.Text = Label5.Text
        ' The caption decides the mode, because wk_i1 is 0 for both an empty slot and the first
        ' row.
        If Button1.Text = "新規" Then
            Form2Hensyu(wk_i1, 0)
        Else
            Form2Hensyu(wk_i1, 1)
        End If
        ' ShowDialog blocks until Form2 closes. This form does not reload t_マスタ afterwards, so
        ' changes made in Form2 are not reflected here.
        Form2.ShowDialog()
    End Sub
    ''' <summary>
    ''' Same as Button1_Click, for slot 2 (TextBox4 and TextBox3).
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form2.Label5.Text = TextBox4.Text
        Form2.Label10.Text = TextBox3.Text
        Form2.Label13.Text = Label5.Text
        If Button2.Text = "新規" Then
            Form2Hensyu(wk_i2, 0)
        Else
            Form2Hensyu(wk_i2, 1)
        End If
        Form2.ShowDialog()
    End Sub
    ''' <summary>
    ''' Same as Button1_Click, for slot 3 (TextBox6 and TextBox5).
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Form2.Label5.Text = TextBox6.Text
        Form2.Label10.Text = TextBox5.Text
        Form2.Label13.Text = Label5.Text
        If Button3.Text = "新規" Then
            Form2Hensyu(wk_i3, 0)
        Else
            Form2Hensyu(wk_i3, 1)
        End If
        Form2.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same as Button1_Click, for slot 4 (TextBox8 and TextBox7).
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Form2.Label5.Text = TextBox8.Text
        Form2.Label10.Text = TextBox7.Text
        Form2.Label13.Text = Label5.Text
        If Button4.Text = "新規" Then
            Form2Hensyu(wk_i4, 0)
        Else
            Form2Hensyu(wk_i4, 1)
        End If
        Form2.ShowDialog()
    End Sub
    ''' <summary>
    ''' Same as Button1_Click, for slot 5 (TextBox10 and TextBox9).
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Form2.Label5.Text = TextBox10.Text
        Form2.Label10.Text = TextBox9.Text
        Form2.Label13.Text = Label5.Text
        If Button5.Text = "新規" Then
            Form2Hensyu(wk_i5, 0)
        Else
            Form2Hensyu(wk_i5, 1)
        End If
        Form2.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills the Form2 controls for one exercise. When s_flg is 0 the form is blanked for a new
    ''' entry and the row index is ignored. Any other value reads row wk_i of t_マスタ.
    ''' </summary>
    Private Sub Form2Hensyu(ByVal wk_i As Integer, ByVal s_flg As Integer)
        If s_flg = 0 Then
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

            ' A new entry starts with NumericUpDown2 at 15. The radio buttons are not set in this
            ' branch.
            Form2.NumericUpDown2.Value = 15
            Form2.Button1.Text = "新　　規"
        Else
            '==================  CheckBox1 ～ 5 設定
            If dSet2.Tables("t_マスタ").Rows(wk_i)(3) = "000000" Then
                Form2.CheckBox1.Checked = False
                Form2.CheckBox2.Checked = False
                Form2.CheckBox3.Checked = False
                Form2.CheckBox6.Checked = False
                Form2.CheckBox5.Checked = False
                Form2.CheckBox4.Checked = False
            Else
                ' Column 3 is a string of "0"/"1" flags. Positions 1 to 6 map to CheckBox1 to 6.
                ' Mid is 1-based and returns "" past the end of the string, so a short string
                ' leaves the missing positions unchecked.
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(3), 1, 1) = "1" Then
                    Form2.CheckBox1.Checked = True
                Else
                    Form2.CheckBox1.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(3), 2, 1) = "1" Then
                    Form2.CheckBox2.Checked = True
                Else
                    Form2.CheckBox2.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(3), 3, 1) = "1" Then
                    Form2.CheckBox3.Checked = True
                Else
                    Form2.CheckBox3.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(3), 4, 1) = "1" Then
                    Form2.CheckBox4.Checked = True
                Else
                    Form2.CheckBox4.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(3), 5, 1) = "1" Then
                    Form2.CheckBox5.Checked = True
                Else
                    Form2.CheckBox5.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(3), 6, 1) = "1" Then
                    Form2.CheckBox6.Checked = True
                Else
                    Form2.CheckBox6.Checked = False
                End If
            End If

            '==================   CheckBox7 ～ 22 設定
            If dSet2.Tables("t_マスタ").Rows(wk_i)(4) = "00000000000000000000" Then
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

            Else

                ' Column 4 positions 1 to 16 map in order to CheckBox7 through CheckBox22, position 17 to CheckBox27.
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(4), 1, 1) = "1" Then
                    Form2.CheckBox7.Checked = True
                Else
                    Form2.CheckBox7.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(4), 2, 1) = "1" Then
                    Form2.CheckBox8.Checked = True
                Else
                    Form2.CheckBox8.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(4), 3, 1) = "1" Then
                    Form2.CheckBox9.Checked = True
                Else
                    Form2.CheckBox9.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(4), 4, 1) = "1" Then
                    Form2.CheckBox10.Checked = True
                Else
                    Form2.CheckBox10.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(4), 5, 1) = "1" Then
                    Form2.CheckBox11.Checked = True
                Else
                    Form2.CheckBox11.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(4), 6, 1) = "1" Then
                    Form2.CheckBox12.Checked = True
                Else
                    Form2.CheckBox12.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(4), 7, 1) = "1" Then
                    Form2.CheckBox13.Checked = True
                Else
                    Form2.CheckBox13.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(4), 8, 1) = "1" Then
                    Form2.CheckBox14.Checked = True
                Else
                    Form2.CheckBox14.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(4), 9, 1) = "1" Then
                    Form2.CheckBox15.Checked = True
                Else
                    Form2.CheckBox15.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(4), 10, 1) = "1" Then
                    Form2.CheckBox16.Checked = True
                Else
                    Form2.CheckBox16.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(4), 11, 1) = "1" Then
                    Form2.CheckBox17.Checked = True
                Else
                    Form2.CheckBox17.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(4), 12, 1) = "1" Then
                    Form2.CheckBox18.Checked = True
                Else
                    Form2.CheckBox18.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(4), 13, 1) = "1" Then
                    Form2.CheckBox19.Checked = True
                Else
                    Form2.CheckBox19.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(4), 14, 1) = "1" Then
                    Form2.CheckBox20.Checked = True
                Else
                    Form2.CheckBox20.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(4), 15, 1) = "1" Then
                    Form2.CheckBox21.Checked = True
                Else
                    Form2.CheckBox21.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(4), 16, 1) = "1" Then
                    Form2.CheckBox22.Checked = True
                Else
                    Form2.CheckBox22.Checked = False
                End If
                If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(4), 17, 1) = "1" Then
                    Form2.CheckBox27.Checked = True
                Else
                    Form2.CheckBox27.Checked = False
                End If
            End If

            '''''----------------------- Checkbox 23
            If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(5), 1, 1) = "1" Then
                Form2.CheckBox23.Checked = True
                Form2.ComboBox1.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(6)
            Else
                Form2.CheckBox23.Checked = False
            End If
            If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(5), 2, 1) = "1" Then
                Form2.CheckBox24.Checked = True
                Form2.ComboBox2.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(7)
            Else
                Form2.CheckBox24.Checked = False
            End If
            If Mid(dSet2.Tables("t_マスタ").Rows(wk_i)(5), 3, 1) = "1" Then
                Form2.CheckBox25.Checked = True
                Form2.TextBox1.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(8)
            Else
                Form2.CheckBox25.Checked = False
            End If

            ' Column 9 is compared as a whole to "1", not by position.
            If dSet2.Tables("t_マスタ").Rows(wk_i)(9) = "1" Then
                Form2.CheckBox26.Checked = True
            Else
                Form2.CheckBox26.Checked = False
            End If

            ' The stored value must lie within NumericUpDown2's Minimum and Maximum, or this
            ' assignment throws.
            Form2.NumericUpDown2.Value = dSet2.Tables("t_マスタ").Rows(wk_i)(11)

            ' Column 12 selects one of three radio buttons: 0 selects RadioButton14, 1 selects
            ' RadioButton15 and 2 selects RadioButton16. Any other value changes none of them.
            Select Case dSet2.Tables("t_マスタ").Rows(wk_i)(12)
                Case 0
                    Form2.RadioButton14.Checked = True
                Case 1
                    Form2.RadioButton15.Checked = True
                Case 2
                    Form2.RadioButton16.Checked = True
            End Select

            Form2.Button1.Text = "更　　新"
        End If

    End Sub

    ''' <summary>
    ''' Steps back one page. It does nothing while page one is shown, which gl_SyokiPage records.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim wk_i As Integer
        Dim wk_s As Integer

        ' Only Load and this handler set gl_SyokiPage to 1. Button7 clears it once a page starts
        ' past the first five rows.
        If gl_SyokiPage = 0 Then
            If gl_LastPage = 1 Then
                ' From a short page, subtracting the filled-slot count gives that page's start,
                ' and subtracting 5 more gives the previous page's start. With 12 rows, a short
                ' page holds rows 10 and 11, so 12 - 2 - 5 = 5.
                wk_i = gl_GenPage - gl_LastHasu
                wk_i = wk_i - 5
            Else
                ' From a full page, gl_GenPage is one past its last row, so subtracting 10 gives
                ' the start of the page before it. From rows 5 to 9, 10 - 10 = 0.
                wk_i = gl_GenPage - 10
            End If
            ' A start of 0 or below is clamped to row 0, which is page one, and further presses
            ' are then ignored.
            If wk_i < 1 Then
                wk_i = 0
                gl_SyokiPage = 1
            End If
            ' wk_s is the index of the fifth row on the target page, so the test below checks that
            ' the whole page exists.
            wk_s = wk_i + 4

            ' Going back normally lands on a full page. The short-page branch below repeats Load's
            ' slot-by-slot fill.
            If dSet2.Tables("t_マスタ").Rows.Count > wk_s Then
                TextBox1.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
                TextBox2.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
                Button1.Text = "更新"
                wk_i1 = wk_i
                wk_i = wk_i + 1

                TextBox4.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
                TextBox3.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
                Button2.Text = "更新"
                wk_i2 = wk_i
                wk_i = wk_i + 1

                TextBox6.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
                TextBox5.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
                Button3.Text = "更新"
                wk_i3 = wk_i
                wk_i = wk_i + 1

                TextBox8.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
                TextBox7.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
                Button4.Text = "更新"
                wk_i4 = wk_i
                wk_i = wk_i + 1

                TextBox10.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
                TextBox9.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
                Button5.Text = "更新"
                wk_i5 = wk_i
                wk_i = wk_i + 1

                wk_s = wk_s + 5
                gl_GenPage = wk_i       ''現在処理している場所
                ' Leaving a short page must clear this flag, or the next backward step would
                ' subtract gl_LastHasu again.
                gl_LastPage = 0
            Else
                gl_LastPage = 1

                If dSet2.Tables("t_マスタ").Rows.Count > wk_s - 4 Then
                    TextBox1.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
                    TextBox2.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
                    Button1.Text = "更新"
                    wk_i1 = wk_i
                    wk_i = wk_i + 1
                    gl_LastHasu = 1
                Else
                    TextBox1.Text = ""
                    TextBox2.Text = ""
                    Button1.Text = "新規"
                    wk_i1 = 0
                End If

                If dSet2.Tables("t_マスタ").Rows.Count > wk_s - 3 Then
                    TextBox4.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
                    TextBox3.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
                    Button2.Text = "更新"
                    wk_i2 = wk_i
                    wk_i = wk_i + 1
                    gl_LastHasu = 2
                Else
                    TextBox3.Text = ""
                    TextBox4.Text = ""
                    Button2.Text = "新規"
                    wk_i2 = 0
                End If

                If dSet2.Tables("t_マスタ").Rows.Count > wk_s - 2 Then
                    TextBox6.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
                    TextBox5.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
                    Button3.Text = "更新"
                    wk_i3 = wk_i
                    wk_i = wk_i + 1
                    gl_LastHasu = 3
                Else
                    TextBox5.Text = ""
                    TextBox6.Text = ""
                    Button3.Text = "新規"
                    wk_i3 = 0
                End If

                If dSet2.Tables("t_マスタ").Rows.Count > wk_s - 1 Then
                    TextBox8.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
                    TextBox7.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
                    Button4.Text = "更新"
                    wk_i4 = wk_i
                    wk_i = wk_i + 1
                    gl_LastHasu = 4
                Else
                    TextBox7.Text = ""
                    TextBox8.Text = ""
                    Button4.Text = "新規"
                    wk_i4 = 0
                End If
                gl_GenPage = wk_i       ''現在処理している場所

                TextBox9.Text = ""
                TextBox10.Text = ""
                Button5.Text = "新規"
                wk_i5 = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Steps forward one page from gl_GenPage. It always redraws the slots, even when no rows
    ''' remain, in which case every slot reads 新規.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim wk_i As Integer
        Dim wk_s As Integer

        wk_i = gl_GenPage
        ' The test Count > wk_s asks whether five rows exist from wk_i onward. With 12 rows and
        ' wk_i at 5, 12 > 9 gives a full page of rows 5 to 9.
        wk_s = wk_i + 4

        If dSet2.Tables("t_マスタ").Rows.Count > wk_s Then
            TextBox1.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
            TextBox2.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
            Button1.Text = "更新"
            wk_i1 = wk_i
            wk_i = wk_i + 1

            TextBox4.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
            TextBox3.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
            Button2.Text = "更新"
            wk_i2 = wk_i
            wk_i = wk_i + 1

            TextBox6.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
            TextBox5.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
            Button3.Text = "更新"
            wk_i3 = wk_i
            wk_i = wk_i + 1

            TextBox8.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
            TextBox7.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
            Button4.Text = "更新"
            wk_i4 = wk_i
            wk_i = wk_i + 1

            TextBox10.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
            TextBox9.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
            Button5.Text = "更新"
            wk_i5 = wk_i
            wk_i = wk_i + 1

            wk_s = wk_s + 5
            gl_GenPage = wk_i       ''現在処理している場所
            ' A full page reached by 次頁 is neither the first nor a short last one.
            gl_LastPage = 0
            gl_SyokiPage = 0
        Else
            ' Fewer than five rows remain, so this is a short page. With 12 rows and wk_i at 10,
            ' only slots 1 and 2 fill, gl_LastHasu becomes 2 and gl_GenPage becomes 12.
            gl_LastPage = 1
            ' gl_SyokiPage is cleared only when this page starts past index 4, that is, after the
            ' first five rows. Otherwise Button6 stays inert.
            If wk_i > 4 Then
                gl_SyokiPage = 0
            End If

            ' Each test checks whether row wk_s - 4 + n exists, which is the row for slot n + 1
            ' counted from this page's start.
            If dSet2.Tables("t_マスタ").Rows.Count > wk_s - 4 Then
                TextBox1.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
                TextBox2.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
                Button1.Text = "更新"
                wk_i1 = wk_i
                wk_i = wk_i + 1
                gl_LastHasu = 1
            Else
                TextBox1.Text = ""
                TextBox2.Text = ""
                Button1.Text = "新規"
                wk_i1 = 0
            End If

            If dSet2.Tables("t_マスタ").Rows.Count > wk_s - 3 Then
                TextBox4.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
                TextBox3.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
                Button2.Text = "更新"
                wk_i2 = wk_i
                wk_i = wk_i + 1
                gl_LastHasu = 2
            Else
                TextBox3.Text = ""
                TextBox4.Text = ""
                Button2.Text = "新規"
                wk_i2 = 0
            End If

            If dSet2.Tables("t_マスタ").Rows.Count > wk_s - 2 Then
                TextBox6.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
                TextBox5.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
                Button3.Text = "更新"
                wk_i3 = wk_i
                wk_i = wk_i + 1
                gl_LastHasu = 3
            Else
                TextBox5.Text = ""
                TextBox6.Text = ""
                Button3.Text = "新規"
                wk_i3 = 0
            End If

            If dSet2.Tables("t_マスタ").Rows.Count > wk_s - 1 Then
                TextBox8.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(1)
                TextBox7.Text = dSet2.Tables("t_マスタ").Rows(wk_i)(10)
                Button4.Text = "更新"
                wk_i4 = wk_i
                wk_i = wk_i + 1
                gl_LastHasu = 4
            Else
                TextBox7.Text = ""
                TextBox8.Text = ""
                Button4.Text = "新規"
                wk_i4 = 0
            End If
            gl_GenPage = wk_i       ''現在処理している場所

            ' At most four rows remain in this branch, so slot 5 is always blank.
            TextBox9.Text = ""
            TextBox10.Text = ""
            Button5.Text = "新規"
            wk_i5 = 0
        End If
    End Sub

    ''' <summary>
    ''' Marks as deleted the rows in ticked slots. A ticked slot whose caption is 新規 holds no row
    ''' and is skipped.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim wk_chk() As CheckBox = {CheckBox1, CheckBox2, CheckBox3, CheckBox4, CheckBox5}
        Dim wk_btn() As Button = {Button1, Button2, Button3, Button4, Button5}
        ' Row indexes are captured here, when the button is pressed, from whichever page is shown
        ' at that moment.
        Dim wk_row() As Integer = {wk_i1, wk_i2, wk_i3, wk_i4, wk_i5}
        Dim wk_i As Integer

        con.Open()
        ' A ticked slot that holds an exercise is passed: its 削除フラグ becomes '1', and the steps
        ' of Form1 and the copy for new users, which read only del='0', skip it.
        For wk_i = 0 To 4
            If wk_chk(wk_i).Checked = True And wk_btn(wk_i).Text = "更新" Then
                Dim cmd As New SqlCeCommand("UPDATE mstTBL SET del='1' WHERE nnm=@nnm AND ksu=@ksu", con)
                cmd.Parameters.AddWithValue("@nnm", Label5.Text)
                ' The value in column 1 of the slot's row is matched against ksu. Together with
                ' the user's name, this picks the database row. Only the database changes: dSet2
                ' and the slots on screen are left as they are.
                cmd.Parameters.AddWithValue("@ksu", dSet2.Tables("t_マスタ").Rows(wk_row(wk_i))(1))
                cmd.ExecuteNonQuery()
            End If
        Next
        con.Close()
    End Sub
End Class
