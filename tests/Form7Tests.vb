' Form7 (基本登録), opened from Form1's PictureBox4 as a user opens it, each job through its handlers.
Imports System.Reflection

''' <summary>
''' Each test opens a new Form1, reaches Form7 through it, and ends with Done, so no form is left
''' behind for the next test.
''' </summary>
Public Class Form7Tests

    ' started runs once Form1 has started, before the click.
    Private Shared Function Open7(ByRef f1 As Form1, Optional ByVal started As Action = Nothing) As Form7
        ' A Form1 or Form7 left open would make the Single below fail. The list is copied because
        ' Dispose removes forms from OpenForms.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) TypeOf x Is Form1 Or TypeOf x Is Form7).ToList()
            f.Dispose() ' left by a failed test
        Next
        ' f1 is ByRef, so the caller holds this Form1 and can hand it to Done.
        f1 = New Form1
        f1.Show()
        Pump(50)
        If started IsNot Nothing Then started()
        Dim m As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        ' Both MouseDown and MouseUp are raised, the pair a real click produces. Single then
        ' requires exactly one Form7 to have opened.
        Fire(f1.PictureBox4, "MouseDown", m)
        Fire(f1.PictureBox4, "MouseUp", m)
        Pump(50)
        Return Application.OpenForms.OfType(Of Form7)().Single()
    End Function

    Private Shared Sub Done(ByVal f1 As Form1, ByVal f7 As Form7)
        ' One test closes the form with Button4, so Close runs only on a Form7 not yet disposed.
        ' Form1 is disposed in every case.
        If Not f7.IsDisposed Then f7.Close()
        f1.Dispose()
    End Sub

    ' Clicks grid row n where the grid's own HitTest finds it.
    Private Shared Sub RowClick(ByVal g As DataGrid, ByVal n As Integer)
        ' Scans each y from the grid's top at x 40 and takes the first one whose HitTest row is n.
        ' First throws, failing the test, when row n is not on screen.
        Dim y As Integer = Enumerable.Range(0, g.Height).First(Function(v) g.HitTest(40, v).Row = n)
        Fire(g, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 40, y, 0))
    End Sub


    ' Opens the font dialog through radio and answers it with family and size; the sizes the dialog
    ' offered are kept in offered.
    Private Shared Sub PickFont(ByVal f7 As Form7, ByVal radio As RadioButton, ByVal family As String, ByVal size As String, Optional ByVal offered As List(Of String) = Nothing)
        AnswerFont(f7.FontDialog1, family, size, offered)
        Click(radio)
        ' Clearing DialogHandler keeps a later dialog from being answered with this font.
        Ui.DialogHandler = Nothing
    End Sub


    Private Shared Function Labels(ByVal f7 As Form7) As String
        ' Joins the five font names (LaFont1 to LaFont5) and then the five sizes (LaSiz1 to
        ' LaSiz5), e.g. "IPAGothic,IPAMincho,...,12,20,...".
        Return String.Join(",", {f7.LaFont1, f7.LaFont2, f7.LaFont3, f7.LaFont4, f7.LaFont5, f7.LaSiz1, f7.LaSiz2, f7.LaSiz3, f7.LaSiz4, f7.LaSiz5}.Select(Function(l) l.Text))
    End Function

    Private Shared Function Row(ByVal sql As String) As String
        ' Fields within a row are joined by spaces and rows by commas, e.g. "1 はる,2 秋".
        Return String.Join(",", Rows(sql).Select(Function(r) String.Join(" ", r)))
    End Function

    <Fact>
    Public Sub MasterEntriesAreAddedEditedDeletedAndRenumbered()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f1 As Form1 = Nothing
                   Dim f7 = Open7(f1)
                   Dim grids = {f7.DataGrid2, f7.DataGrid3, f7.DataGrid4, f7.DataGrid5}
                   ' The current DataSources are kept to show below that saving rebinds each of
                   ' the four grids to a new object.
                   Dim before = grids.Select(Function(g) g.DataSource).ToList()
                   ' RadioButton6 edits the season list, which holds five entries in the fresh
                   ' database, so a new entry is offered number 6.
                   Click(f7.RadioButton6)
                   Assert.Equal("新 規", f7.LaSagyo.Text)
                   Assert.Equal("6", f7.TextNo.Text)
                   f7.TextBun.Text = "梅雨"
                   Click(f7.Button1)
                   ' The second click on the emptied fields adds nothing, and neither does number
                   ' 300, above 255. The season grid still has six rows.
                   Click(f7.Button1) ' 空の欄のまま、もう一度
                   f7.TextNo.Text = "300" : f7.TextBun.Text = "雪"
                   Click(f7.Button1) ' 255 を超える番号は登録されない
                   For i = 0 To 3
                       Assert.NotSame(before(i), grids(i).DataSource)
                   Next
                   Assert.Equal(6, CType(f7.DataGrid2.DataSource, DataSet).Tables(0).Rows.Count)
                   ' Row 0 is season 1 (春). Clicking it switches to edit mode and shows its number
                   ' and name.
                   RowClick(f7.DataGrid2, 0)
                   Assert.Equal("修 正 1 春", f7.LaSagyo.Text & " " & f7.TextNo.Text & " " & f7.TextBun.Text)
                   f7.TextBun.Text = "はる"
                   Click(f7.Button1)
                   ' Row 1 is season 2. Deleting it moves every later entry down by one, so 梅雨
                   ' goes from 6 to 5.
                   RowClick(f7.DataGrid2, 1)
                   Click(f7.Button3)
                   Assert.Equal("1 はる,2 秋,3 冬,4 新年,5 梅雨", Row("SELECT * FROM Te季節 ORDER BY 季節ID"))
                   Assert.Equal(5, CType(f7.DataGrid2.DataSource, DataSet).Tables(0).Rows.Count)
                   ' RadioButton9 edits the author list, which is empty in the fresh database, so
                   ' the number offered is 1.
                   Click(f7.RadioButton9)
                   Assert.Equal("1", f7.TextNo.Text)
                   f7.TextBun.Text = "芭蕉"
                   Click(f7.Button1)
                   Assert.Equal("1 芭蕉", Row("SELECT * FROM Te作者"))
                   f7.TextNo.Text = "2" : f7.TextBun.Text = "蕪村"
                   ' Button2 empties both fields.
                   Click(f7.Button2)
                   Assert.Equal("", f7.TextNo.Text & f7.TextBun.Text)
                   Done(f1, f7)
               End Sub)
        ' What Form2's ID lookups read (SELECT * FROM Te季節 WHERE 季節ID = n).
        Assert.Equal("梅雨", Rows("SELECT * FROM Te季節 WHERE 季節ID = 5")(0)(1))
    End Sub

    ' データベースに繋がらなくても、画面は空の一覧で開く
    <Fact>
    Public Sub WithoutTheDatabaseTheGridsOpenEmpty()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f1 As Form1 = Nothing
                   ' The connection string changes after Form1 has started on the real database,
                   ' so only Form7 meets the missing file. Each grid still gets a DataSet whose
                   ' first table has no rows.
                   Dim f7 = Open7(f1, Sub() strCon = strCon.Replace("HaDB.mdb", "NoHaDB.mdb"))
                   For Each g In {f7.DataGrid2, f7.DataGrid3, f7.DataGrid4, f7.DataGrid5}
                       Assert.Empty(CType(g.DataSource, DataSet).Tables(0).Rows)
                   Next
                   Done(f1, f7)
               End Sub, 30)
    End Sub

    <Fact>
    Public Sub FontsAreSavedShownAndTheRunningFontsFollowHyCh()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f1 As Form1 = Nothing
                   Dim f7 = Open7(f1)
                   ' Layout 2 has no stored custom layout yet, which is reported in one message.
                   f7.ComboBox1.SelectedIndex = 2
                   Assert.Equal("　自分流表示　は、登録されていません。　", Said.Single())
                   Dim offered As New List(Of String)
                   ' offered collects each dialog's size range: 10-16, 12-22, 12-20, 10-18 and
                   ' 8-12 for radios 1 to 5.
                   PickFont(f7, f7.RadioButton1, "IPAGothic", "14", offered)
                   PickFont(f7, f7.RadioButton2, "IPAPGothic", "22", offered)
                   PickFont(f7, f7.RadioButton3, "IPAPMincho", "16", offered)
                   PickFont(f7, f7.RadioButton4, "IPAMincho", "18", offered)
                   PickFont(f7, f7.RadioButton5, "IPAGothic", "9", offered)
                   Assert.Equal({"10-16", "12-22", "12-20", "10-18", "8-12"}, offered)
                   Assert.True(f7.RadioButton5.Checked)
                   Click(f7.Button5)
                   ' Button5 stores layout 2 in row SeNo 2 of Te文字. RadioButton2's font becomes A,
                   ' 3 becomes B, 4 becomes C, 1 becomes D and 5 becomes N. SizE keeps 12, ToHyo
                   ' becomes True and HyCh stays False.
                   Assert.Equal("IPAPGothic 22 IPAPMincho 16 IPAMincho 18 IPAGothic 14 12 IPAGothic 9 False True", Row("SELECT NamA, SizA, NamB, SizB, NamC, SizC, NamD, SizD, SizE, NamN, SizN, HyCh, ToHyo FROM Te文字 WHERE SeNo = 2"))
                   Assert.True(f7.RadioButton10.Enabled)
                   f7.ComboBox1.SelectedIndex = 0
                   ' Index 0 shows row SeNo 1 and index 2 shows the new row. LaFont2 and LaSiz2
                   ' hold NamA and SizA: IPAMincho 20 in one, IPAPGothic 22 in the other.
                   Assert.Equal("IPAGothic,IPAMincho,IPAMincho,IPAMincho,IPAGothic,12,20,12,14,10", Labels(f7))
                   f7.ComboBox1.SelectedIndex = 2
                   Assert.Equal("IPAGothic,IPAPGothic,IPAPMincho,IPAMincho,IPAGothic,14,22,16,18,9", Labels(f7))

                   ' RadioButton10 moves HyCh to SeNo 2 and loads its A and N fonts into foNamA,
                   ' foSaA, foNamN and foSaN. A second click goes back to SeNo 1, giving IPAMincho
                   ' 20 again.
                   WinClick(f7.RadioButton10)
                   Assert.Equal("False,True", Row("SELECT HyCh FROM Te文字 ORDER BY SeNo"))
                   Assert.Equal("IPAPGothic 22 IPAGothic 9", foNamA & " " & foSaA & " " & foNamN & " " & foSaN)
                   WinClick(f7.RadioButton10)
                   Assert.Equal("True,False", Row("SELECT HyCh FROM Te文字 ORDER BY SeNo"))
                   Assert.Equal("IPAMincho 20", foNamA & " " & foSaA)

                   ' Button6 clears layout 2: the font labels go empty, the sizes drop to 0,
                   ' GroupBox1 is disabled and RadioButton2 is unchecked.
                   Click(f7.Button6)
                   Assert.Equal(",,,,,0,0,0,0,0", Labels(f7))
                   Assert.False(f7.GroupBox1.Enabled Or f7.RadioButton2.Checked)
                   Said.Clear()
                   ' With layout 2 cleared, RadioButton10 refuses: it raises one message, stays
                   ' unchecked and leaves HyCh as it was.
                   WinClick(f7.RadioButton10)
                   Assert.Contains("文字の設定を新規にするか", Said.Single())
                   Assert.False(f7.RadioButton10.Checked)
                   Assert.Equal("True,False", Row("SELECT HyCh FROM Te文字 ORDER BY SeNo"))
                   f7.ComboBox1.SelectedIndex = 0
                   Assert.True({f7.RadioButton1, f7.RadioButton2, f7.RadioButton3, f7.RadioButton4, f7.RadioButton5}.All(Function(r) r.Enabled))
                   Done(f1, f7)
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintLayoutsNeedSizesFourAndFiveAndFullLayoutsAllFive()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f1 As Form1 = Nothing
                   Dim f7 = Open7(f1)
                   ' Layout 1 uses fonts 4 and 5 only, so radios 1 to 3 are disabled.
                   f7.ComboBox1.SelectedIndex = 1
                   Assert.Equal(",,,IPAMincho,IPAGothic,0,0,0,16,10", Labels(f7))
                   Assert.False(f7.RadioButton1.Enabled Or f7.RadioButton2.Enabled Or f7.RadioButton3.Enabled)
                   ' Saving layout 1 raises no message. It stores RadioButton4's choice as InHaiku
                   ' and InHaSiz and font 5 as InNam and InNaSiz, leaving NamA and SizA untouched.
                   PickFont(f7, f7.RadioButton4, "IPAPMincho", "14")
                   Click(f7.Button5)
                   Assert.Empty(Said)
                   Assert.Equal("IPAPMincho 14 IPAGothic 10 IPAMincho 20", Row("SELECT InHaiku, InHaSiz, InNam, InNaSiz, NamA, SizA FROM Te文字 WHERE SeNo = 1"))

                   ' Layout 3 needs every font. With only font 4 chosen the save is refused with a
                   ' message; once font 5 is also chosen it stores, with ToIn True and InCh False.
                   f7.ComboBox1.SelectedIndex = 3
                   Said.Clear()
                   PickFont(f7, f7.RadioButton4, "IPAMincho", "12")
                   Click(f7.Button5)
                   Assert.Equal("　全ての文字を設定して下さい。", Said.Single())
                   PickFont(f7, f7.RadioButton5, "IPAGothic", "8")
                   Click(f7.Button5)
                   Assert.Equal("IPAMincho 12 IPAGothic 8 True False", Row("SELECT InHaiku, InHaSiz, InNam, InNaSiz, ToIn, InCh FROM Te文字 WHERE SeNo = 2"))
                   ' RadioButton11 moves InCh to row SeNo 2.
                   WinClick(f7.RadioButton11)
                   Assert.Equal("False,True", Row("SELECT InCh FROM Te文字 ORDER BY SeNo"))

                   ' Layout 2, cleared by Button6, still lacks fonts 2 and 3. Three chosen fonts
                   ' are not enough, so ToHyo stays False.
                   f7.ComboBox1.SelectedIndex = 2
                   PickFont(f7, f7.RadioButton1, "IPAGothic", "16")
                   PickFont(f7, f7.RadioButton4, "IPAMincho", "18")
                   PickFont(f7, f7.RadioButton5, "IPAGothic", "12")
                   Said.Clear()
                   Click(f7.Button5)
                   Assert.Equal("　全ての文字を設定して下さい。", Said.Single())
                   Assert.Equal("False", Row("SELECT ToHyo FROM Te文字 WHERE SeNo = 2"))
                   Done(f1, f7)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheOnlyPrinterIsChosenOnOpeningAndStoredEverywhere()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f1 As Form1 = Nothing
                   Dim f7 = Open7(f1)
                   ' ComboBox2 lists the installed printers in their order. The test expects PDF
                   ' to be chosen on opening and written to moPrinter and to MyPrinter in both
                   ' Te文字 rows.
                   Assert.Equal(Printing.PrinterSettings.InstalledPrinters.Cast(Of String), f7.ComboBox2.Items.Cast(Of String))
                   Assert.Equal("PDF", f7.ComboBox2.Text)
                   Assert.Equal("PDF", moPrinter)
                   Done(f1, f7)
               End Sub)
        Assert.Equal("PDF,PDF", Row("SELECT MyPrinter FROM Te文字"))
    End Sub

    <Fact>
    Public Sub ChoosingAPrinterReplacesTheStoredOne()
        Ui.Run(Sub()
                   FreshDb()
                   ' A stored printer is shown as it stands, and both rows keep it at opening.
                   ' Choosing another printer replaces moPrinter and both rows.
                   Exec("UPDATE Te文字 SET MyPrinter = 'OldPrinter'")
                   Dim f1 As Form1 = Nothing
                   Dim f7 = Open7(f1)
                   Assert.Equal("OldPrinter", f7.ComboBox2.Text)
                   Assert.Equal("OldPrinter,OldPrinter", Row("SELECT MyPrinter FROM Te文字"))
                   f7.ComboBox2.SelectedIndex = f7.ComboBox2.Items.IndexOf("PDF")
                   Assert.Equal("PDF", moPrinter)
                   Done(f1, f7)
               End Sub)
        Assert.Equal("PDF,PDF", Row("SELECT MyPrinter FROM Te文字"))
    End Sub

    <Fact>
    Public Sub TitleUserAndGroupAreStoredAndShownAtTheNextStart()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f1 As Form1 = Nothing
                   Dim f7 = Open7(f1)
                   ' These are the fresh database's defaults for the title, the user and the
                   ' group.
                   Assert.Equal("わたしの句集 利用者 0", f7.TextHyodai.Text & " " & f7.TextUzer.Text & " " & f7.TextBox1.Text)
                   f7.TextHyodai.Text = "春の句帖"
                   ' Each field is stored on its LostFocus. GrID is read only after Form7 has
                   ' closed.
                   Fire(f7.TextHyodai, "LostFocus")
                   f7.TextUzer.Text = "山田花子"
                   Fire(f7.TextUzer, "LostFocus")
                   f7.TextBox1.Text = "7"
                   Fire(f7.TextBox1, "LostFocus")
                   Done(f1, f7)
                   Assert.Equal("7", Row("SELECT GrID FROM TeSettei"))
                   ' Reopening starts a new Form1, whose labels show the stored title and user.
                   f7 = Open7(f1)
                   Assert.Equal("春の句帖", f1.Label1.Text)
                   Assert.Equal("山田花子", f1.Label2.Text)
                   Assert.Equal("7", f7.TextBox1.Text)
                   Done(f1, f7)
               End Sub)
    End Sub

    <Fact>
    Public Sub HoverHelpTheHelpSwitchAndClose()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f1 As Form1 = Nothing
                   Dim f7 = Open7(f1)
                   Dim text = Function(n As Integer) CStr(Rows("SELECT Setumei FROM TeHelp WHERE HelpNo = " & n)(0)(0))
                   ' spots(i) shows help number 51 + i. The fourth entry is Nothing because help
                   ' 54 belongs to ComboBox1, which uses the second window, myFoHyoB.
                   Dim spots As Control() = {f7.Panel2, f7.GroupBox2, f7.GroupBox3, Nothing, f7.ComboBox2}
                   For i = 0 To 4
                       If spots(i) Is Nothing Then Continue For
                       ' Entering the form itself first hides the help, so each Visible check
                       ' starts from hidden.
                       Fire(f7, "MouseEnter")
                       Assert.False(myFoHyo.Visible)
                       Fire(spots(i), "MouseEnter")
                       Assert.True(myFoHyo.Visible)
                       Assert.Equal(text(51 + i), myFoHyo.LaSetumei.Text)
                   Next
                   Fire(f7.ComboBox1, "MouseEnter")
                   Assert.False(myFoHyo.Visible)
                   Assert.True(myFoHyoB.Visible)
                   Assert.Equal(text(54), myFoHyoB.LaSetumei.Text)
                   Fire(f7.Panel1, "MouseEnter")
                   Assert.False(myFoHyoB.Visible)

                   ' LaHelp toggles HelpCh in row SeNo 7 of TeHelpCh. While it is 1, hovering
                   ' shows nothing.
                   Click(f7.LaHelp)
                   Assert.Equal("1", Row("SELECT HelpCh FROM TeHelpCh WHERE SeNo = 7"))
                   Assert.True(f7.RadioHelp.Checked)
                   Fire(f7.Panel2, "MouseEnter")
                   Assert.False(myFoHyo.Visible)
                   Click(f7.LaHelp)
                   Assert.Equal("0", Row("SELECT HelpCh FROM TeHelpCh WHERE SeNo = 7"))
                   Fire(f7.Panel2, "MouseEnter")
                   Assert.True(myFoHyo.Visible)

                   ' Button4 closes Form7 and hides the help, so Done afterwards only disposes
                   ' Form1.
                   Click(f7.Button4)
                   Assert.True(f7.IsDisposed)
                   Assert.False(myFoHyo.Visible)
                   Done(f1, f7)
               End Sub)
    End Sub

End Class
