' Test helpers: every form runs on one UI thread with a message loop; each test starts on a fresh
' HaDB.mdb made from src/HaDB.sql beside the tests; message boxes are answered from a queue and
' their texts kept; other modal dialogs go to DialogHandler.
Imports System.Reflection
Imports System.Threading
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Ui
    Private Host As Form
    Private Watcher As Windows.Forms.Timer
    Private Hung As Boolean
    Public Answers As New Queue(Of DialogResult)
    Public Said As New List(Of String)
    Public DialogHandler As Action(Of Form)

    ' Runs job on the UI thread and passes back what it threw; a job that does not end within seconds
    ' fails, and so does every later job at once (the UI thread is still held).
    Public Sub Run(ByVal job As Action, Optional ByVal seconds As Integer = 300)
        If Hung Then Throw New Exception("not run: an earlier job hangs")
        If Host Is Nothing Then StartHost()
        Dim err As Exception = Nothing
        Dim r = Host.BeginInvoke(New MethodInvoker(Sub()
                                                       Try
                                                           job()
                                                       Catch ex As Exception
                                                           err = ex
                                                       End Try
                                                   End Sub))
        If Not r.AsyncWaitHandle.WaitOne(seconds * 1000) Then
            Hung = True
            Throw New Exception("hangs: no end after " & seconds & " s")
        End If
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    Private Sub StartHost()
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                Host = New Form With {.ShowInTaskbar = False}
                                Dim h = Host.Handle
                                Watcher = New Windows.Forms.Timer With {.Interval = 50}
                                AddHandler Watcher.Tick, AddressOf Watch
                                Watcher.Start()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ready.WaitOne()
    End Sub

    Private Sub Watch(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                Said.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
            ElseIf DialogHandler IsNot Nothing Then
                DialogHandler(f)
            End If
        Next
    End Sub

    ' A private field of o, declared in its class or a base class.
    Public Function Field(Of T)(ByVal o As Object, ByVal name As String) As T
        Dim ty = o.GetType()
        Do While ty.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing
            ty = ty.BaseType
        Loop
        Return CType(ty.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o), T)
    End Function

    ' Answers Mono's font dialog dlg as a user does: picks the family and the size in its lists, then
    ' OK. The range of sizes it offered goes into offered, when given.
    Public Sub AnswerFont(ByVal dlg As FontDialog, ByVal name As String, ByVal size As String, Optional ByVal offered As List(Of String) = Nothing)
        DialogHandler = Sub(d As Form)
                            Dim sizes = Field(Of ListBox)(dlg, "fontsizeListBox")
                            If offered IsNot Nothing Then offered.Add(sizes.Items(0) & "-" & sizes.Items(sizes.Items.Count - 1))
                            For Each p In {("fontListBox", name), ("fontsizeListBox", size)}
                                Dim lb = Field(Of ListBox)(dlg, p.Item1)
                                lb.SelectedIndex = lb.FindStringExact(p.Item2)
                            Next
                            Field(Of Button)(dlg, "okButton").PerformClick()
                        End Sub
    End Sub

    ' Lets the UI thread handle what is queued (paints, timers) for about ms milliseconds.
    Public Sub Pump(Optional ByVal ms As Integer = 200)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Now < until
    End Sub

    ' Raises an event of a control as Windows does, through its protected OnXxx method.
    Public Sub Fire(ByVal target As Object, ByVal name As String, Optional ByVal e As EventArgs = Nothing)
        Dim m As MethodInfo = target.GetType().GetMethods(BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).First(Function(x) x.Name = "On" & name AndAlso x.GetParameters().Length = 1)
        m.Invoke(target, New Object() {If(e, EventArgs.Empty)})
    End Sub

    ' Mono's RadioButton.OnClick flips Checked even with AutoCheck off; Windows leaves it to the handler,
    ' and the program's handlers read it as Windows leaves it. Their Click is raised here as on Windows.
    Public Sub WinClick(ByVal c As Control)
        Dim key As Object = GetType(Control).GetField("ClickEvent", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim list = CType(GetType(System.ComponentModel.Component).GetProperty("Events", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(c), System.ComponentModel.EventHandlerList)
        CType(list(key), EventHandler)(c, EventArgs.Empty)
    End Sub

    Public Sub Click(ByVal target As Object)
        Fire(target, "Click")
    End Sub

    ' A new HaDB.mdb from the schema, beside the tests (Application.StartupPath), and strCon on it.
    Public Sub FreshDb()
        Dim dir As String = Application.StartupPath
        For Each n As String In {"HaDB.mdb", "NewHaDB.mdb"}
            IO.File.Delete(IO.Path.Combine(dir, n))
        Next
        Exec(IO.File.ReadAllText(IO.Path.Combine(dir, "HaDB.sql")))
        Answers.Clear()
        Said.Clear()
        DialogHandler = Nothing
        moStartAA()
    End Sub

    Public Sub Exec(ByVal sql As String)
        Using cn As New SqliteConnection("Data Source=" & IO.Path.Combine(Application.StartupPath, "HaDB.mdb") & ";Version=3;"), cmd As New SqliteCommand(sql, cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' The rows of a query, read straight from the SQLite file.
    Public Function Rows(ByVal sql As String) As List(Of Object())
        Dim list As New List(Of Object())
        Using cn As New SqliteConnection("Data Source=" & IO.Path.Combine(Application.StartupPath, "HaDB.mdb") & ";Version=3;"), cmd As New SqliteCommand(sql, cn)
            cn.Open()
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    Dim r(rd.FieldCount - 1) As Object
                    rd.GetValues(r)
                    list.Add(r)
                End While
            End Using
        End Using
        Return list
    End Function

    ' Adds a haiku row to Te俳句: ID, date (yyyy-MM-dd), season, topic, category, author IDs, text.
    Public Sub AddHaiku(ByVal id As Integer, ByVal day As String, ByVal ks As Integer, ByVal ko As Integer, ByVal ku As Integer, ByVal sa As Integer, ByVal text As String, Optional ByVal sentaku As Boolean = False)
        Exec(String.Format("INSERT INTO Te俳句 VALUES ({0}, '{1} 00:00:00', {2}, NULL, {3}, NULL, {4}, NULL, {5}, NULL, '{6}', {7})", id, day, ks, ko, ku, sa, text, If(sentaku, 1, 0)))
    End Sub

    ' Printed pages of the printer stand-in: the PDF files of cups-pdf, read with poppler's tools.
    Private ReadOnly PdfDir As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")

    Public Function Tool(ByVal exe As String, ByVal args As String) As String
        Dim p = Process.Start(New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim s = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return s
    End Function

    Public Function PdfFiles() As String()
        Return If(IO.Directory.Exists(PdfDir), IO.Directory.GetFiles(PdfDir, "*.pdf"), New String() {})
    End Function

    ' Waits for a PDF that was not there before and passes mine (other printers may print meanwhile).
    Public Function NewPdf(ByVal before As String(), ByVal mine As Func(Of String, Boolean)) As String
        Dim until As Date = Now.AddSeconds(60)
        Do
            Thread.Sleep(500)
            For Each f In PdfFiles().Except(before)
                If Tool("pdfinfo", """" & f & """").Contains("Pages:") AndAlso mine(f) Then Return f
            Next
        Loop While Now < until
        Throw New Exception("no PDF printed")
    End Function
End Module
