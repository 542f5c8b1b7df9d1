Imports System.Reflection
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test runs in a working folder of its own, laid out as run.sh lays the program's: the drill
''' files and placeholders of the build output, and hirotypDB.sdf made from hirotypDB.sql. The
''' forms are the program's default instances, dropped after each test.
''' </summary>
Public MustInherit Class FormsTest
    Implements IDisposable

    Friend ReadOnly Property Forms As Global.bratedor.My.MyProject.MyForms
        Get
            Return Global.bratedor.My.MyProject.Forms
        End Get
    End Property
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly SavedFolder As String = Directory.GetCurrentDirectory()

    Protected Sub New()
        Dim bin As String = AppDomain.CurrentDomain.BaseDirectory
        Directory.CreateDirectory(Folder)
        For Each dir As String In {"アルファベット", "かな", "単語", "長文", "サウンド"}
            Directory.CreateDirectory(Path.Combine(Folder, dir))
            For Each file As String In Directory.GetFiles(Path.Combine(bin, dir))
                IO.File.Copy(file, Path.Combine(Folder, dir, Path.GetFileName(file)))
            Next
        Next
        For Each file As String In Directory.GetFiles(bin, "*.bmp")
            IO.File.Copy(file, Path.Combine(Folder, Path.GetFileName(file)))
        Next
        Directory.SetCurrentDirectory(Folder)
        Execute(IO.File.ReadAllText(Path.Combine(bin, "hirotypDB.sql")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Forms.Form1 = Nothing
        Forms.Form2 = Nothing
        Forms.Form3 = Nothing
        Forms.Form5 = Nothing
        Forms.Form6 = Nothing
        Forms.Form7 = Nothing
        Directory.SetCurrentDirectory(SavedFolder)
        Directory.Delete(Folder, True)
    End Sub

    Protected Sub Execute(sql As String, ParamArray values() As Object)
        Using con As New SqliteConnection("Data Source=hirotypDB.sdf"), cmd As New SqliteCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            con.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Protected Function Query(sql As String) As DataTable
        Dim table As New DataTable()
        Using con As New SqliteConnection("Data Source=hirotypDB.sdf"), adapter As New SqliteDataAdapter(sql, con)
            adapter.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>Calls one of the form's own event handlers, as a click or a tick would.</summary>
    Protected Shared Sub Raise(form As Form, handler As String, Optional e As EventArgs = Nothing)
        Dim method As MethodInfo = form.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic)
        Try
            method.Invoke(form, {form, If(e, EventArgs.Empty)})
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    Protected Shared Function Field(form As Form, name As String) As Object
        Return form.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form)
    End Function

    ''' <summary>Runs an action while a timer calls onTick, as a user would act while it waits.</summary>
    Private Shared Sub Meanwhile(onTick As Action, action As Action)
        Using timer As New Timer() With {.Interval = 50}
            AddHandler timer.Tick, Sub() onTick()
            timer.Start()
            action()
        End Using
    End Sub

    ''' <summary>
    ''' Runs an action; each time that it shows the dialog, reply answers it as a user would and
    ''' then it is closed. Returns how often the dialog showed.
    ''' </summary>
    Protected Shared Function Answer(dialog As Form, reply As Action, action As Action) As Integer
        Dim shown As Integer = 0
        Dim waiting As Boolean = False
        Dim onShow As EventHandler = Sub()
                                         If dialog.Visible Then
                                             shown += 1
                                             waiting = True
                                         End If
                                     End Sub
        AddHandler dialog.VisibleChanged, onShow
        ' A close can come before the dialog's loop is ready for it, so it is repeated each tick
        ' until the dialog is gone.
        Meanwhile(Sub()
                      If waiting Then
                          waiting = False
                          reply()
                      End If
                      If dialog.Visible And Not waiting Then dialog.Close()
                  End Sub, action)
        RemoveHandler dialog.VisibleChanged, onShow
        Return shown
    End Function

    ''' <summary>Runs an action, pressing OK on each message box that it shows; returns their texts.</summary>
    Protected Shared Function MessagesOf(action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim seen As New HashSet(Of Form)
        Meanwhile(Sub()
                      For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                          If open.GetType().Name = "MessageBoxForm" Then
                              If seen.Add(open) Then texts.Add(CStr(open.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(open)))
                              open.Close()
                          End If
                      Next
                  End Sub, action)
        Return texts
    End Function

    ''' <summary>Starts the main window; returns how often the registration dialog showed.</summary>
    Protected Function StartMain() As Integer
        Return Answer(Forms.Form7, Sub() Return, Sub() Forms.Form1.Show())
    End Function

    ''' <summary>Types a name into the main window and presses 決定.</summary>
    Protected Sub Decide(name As String)
        Forms.Form1.ComboBox1.Text = name
        Raise(Forms.Form1, "Button9_Click")
    End Sub

    ''' <summary>
    ''' Presses ③タイピング, which fills the typing screen's labels and, the key being
    ''' unregistered, refuses to open it; then opens the typing screen as a registered key would.
    ''' </summary>
    Protected Sub OpenTyping()
        Assert.Equal({"キーを取得し登録してください。"}, MessagesOf(Sub() Raise(Forms.Form1, "Button3_Click")))
        Forms.Form3.Show()
    End Sub

    ''' <summary>Types text into the typing screen and presses Enter.</summary>
    Protected Sub Type(text As String)
        Forms.Form3.TextBox1.Text = text
        Raise(Forms.Form3, "TextBox1_KeyUp", New KeyEventArgs(Keys.Enter))
    End Sub
End Class
