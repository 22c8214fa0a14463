Imports System.Reflection
Imports MySql.Data.MySqlClient

<Assembly: Apartment(Threading.ApartmentState.STA)>

Namespace TALDEDOR
''' <summary>
''' Drives the program as a user does: shows Form1 (its Load opens FLOGIN), logs in, clicks ribbon items, answers
''' the message boxes and dialogs the program shows, and reads the database.
''' </summary>
Public Module AppHarness
    ''' <summary>"caption: text" of every message box answered.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Answers for the next message boxes, in order; Yes (or OK) when none is queued.</summary>
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Private ReadOnly onDialog As New Dictionary(Of Type, Action(Of Form))
    Private WithEvents watcher As Timer
    Private ReadOnly uiErrors As New List(Of Exception)

    ''' <summary>The main window, shown once for the whole run.</summary>
    Public Function MainForm() As Form1
        If watcher Is Nothing Then
            watcher = New Timer With {.Interval = 50, .Enabled = True}
            AddHandler Application.ThreadException, Sub(s, e) uiErrors.Add(e.Exception)
        End If
        Dim f = Global.My.MyProject.Forms.Form1
        If Not f.Visible Then f.Show()
        Pump()
        Return f
    End Function

    ''' <summary>Closes the open screens and logs in through FLOGIN as a user would.</summary>
    Public Sub Login(user As String, password As String)
        Dim f = MainForm()
        For Each c In f.MdiChildren
            c.Close()
        Next
        Dim l = Global.My.MyProject.Forms.FLOGIN
        If Not l.Visible Then
            l.MdiParent = f
            l.Show()
        End If
        l.TextBox1.Text = user
        l.TextBox2.Text = password
        l.SimpleButton1.PerformClick()
        Pump()
    End Sub

    Public Sub Click(item As DevExpress.XtraBars.BarItem)
        item.PerformClick()
        Pump()
    End Sub

    ''' <summary>The visible open form of that type, or Nothing.</summary>
    Public Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
    End Function

    ''' <summary>Lets the program handle its pending events for a while; an exception it left unhandled fails the test.</summary>
    Public Sub Pump(Optional ms As Integer = 200)
        Dim until = Date.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Date.Now < until
        If uiErrors.Count > 0 Then
            Dim ex = uiErrors(0)
            uiErrors.Clear()
            Throw New Exception("unhandled in the program: " & ex.Message, ex)
        End If
    End Sub

    ''' <summary>Runs the action on the next form of type T the program shows modally (ShowDialog).</summary>
    Public Sub WhenDialog(Of T As Form)(action As Action(Of T))
        onDialog(GetType(T)) = Sub(f) action(DirectCast(f, T))
    End Sub

    ''' <summary>Answers the next passkey prompt (Koneksi.ambilpasswordEdit's InputBox) with the text.</summary>
    Public Sub Passkey(teks As String)
        WhenDialog(Of Form)(Sub(f)
                                f.Controls.OfType(Of TextBox)().First().Text = teks
                                f.DialogResult = DialogResult.OK
                            End Sub)
    End Sub

    Private Sub watcher_Tick(sender As Object, e As EventArgs) Handles watcher.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible OrElse Not f.Modal Then Continue For
            Dim act As Action(Of Form) = Nothing
            If onDialog.TryGetValue(f.GetType(), act) Then
                onDialog.Remove(f.GetType())
                ' Posted, so this tick ends first: a message box the action raises is then answered by the next tick.
                Dim dlg = f
                f.BeginInvoke(Sub() act(dlg))
            ElseIf f.GetType().FullName = "System.Windows.Forms.MessageBox+MessageBoxForm" Then
                Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
                Messages.Add(f.Text & ": " & CStr(f.GetType().GetField("msgbox_text", flags).GetValue(f)))
                Dim buttons = CType(f.GetType().GetField("msgbox_buttons", flags).GetValue(f), MessageBoxButtons)
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(),
                                    If(buttons = MessageBoxButtons.YesNo OrElse buttons = MessageBoxButtons.YesNoCancel, DialogResult.Yes, DialogResult.OK))
            End If
        Next
    End Sub

    ''' <summary>Runs a query on a connection of its own, with values as @p0, @p1, ….</summary>
    Public Function Query(sql As String, ParamArray values() As Object) As DataTable
        MainForm()
        Dim dt As New DataTable
        Dim csb As New MySqlConnectionStringBuilder With {.Server = namaserver, .UserID = userid, .Password = password,
                                                          .Database = database, .SslMode = MySqlSslMode.None, .CharacterSet = "utf8mb4"}
        Using c As New MySqlConnection(csb.ConnectionString), da As New MySqlDataAdapter(sql, c)
            For i = 0 To values.Length - 1
                da.SelectCommand.Parameters.AddWithValue("@p" & i, values(i))
            Next
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Dim dt = Query(sql, values)
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
    End Function
End Module
End Namespace
