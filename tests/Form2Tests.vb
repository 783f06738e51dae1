' 俳句の登録画面 (Form2): Form1 の PictureBox2 と同じく New Form2 / Show で開き、その画面のイベントを起こして試します。
Public Class Form2Tests

    ''' <summary>
    ''' Shows Form2 the way Form1 does, then calls Pump so the form's startup work has run before a
    ''' test reads any label or the grid.
    ''' </summary>
    Private Function Open() As Form2
        Dim f As New Form2
        f.Show()
        Pump()
        Return f
    End Function

    ' 入力して次の欄に移る (LostFocus)
    Private Sub Typed(ByVal box As TextBox, ByVal text As String)
        ' The form reacts to a finished entry, not to each keystroke. Lookups and filters run on
        ' LostFocus, so setting Text alone would leave the name labels and the list unchanged.
        box.Text = text
        Fire(box, "LostFocus")
    End Sub

    ' 一覧の row 行目をクリックする
    Private Sub ClickRow(ByVal f As Form2, ByVal row As Integer)
        ' GetCellBounds gives the cell in the grid's client coordinates. The MouseUp lands 4
        ' pixels inside column 0 of that row, because the form loads the row under the pointer on
        ' MouseUp. The list puts the highest ID first, so with haiku 1 and 2 stored, row 1 is
        ' haiku 1.
        Dim r As Rectangle = f.DataGrid1.GetCellBounds(row, 0)
        Fire(f.DataGrid1, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, r.X + 4, r.Y + 4, 0))
    End Sub

    Private Function Texts() As List(Of String)
        ' Each row becomes "ID:text", ordered by ID, so a whole table compares in one assertion,
        ' e.g. {"1:句1", "2:句3"}.
        Return Rows("SELECT 俳句ID, 俳句 FROM Te俳句 ORDER BY 俳句ID").Select(Function(r) CStr(r(0) & ":" & r(1))).ToList()
    End Function

    <Fact>
    Public Sub NewHaikuIsSavedWithButton1AndWithF12()
        Ui.Run(Sub()
                   FreshDb()
                   Exec("INSERT INTO Te作者 VALUES (1, '山田')")
                   AddHaiku(1, "2024-01-01", 0, 0, 0, 0, "古い句")
                   Dim f = Open()
                   ' KeyPreview must be on for the form's KeyDown to see F12 and F8 while a text
                   ' box holds the focus.
                   Assert.True(f.KeyPreview)
                   ' With one haiku stored, LaNoA reads 2, one past the highest ID.
                   Assert.Equal("2", f.LaNoA.Text)
                   ' With every field still empty, Button1 stores nothing: LaKusu stays at 1, and
                   ' the single message checked further down shows this click raised none either.
                   Click(f.Button1)
                   Assert.Equal("1", f.LaKusu.Text)
                   Typed(f.TeHizuke, "2024/3/1")
                   Typed(f.TextBox1, "1")
                   ' TextBox1 and TextBox4 take IDs. On LostFocus the form looks each one up and
                   ' shows its name: 1 gives 春 and the author 山田 inserted above.
                   Typed(f.TextBox4, "1")
                   Assert.Equal("春", f.LaKisetu.Text)
                   Assert.Equal("山田", f.LaSakusya.Text)
                   ' Thirty characters go in, but the stored row checked below holds only the
                   ' first 25. The one message raised names that limit in full-width digits.
                   f.TeMoji.Text = New String("あ"c, 30)
                   Click(f.Button1)
                   Assert.Contains("２５", Said.Single())
                   ' After a save, LaNoA moves on to the next number and the season name is
                   ' cleared for the next entry.
                   Assert.Equal("3", f.LaNoA.Text)
                   Assert.Equal("", f.LaKisetu.Text)
                   Typed(f.TeHizuke, "2024/3/2")
                   f.TeMoji.Text = "二つ目"
                   ' F12 on the form saves just as Button1 does. This second entry has only a date
                   ' and text.
                   Fire(f, "KeyDown", New KeyEventArgs(Keys.F12))
                   Assert.Equal("4", f.LaNoA.Text)
                   Assert.Equal("3", f.LaKusu.Text)
                   ' The top-left cell holds 3, the ID just saved, since the list shows the newest
                   ' haiku first.
                   Assert.Equal(3, f.DataGrid1(0, 0))
                   f.Close()
               End Sub)
        ' Dates are formatted as yyyy-MM-dd and every other value is turned into text, so each
        ' stored row compares as one pipe-joined string.
        Dim got = Rows("SELECT 俳句ID, 作日, 季節ID, 季節, 作者ID, 作者, 俳句 FROM Te俳句 WHERE 俳句ID > 1 ORDER BY 俳句ID").Select(Function(r) String.Join("|", r.Select(Function(v) If(TypeOf v Is Date, CDate(v).ToString("yyyy-MM-dd"), Convert.ToString(v))))).ToList()
        ' The F12 entry had no season or author typed, so both IDs are stored as 0 and both names
        ' as empty.
        Assert.Equal({"2|2024-03-01|1|春|1|山田|" & New String("あ"c, 25), "3|2024-03-02|0||0||二つ目"}, got)
    End Sub

    <Fact>
    Public Sub ClickedRowLoadsIntoTheFieldsAndSavingUpdatesIt()
        Ui.Run(Sub()
                   FreshDb()
                   AddHaiku(1, "2024-03-01", 2, 0, 0, 0, "夏の句")
                   AddHaiku(2, "2024-03-02", 1, 0, 0, 0, "春の句")
                   Dim f = Open()
                   ' Row 1 of the descending list is haiku 1. Clicking it fills the number, the
                   ' text, the season ID and the season name from the stored row.
                   ClickRow(f, 1)
                   Assert.Equal("1", f.LaNoA.Text)
                   Assert.Equal("夏の句", f.TeMoji.Text)
                   Assert.Equal("2", f.TextBox1.Text)
                   Assert.Equal("夏", f.LaKisetu.Text)
                   f.TeMoji.Text = "直した句"
                   ' Saving a loaded haiku rewrites that row instead of adding one. LaKusu stays
                   ' at 2, while LaNoA returns to the next free number, 3.
                   Click(f.Button1)
                   Assert.Equal("3", f.LaNoA.Text)
                   Assert.Equal("2", f.LaKusu.Text)
                   f.Close()
               End Sub)
        Assert.Equal({"1:直した句", "2:春の句"}, Texts())
    End Sub

    <Fact>
    Public Sub F8AndButton3DeleteTheShownHaikuAndRenumberTheRest()
        Ui.Run(Sub()
                   FreshDb()
                   For i = 1 To 4
                       AddHaiku(i, "2024-03-01", 0, 0, 0, 0, "句" & i)
                   Next
                   Dim f = Open()
                   ' The four haiku are listed 4, 3, 2, 1, so row 2 is haiku 2. After it is
                   ' deleted the later ones shift down, 3 becoming 2 and 4 becoming 3, leaving no
                   ' gap in the IDs.
                   ClickRow(f, 2)
                   ' The Yes queued here is the answer the delete confirmation brought up by F8
                   ' receives.
                   Answers.Enqueue(DialogResult.Yes)
                   Fire(f, "KeyDown", New KeyEventArgs(Keys.F8))
                   Assert.Equal({"1:句1", "2:句3", "3:句4"}, Texts())
                   Assert.Equal("4", f.LaNoA.Text)
                   ' After renumbering, row 0 is haiku 3 (text 句4). Its text is changed here but
                   ' never saved.
                   ClickRow(f, 0)
                   f.TeMoji.Text = "消さずに直しかけ"
                   Answers.Enqueue(DialogResult.No)
                   ' With the answer No, nothing is deleted, and the field shows the stored 句4
                   ' again rather than the unsaved edit.
                   Click(f.Button3)
                   Assert.Equal("句4", f.TeMoji.Text)
                   ' With the answer Yes, Button3 removes haiku 3, leaving two haiku and a count
                   ' of 2.
                   Answers.Enqueue(DialogResult.Yes)
                   Click(f.Button3)
                   Assert.Equal({"1:句1", "2:句3"}, Texts())
                   Assert.Equal("2", f.LaKusu.Text)
                   f.Close()
               End Sub)
    End Sub

    ' 最後の一句を消した後も、新しい句が登録できる
    <Fact>
    Public Sub AfterDeletingTheOnlyHaikuANewOneIsSaved()
        Ui.Run(Sub()
                   FreshDb()
                   AddHaiku(1, "2024-03-01", 0, 0, 0, 0, "一句")
                   Dim f = Open()
                   ClickRow(f, 0)
                   Answers.Enqueue(DialogResult.Yes)
                   ' Deleting the only haiku leaves an empty table and LaNoA at 1. The save that
                   ' follows still works and gets ID 1.
                   Click(f.Button3)
                   Assert.Empty(Texts())
                   Assert.Equal("1", f.LaNoA.Text)
                   Typed(f.TeHizuke, "2024/3/5")
                   f.TeMoji.Text = "新しい句"
                   Click(f.Button1)
                   f.Close()
               End Sub)
        Assert.Equal({"1:新しい句"}, Texts())
    End Sub

    ' 日付が無いときも、データベースに繋がらないときも、知らせて入力を残す
    <Fact>
    Public Sub AnEntryThatCannotBeSavedStaysAndIsReported()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f = Open()
                   f.TeMoji.Text = "日付なし"
                   ' Without a date, the save is refused with a message and the typed text stays
                   ' in the field.
                   Click(f.Button1)
                   Assert.Equal("日付なし", f.TeMoji.Text)
                   Typed(f.TeHizuke, "2024/3/1")
                   ' Points the connection string at a file FreshDb did not create, so the next
                   ' save cannot reach the database. The text again stays and a second message is
                   ' counted.
                   strCon = strCon.Replace("HaDB.mdb", "NoHaDB.mdb")
                   Click(f.Button1)
                   Assert.Equal("日付なし", f.TeMoji.Text)
                   Assert.Equal(2, Said.Count)
                   ' After moStartAA() the same entry saves: the field empties and the table holds
                   ' it as haiku 1.
                   moStartAA()
                   Click(f.Button1)
                   Assert.Equal("", f.TeMoji.Text)
                   f.Close()
               End Sub, 30)
        Assert.Equal({"1:日付なし"}, Texts())
    End Sub

    <Fact>
    Public Sub UnknownIdResetsItsBoxToZeroAndBlanksTheName()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f = Open()
                   Typed(f.TextBox1, "1")
                   Assert.Equal("春", f.LaKisetu.Text)
                   ' An ID with no entry (9) puts 0 back in the box and blanks the name label.
                   Typed(f.TextBox1, "9")
                   Assert.Equal("0", f.TextBox1.Text)
                   Assert.Equal("", f.LaKisetu.Text)
                   ' The fresh database has no entry 2 for the list TextBox3 looks up, so that box
                   ' also returns to 0.
                   Typed(f.TextBox3, "2")
                   Assert.Equal("0", f.TextBox3.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub FilterBoxesLimitTheListAndButton4ClearsThem()
        Ui.Run(Sub()
                   FreshDb()
                   ' The third argument of AddHaiku is the season ID, and the sixth is the value
                   ' TextBox8 filters on. Only 春一 has 1 in both.
                   AddHaiku(1, "2024-03-01", 1, 0, 0, 1, "春一")
                   AddHaiku(2, "2024-06-01", 2, 0, 0, 1, "夏")
                   AddHaiku(3, "2024-03-02", 1, 0, 0, 2, "春二")
                   Dim f = Open()
                   ' The filter boxes sit on Panel4, which stays hidden until GroupBox2 is
                   ' clicked.
                   Assert.False(f.Panel4.Visible)
                   Click(f.GroupBox2)
                   Assert.True(f.Panel4.Visible)
                   ' TextBox5 is set without a LostFocus, yet the filter run by TextBox8's
                   ' LostFocus still reads it, so both conditions apply together.
                   f.TextBox5.Text = "1"
                   Typed(f.TextBox8, "1")
                   Assert.Equal("1", f.LaKusu.Text)
                   Assert.Equal("春一", f.DataGrid1(0, 1))
                   ' Button4 puts all four boxes back to 0 and lists all three haiku again. A
                   ' click on Panel4 then hides the panel.
                   Click(f.Button4)
                   Assert.Equal({"0", "0", "0", "0"}, {f.TextBox5.Text, f.TextBox6.Text, f.TextBox7.Text, f.TextBox8.Text})
                   Assert.Equal("3", f.LaKusu.Text)
                   Click(f.Panel4)
                   Assert.False(f.Panel4.Visible)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub Button5ListsOnlyTheSelectedHaiku()
        Ui.Run(Sub()
                   FreshDb()
                   ' The last argument marks haiku 1 as 選択, and Button5 narrows the list to marked
                   ' haiku.
                   AddHaiku(1, "2024-03-01", 0, 0, 0, 0, "選んだ句", True)
                   AddHaiku(2, "2024-03-02", 0, 0, 0, 0, "他の句")
                   Dim f = Open()
                   Click(f.Button5)
                   Assert.Equal("1", f.LaKusu.Text)
                   Assert.Equal("選んだ句", f.DataGrid1(0, 1))
                   f.Close()
               End Sub)
    End Sub

    ' 上の帯: x は画面の外枠の角から (作者のコードの通り)
    <Fact>
    Public Sub StripOpensTheOtherScreensOrCloses()
        ' Each key is the x offset of the click from the form's left edge, and each value is the
        ' screen expected to open. Nothing means the form closes without opening another screen.
        Dim zones As New Dictionary(Of Integer, Type) From {{100, GetType(Form3)}, {300, GetType(Form14)}, {480, GetType(Form4)}, {650, GetType(Form3)}, {950, Nothing}}
        Ui.Run(Sub()
                   FreshDb()
                   For Each z In zones
                       Dim f = Open()
                       ' The handler reads the pointer's screen position, not the event's
                       ' coordinates. So the cursor itself is moved, and the event carries 0,0. At
                       ' y 20 from the form's top, the pointer is inside the strip.
                       Cursor.Position = New Point(f.Left + z.Key, f.Top + 20)
                       Fire(f.LaBotan, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                       Pump()
                       Assert.True(f.IsDisposed, "zone x " & z.Key)
                       ' Counts the visible screens this program opened, leaving out Form2 itself,
                       ' the hover help window myFoHyo and any form from another assembly.
                       Dim opened = Application.OpenForms.Cast(Of Form).Where(Function(o) TypeOf o IsNot Form2 AndAlso o.Visible AndAlso o IsNot myFoHyo AndAlso o.GetType().Assembly Is GetType(Form2).Assembly).ToList()
                       Assert.Equal(If(z.Value Is Nothing, 0, 1), opened.Count)
                       If z.Value IsNot Nothing Then Assert.IsType(z.Value, opened(0))
                       ' Every screen opened here is closed, so the next zone starts with none.
                       opened.ForEach(Sub(o) o.Close())
                   Next
                   ' 句の編集 (5) と帯の外は、この画面のまま
                   Dim g = Open()
                   Assert.NotNull(g.LaBotan.Image)
                   ' x 800 falls in the edit zone and y 36 lies below the strip; neither closes
                   ' the form.
                   For Each p In {New Point(800, 20), New Point(100, 36)}
                       Cursor.Position = New Point(g.Left + p.X, g.Top + p.Y)
                       Fire(g.LaBotan, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                       Assert.False(g.IsDisposed)
                   Next
                   g.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub HoverHelpOneToNineAndTheHelpSwitch()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f = Open()
                   Assert.False(f.RadioHelp.Checked)
                   ' Order matters: entering the i-th control sets intNo to i + 1. Entering
                   ' Label20 between controls hides the help again.
                   Dim spots As Control() = {f.TeHizuke, f.Panel2, f.TeMoji, f.DataGrid1, f.Button1, f.GroupBox4, f.Button4, f.GroupBox2, f.LaBotan}
                   For i = 0 To 8
                       Fire(spots(i), "MouseEnter")
                       Assert.Equal(i + 1, intNo)
                       Assert.True(myFoHyo.Visible)
                       Fire(f.Label20, "MouseEnter")
                       Assert.False(myFoHyo.Visible)
                   Next
                   Fire(f.TeMoji, "MouseEnter")
                   Assert.Contains("俳句を入力", myFoHyo.LaSetumei.Text)
                   ' Entering the form itself also hides the help.
                   Fire(f, "MouseEnter")
                   Assert.False(myFoHyo.Visible)
                   ' LaHelp toggles RadioHelp and stores the choice as HelpCh in row SeNo 2 of
                   ' TeHelpCh. While HelpCh is 1, hovering shows no help.
                   Click(f.LaHelp)
                   Assert.True(f.RadioHelp.Checked)
                   Assert.Equal(1, Rows("SELECT HelpCh FROM TeHelpCh WHERE SeNo = 2")(0)(0))
                   Fire(f.TeHizuke, "MouseEnter")
                   Assert.False(myFoHyo.Visible)
                   Click(f.LaHelp)
                   Assert.False(f.RadioHelp.Checked)
                   Assert.Equal(0, Rows("SELECT HelpCh FROM TeHelpCh WHERE SeNo = 2")(0)(0))
                   f.Close()
               End Sub)
    End Sub

    ' 評価版 (キィーなし) では、バックアップと復元は押せない
    <Fact>
    Public Sub BackupAndRestoreStayDisabledWithoutAKey()
        Ui.Run(Sub()
                   FreshDb()
                   ' KyCh is set before the form opens, and both buttons are checked right after
                   ' opening.
                   KyCh = 0
                   Dim f = Open()
                   Assert.False(f.Button6.Enabled)
                   Assert.False(f.Button7.Enabled)
                   f.Close()
               End Sub)
    End Sub

End Class
