Imports System.Data.SqlServerCe
Public Class Form7

    Dim dAdp2 As SqlCeDataAdapter
    Dim dSet2 As New DataSet("ＤＢ２")
    Dim con As New SqlCeConnection("Data Source=hirotypDB.sdf")

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        con.Open()
        Dim OHyou As String
        Dim Okey As String
        ' With the request caption, a click opens the purchase page in the browser, passing
        ' Label5's text as a query value.
        If Button1.Text = "キーの取得" Then
            System.Diagnostics.Process.Start("http://keyservice.example/soft/konyu.cgi?you=" + Label5.Text)
        ElseIf Mid(Label5.Text, 3, 1) = Mid(TextBox1.Text, 1, 1) And Mid(Label5.Text, 5, 1) = Mid(TextBox1.Text, 2, 1) And Mid(Label5.Text, 8, 1) = Mid(TextBox1.Text, 3, 1) And Mid(Label5.Text, 13, 1) = Mid(TextBox1.Text, 4, 1) Then
            ' Reached only when TextBox1's first four characters equal characters 3, 5, 8 and 13
            ' of Label5's text.
            OHyou = Label5.Text
            ' Keeps characters 1–10, 12–14 and 16 of the label text, putting "K" at position 11
            ' and "A" at 15.
            Okey = Mid(OHyou, 1, 10) + "K" + Mid(OHyou, 12, 3) + "A" + Mid(OHyou, 16, 1)
            ' With no WHERE clause, every row of keyrTBL gets the new key.
            Dim cmd As New SqlCeCommand("UPDATE keyrTBL SET keyr=@keyr", con)
            cmd.Parameters.AddWithValue("@keyr", Okey)
            cmd.ExecuteNonQuery()
            con.Close()
            Me.Close()
        Else
            Label8.Text = "メッセージ：入力キーの誤り"
        End If
        con.Close()
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        ' Any edit switches the caption, so the next click checks the entry instead of opening the
        ' purchase page.
        Button1.Text = "キー入力"
    End Sub
End Class
