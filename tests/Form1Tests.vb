''' <summary>
''' Tests the main menu Form1 on a fresh database: its start-up state, hover help read from TeHelp,
''' and the help switch kept in TeHelpCh. They also cover the picture boxes that open the other
''' screens, the compaction run when the form closes, and the refused key. OpenMenu resets the
''' database, puts the pointer at 1, 1, shows the form and pumps for 300 ms. Each test runs inside
''' Ui.Run. The closing tests check the file and the database after Ui.Run returns.
''' </summary>
Public Class Form1Tests

    Private Function OpenMenu() As Form1
        FreshDb()
        Cursor.Position = New Point(1, 1)
        Dim f As New Form1
        f.Show()
        Pump(300)
        Return f
    End Function

    <Fact>
    Public Sub StartsInEvaluationModeWithTitleUserAndNoPrinter()
        Ui.Run(Sub()
                   Dim f = OpenMenu()
                   Assert.Equal("わたしの句集", f.Label1.Text)
                   Assert.Equal("利用者", f.Label2.Text)
                   ' A single space is the no-printer value.
                   Assert.Equal(" ", moPrinter)
                   Assert.Equal(0, KyCh)
                   Assert.Equal(0, moFo)
                   Assert.True(f.LaSiraseA.Visible)
                   Assert.True(f.TextBoxKy.Visible)
                   Assert.Empty(Said)
                   f.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub HoverHelpShowsTheTextOfEachPicture()
        Ui.Run(Sub()
                   Dim f = OpenMenu()
                   Assert.True(myFoHyo.Visible)
                   Assert.Equal(Rows("SELECT Setumei FROM TeHelp WHERE HelpNo = 101")(0)(0), myFoHyo.LaSetumei.Text)
                   Fire(f.PictureBox2, "MouseEnter")
                   Pump()
                   ' Hovering PictureBox2 sets intNo to 103 and shows that help text. PictureBox6
                   ' shows text 107.
                   Assert.Equal(103, intNo)
                   Assert.Equal(Rows("SELECT Setumei FROM TeHelp WHERE HelpNo = 103")(0)(0), myFoHyo.LaSetumei.Text)
                   Fire(f.PictureBox6, "MouseEnter")
                   Pump()
                   Assert.Equal(Rows("SELECT Setumei FROM TeHelp WHERE HelpNo = 107")(0)(0), myFoHyo.LaSetumei.Text)
                   f.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpSwitchIsKeptInTeHelpCh()
        Ui.Run(Sub()
                   Dim f = OpenMenu()
                   Click(f.LaHelp)
                   Assert.True(f.RadioHelp.Checked)
                   Assert.False(myFoHyo.Visible)
                   ' The switch is saved as 1 in row 1, and the second Form1 reads it back as
                   ' checked.
                   Assert.Equal(1L, Rows("SELECT HelpCh FROM TeHelpCh WHERE SeNo = 1")(0)(0))
                   Fire(f.PictureBox3, "MouseEnter")
                   Assert.False(myFoHyo.Visible)
                   f.Dispose()
                   Dim g = New Form1
                   g.Show()
                   Pump()
                   Assert.True(g.RadioHelp.Checked)
                   Click(g.LaHelp)
                   Assert.False(g.RadioHelp.Checked)
                   Assert.Equal(0L, Rows("SELECT HelpCh FROM TeHelpCh WHERE SeNo = 1")(0)(0))
                   g.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub PictureBoxesOpenTheirScreens()
        Ui.Run(Sub()
                   Dim f = OpenMenu()
                   Dim pics = {f.PictureBox1, f.PictureBox2, f.PictureBox3, f.PictureBox4, f.PictureBox5, f.PictureBox6}
                   Dim names = {"Form3", "Form2", "Form4", "Form7", "Form10", "Form14"}
                   For i As Integer = 0 To 5
                       ' MouseUp alone opens each screen. Pics and names pair up by index.
                       Fire(pics(i), "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                       Pump(100)
                       Dim opened = Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = names(i)).ToList()
                       Assert.Single(opened)
                       opened(0).Dispose()
                   Next
                   f.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub ClosingCompactsTheDatabase()
        Dim path As String = IO.Path.Combine(Application.StartupPath, "HaDB.mdb")
        Dim before As Long
        Ui.Run(Sub()
                   Dim f = OpenMenu()
                   ' Writes about 800 KB of random hex, then drops it, leaving free pages that
                   ' only compaction gives back.
                   Exec("CREATE TABLE TeTmp (x TEXT); WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 2000) INSERT INTO TeTmp SELECT hex(randomblob(200)) FROM n; DROP TABLE TeTmp;")
                   before = New IO.FileInfo(path).Length
                   ' PictureBox7 closes Form1, whose closing compacts HaDB. Afterwards the file is
                   ' smaller, NewHaDB.mdb is gone and Te季節 keeps its 5 rows.
                   Fire(f.PictureBox7, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                   Pump()
               End Sub)
        Assert.Empty(Said)
        Assert.True(New IO.FileInfo(path).Length < before)
        Assert.False(IO.File.Exists(IO.Path.Combine(Application.StartupPath, "NewHaDB.mdb")))
        Assert.Equal(5, Rows("SELECT * FROM Te季節").Count)
    End Sub

    <Fact>
    Public Sub CompactingRefusesALeftoverNewHaDB()
        Ui.Run(Sub()
                   Dim f = OpenMenu()
                   ' A leftover NewHaDB.mdb makes the compaction refuse with one message. The
                   ' leftover file and the data stay as they were.
                   IO.File.WriteAllText(IO.Path.Combine(Application.StartupPath, "NewHaDB.mdb"), "old")
                   f.Close()
                   Pump()
                   Assert.Single(Said)
               End Sub)
        Assert.Equal("old", IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "NewHaDB.mdb")))
        Assert.Equal(5, Rows("SELECT * FROM Te季節").Count)
    End Sub

    <Fact>
    Public Sub WrongKeyIsRefusedAndNothingStored()
        Ui.Run(Sub()
                   Dim f = OpenMenu()
                   ' A wrong key with Enter gives the message, leaves KyCh at 0 and keeps the key
                   ' box shown. No registry key is created.
                   f.TextBoxKy.Text = "HAIKU-0000"
                   Fire(f.TextBoxKy, "KeyDown", New KeyEventArgs(Keys.Enter))
                   Assert.Contains("キィーワードがちがいます", Said.Single())
                   Assert.Equal(0, KyCh)
                   Assert.True(f.TextBoxKy.Visible)
                   f.Dispose()
               End Sub)
        Assert.Null(Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\HAoksv\app settings"))
    End Sub

End Class
