Imports System.IO
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Test set-up: a scratch database loaded from the program's schema file, the program's globals
' pointed at it, and a watcher that answers the message boxes and dialogs the code shows.
Friend Module TestDb
    Friend ReadOnly Db As String = If(Environment.GetEnvironmentVariable("GYM_TEST_DB"), "D3GYM_TEST")
    Private loaded As Boolean

    Friend ReadOnly Property Root As String
        Get
            Dim d As String = AppDomain.CurrentDomain.BaseDirectory
            Do Until File.Exists(Path.Combine(d, "src", "Gym.vbproj"))
                d = Path.GetDirectoryName(d.TrimEnd("/"c, "\"c))
            Loop
            Return d
        End Get
    End Property

    ' Loads the schema once per run (or again when asked) and points the program at it.
    Friend Sub Prepare(Optional fresh As Boolean = False)
        If fresh OrElse Not loaded Then
            Sql("DROP DATABASE IF EXISTS " & Db, "")
            Sql("CREATE DATABASE " & Db & " CHARACTER SET utf8mb4", "")
            Dim p As New ProcessStartInfo("mariadb", "-ugymdbuser -pCHANGE_ME " & Db) With {.UseShellExecute = False, .RedirectStandardInput = True}
            Using pr As Process = Process.Start(p)
                pr.StandardInput.Write(File.ReadAllText(Path.Combine(Root, "src", "Database", "D3GYM_DBASE.sql")))
                pr.StandardInput.Close()
                pr.WaitForExit()
            End Using
            loaded = True
        End If
        Gym.Ser_localHost = "localhost"
        Gym.DBGlobal = Db
        Gym.UserDordaBexRoot = "gymdbuser"
        Gym.PassDordaBexRoot = "CHANGE_ME"
        Dim local As String = Path.Combine(Path.GetTempPath(), "gymtest") & "/"
        Directory.CreateDirectory(local)
        Gym.RutaLocal.Clear().Append(local)
        Gym.RutaMain.Clear().Append(local)
    End Sub

    Friend Function Sql(q As String, Optional db As String = Nothing, Optional server As String = "localhost") As Object
        If db Is Nothing Then db = TestDb.Db
        Using cn As New MySqlConnection("server=" & server & ";user id=gymdbuser;password=CHANGE_ME" & If(db = "", "", ";database=" & db))
            cn.Open()
            Using c As New MySqlCommand(q, cn)
                Return c.ExecuteScalar()
            End Using
        End Using
    End Function
End Module

' Answers each message box and dialog the code under test shows: the next answer queued, or the
' box's default. What each box said is kept in Said.
Friend Class Dialogs
    Implements IDisposable
    Friend ReadOnly Said As New List(Of String)
    Friend ReadOnly Answers As New Queue(Of DialogResult)
    Friend ReadOnly OnForm As New Dictionary(Of String, Action(Of Form))
    Private WithEvents tick As New Timer With {.Interval = 150, .Enabled = True}

    Private Sub Tick_Tick(sender As Object, e As EventArgs) Handles tick.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Dim t = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Said.Add(If(t Is Nothing, f.Text, CStr(t.GetValue(f))))
                Dim want As DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.None)
                Dim b = f.Controls.OfType(Of Button)().FirstOrDefault(Function(x) want = DialogResult.None OrElse x.Text.Replace("&", "") = want.ToString())
                If b IsNot Nothing Then b.PerformClick() Else f.Close()
            ElseIf f.Modal AndAlso OnForm.ContainsKey(f.Name) Then
                Dim a = OnForm(f.Name)
                OnForm.Remove(f.Name)
                a(f)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tick.Dispose()
    End Sub
End Class
