' The cover editor (Form10) and the tanzaku screen (Form14), opened from Form1's strip.
Imports System.Reflection
Imports System.Threading
Imports System.Text.RegularExpressions

''' <summary>
''' Shared helpers for the Form10 and Form14 tests. Test opens a screen through Form1 on a fresh
''' database and closes everything afterwards. AnswerFile and NoThumb answer the file dialog. Down
''' and Drag build mouse gestures that are fired straight at controls.
''' </summary>
Friend Module CoverHelp
    ''' <summary>
    ''' Selects private instance fields, so reflection can reach the thumbnail creator's delegate
    ''' and its stopped flag.
    ''' </summary>
    Private ReadOnly Fl As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ' body gets T opened from Form1's strip on a fresh HaDB (printer PDF, sql run first); the forms are
    ' closed after it (Form1 last: its Closing compacts HaDB).
    Public Sub Test(Of T As Form)(ByVal strip As Func(Of Form1, PictureBox), ByVal body As Action(Of T), Optional ByVal sql As String = "SELECT 0")
        Ui.Run(Sub()
            FreshDb()
            ' The printer is set before the caller's sql runs, so a caller's statements can still
            ' change Te文字 or add rows before Form1 reads them.
            Exec("UPDATE Te文字 SET MyPrinter = 'PDF'")
            Exec(sql)
            Dim f1 As New Form1
            f1.Show()
            ' A real click's press and release are both sent at (5, 5), inside the strip picture.
            ' Pump then lets the opened screen finish loading before body looks it up.
            Fire(strip(f1), "MouseDown", Down(5, 5))
            Fire(strip(f1), "MouseUp", Down(5, 5))
            Pump()
            ' Last takes the newest T in Application.OpenForms.
            body(Application.OpenForms.OfType(Of T)().Last())
            ' ToList snapshots the forms, because each Close changes OpenForms during the loop.
            ' Sorting on False before True puts Form1 at the end, so its compacting Closing runs
            ' after the other screens are gone. The help popup myFoHyo is left out of this loop.
            For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso x IsNot myFoHyo).OrderBy(Function(x) TypeOf x Is Form1).ToList()
                f.Close()
            Next
            ' myFoHyo stays open but hidden, and DialogHandler is cleared, so a reply set up by
            ' AnswerFile cannot answer a dialog in a later test.
            myFoHyo.Visible = False
            DialogHandler = Nothing
        End Sub)
    End Sub

    ' Types name in Mono's file dialog and presses Open. Mono's thumbnail thread, which holds a lock Open
    ' takes while it waits for the UI thread, is first told to stop and redraw nothing. A dialog given no
    ' folder starts beside the tests: Mono's would start at its last folder or ~/Desktop, and refuse
    ' Open with a message when that folder is missing.
    Public Sub AnswerFile(ByVal dlg As FileDialog, ByVal name As String)
        If dlg.InitialDirectory = "" Then dlg.InitialDirectory = Application.StartupPath
        ' The handler ignores the form it is given and works only on dlg's internal fields, looked
        ' up by name.
        DialogHandler = Sub(d As Form)
            Dim tc = Field(Of Object)(Field(Of Object)(dlg, "mwfFileView"), "thumbCreator")
            Dim lk As New Object
            ' With no thumbnail creator, lk stays a fresh object nobody holds, so the TryEnter
            ' below succeeds at once.
            If tc IsNot Nothing Then
                Dim dt = tc.GetType().GetField("thumbnailDelegate", Fl)
                ' Swapping the delegate for NoThumb makes any pending thumbnail call do nothing,
                ' and stopped tells the thread to end.
                dt.SetValue(tc, [Delegate].CreateDelegate(dt.FieldType, GetType(CoverHelp).GetMethod("NoThumb")))
                tc.GetType().GetField("stopped", Fl).SetValue(tc, True)
                lk = Field(Of Object)(tc, "lockobject")
            End If
            ' The loop waits for the thumbnail thread to let go of its lock. DoEvents keeps the UI
            ' thread serving the calls that thread is waiting on, so it can finish. Holding the
            ' lock through the click keeps the thread out while Open runs.
            Do Until Monitor.TryEnter(lk)
                Application.DoEvents()
            Loop
            Field(Of ComboBox)(dlg, "fileNameComboBox").Text = name
            Field(Of Button)(dlg, "openSaveButton").PerformClick()
            Monitor.Exit(lk)
        End Sub
    End Sub

    ''' <summary>
    ''' GetMethod without binding flags only finds public methods, so this must stay Public. Its
    ''' single Object parameter has to fit thumbnailDelegate's type, or CreateDelegate throws.
    ''' </summary>
    Public Sub NoThumb(ByVal item As Object)
    End Sub



    ''' <summary>
    ''' Left button, one click, no wheel delta. The same arguments are used for moves as for
    ''' presses.
    ''' </summary>
    Private Function Down(ByVal x As Integer, ByVal y As Integer) As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
    End Function

    ' Press at (x1, y1), move to (x2, y2), release.
    Public Sub Drag(ByVal c As Control, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
        ' There are no in-between moves: the handlers see one jump from (x1, y1) to (x2, y2).
        Fire(c, "MouseDown", Down(x1, y1))
        Fire(c, "MouseMove", Down(x2, y2))
        Fire(c, "MouseUp", Down(x2, y2))
    End Sub
End Module

Public Class Form10Tests
    ''' <summary>
    ''' Joined with backslashes, the form in which paths are kept in Te表紙 and shown in the labels.
    ''' </summary>
    Private ReadOnly Photo As String = Application.StartupPath & "\写真\"

    Private Sub Test10(ByVal test As Action(Of Form10), Optional ByVal sql As String = "SELECT 0")
        ' Form10 is opened from Form1's PictureBox5.
        CoverHelp.Test(Of Form10)(Function(f1) f1.PictureBox5, test, sql)
    End Sub

    <Fact>
    Public Sub LayoutLoadsFromTe表紙()
        Test10(Sub(f)
            ' BuLft 100 and BuTop 50 from row 1 place TextBox1. The row sets no height, so the
            ' expected height is the box's own.
            Assert.Equal(New Object() {"春の句集", "IPAGothic", 18.0F, New Rectangle(100, 50, 300, f.TextBox1.Height)}, {f.TextBox1.Text, f.TextBox1.Font.Name, f.TextBox1.Font.Size, f.TextBox1.Bounds})
            ' The photo's width 300 comes from SyaW. sample1 is loaded at its own 600 x 800.
            Assert.Equal(New Object() {New Rectangle(72, 280, 300, 248), New Size(600, 800), Photo & "sample1.png"}, {f.PictureBox1.Bounds, f.PictureBox1.Image.Size, f.LaImNameA.Text})
            ' Row 4's BuHigt 200 becomes Label1's height, and its SyaPath loads sample2 (800 x
            ' 600) into PictureBox2.
            Assert.Equal(New Object() {New Rectangle(336, 96, 32, 200), New Size(800, 600)}, {f.Label1.Bounds, f.PictureBox2.Image.Size})
        End Sub, "UPDATE Te表紙 SET BunSyo = '春の句集', MoNam = 'IPAGothic', MoSiz = 18, BuLft = 100, BuTop = 50, BuWid = 300, SyaPath = '" & Photo & "sample1.png', SyaW = 300 WHERE SeNo = 1;" &
            "UPDATE Te表紙 SET BuHigt = 200, SyaPath = '" & Photo & "sample2.png' WHERE SeNo = 4")
    End Sub

    <Fact>
    Public Sub TategakiAndYokogakiSwitchLayouts()
        Test10(Sub(f)
            Dim shown = Function() {f.RadioButton1.Checked, f.RadioButton2.Checked, f.Panel1.Visible, f.Button5.Visible}
            ' The frame combo is changed before the layout switch so the Fixed3D check after
            ' Button1 has something to undo.
            f.ComboBox4.SelectedIndex = 4
            Click(f.Button1)
            ' Button1 gives the vertical layout: RadioButton1 on, Panel1 hidden, Button5 shown.
            ' Button2 turns all four back.
            Assert.Equal({True, False, False, True}, shown())
            ' frames hidden before come back on every switch
            Assert.Equal(BorderStyle.Fixed3D, f.TextBox1.BorderStyle)
            Click(f.Button2)
            Assert.Equal({False, True, True, False}, shown())
        End Sub)
    End Sub

    <Fact>
    Public Sub FontComboChangesTheTextFonts()
        Test10(Sub(f)
            ' The reply must be in place before the index changes, because choosing index 1 opens
            ' FontDialog1 for TextBox2, and index 2 opens it for TextBox3.
            AnswerFont(f.FontDialog1, "IPAGothic", "20")
            f.ComboBox1.SelectedIndex = 1
            Assert.Equal(New Object() {"IPAGothic", 20.0F}, {f.TextBox2.Font.Name, f.TextBox2.Font.Size})
            AnswerFont(f.FontDialog1, "IPAPGothic", "36")
            f.ComboBox1.SelectedIndex = 2
            Assert.Equal(New Object() {"IPAPGothic", 36.0F}, {f.TextBox3.Font.Name, f.TextBox3.Font.Size})
        End Sub)
    End Sub

    <Fact>
    Public Sub PhotoComboHidesShowsShowsSamplesAndTakesAFile()
        Test10(Sub(f)
            ' Index 0 hides photo A, 1 shows it, 2 lists the sample photos, and 3 opens
            ' OpenFileDialog1 for photo B.
            f.ComboBox3.SelectedIndex = 0
            Assert.False(f.PictureBox1.Visible)
            f.ComboBox3.SelectedIndex = 1
            Assert.True(f.PictureBox1.Visible)
            f.ComboBox3.SelectedIndex = 2
            ' the samples (600 x 800, 800 x 600) fitted into 130 x 130
            Assert.Equal({"sample1.png", "sample2.png"}, {f.Label7.Text, f.Label8.Text}.Select(Function(x) IO.Path.GetFileName(x)).OrderBy(Function(x) x))
            ' For 800 x 600 the scale is 130 / 800, giving 130 x 97.5, kept as 98. The portrait
            ' sample gives 98 x 130, so each size is turned landscape before comparing.
            Assert.All({f.PictureBox3, f.PictureBox4}, Sub(p) Assert.Equal(New Size(130, 98), If(p.Width > p.Height, p.Size, New Size(p.Height, p.Width))))
            Click(f.PictureBox4)
            ' Clicking a sample puts the same Image object into photo A and its path into
            ' LaImNameA.
            Assert.Same(f.PictureBox4.Image, f.PictureBox1.Image)
            Assert.Equal(f.Label8.Text, f.LaImNameA.Text)
            ' The reply is registered before index 3 opens the dialog. The chosen file fills
            ' LaImNameB and PictureBox2.
            AnswerFile(f.OpenFileDialog1, Photo & "sample2.png")
            Click(f.Button1)
            f.ComboBox3.SelectedIndex = 3
            Assert.Equal(Photo & "sample2.png", f.LaImNameB.Text)
            Assert.Equal(New Size(800, 600), f.PictureBox2.Image.Size)
            AnswerFile(f.OpenFileDialog1, Application.StartupPath & "\HaDB.sql")
            ' Going through 0 makes the second 3 a real change, so the dialog opens again. The
            ' file is not an image, so the form shows one message and keeps the earlier path.
            f.ComboBox3.SelectedIndex = 0
            f.ComboBox3.SelectedIndex = 3
            Assert.Equal("有効なイメージファイルを指定してください", Said.Single())
            Assert.Equal(Photo & "sample2.png", f.LaImNameB.Text)
            ' two landscape photos, shown twice: each box fits its own slot, the second time too
            Dim keep = moPath
            ' moPath points at a temporary folder holding two landscape copies, so index 2 lists
            ' a.png and b.png.
            moPath = IO.Path.GetTempPath() & "haikuPK"
            IO.Directory.CreateDirectory(moPath & "/写真")
            For Each n In {"/写真/a.png", "/写真/b.png"}
                IO.File.Copy(Photo & "sample2.png", moPath & n, True)
            Next
            ' The listing runs twice to show that the second round sizes each box from its slot,
            ' not from the size left by the first. keep restores moPath afterwards.
            For i = 1 To 2
                f.ComboBox3.SelectedIndex = 1
                f.ComboBox3.SelectedIndex = 2
                Assert.Equal({New Rectangle(20, 48, 130, 98), New Rectangle(20, 316, 130, 98)}, {f.PictureBox3.Bounds, f.PictureBox4.Bounds})
            Next
            moPath = keep
        End Sub)
    End Sub

    <Fact>
    Public Sub FrameComboHidesAndShowsFrames()
        Test10(Sub(f)
            Dim frames = Function() {f.TextBox2.BorderStyle, f.PictureBox1.BorderStyle, f.Panel1.BorderStyle}
            f.ComboBox4.SelectedIndex = 1
            Assert.Equal({BorderStyle.None, BorderStyle.FixedSingle, BorderStyle.FixedSingle}, frames())
            Assert.Equal(Color.White, f.TextBox2.BackColor)
            f.ComboBox4.SelectedIndex = 2
            f.ComboBox4.SelectedIndex = 3
            Assert.Equal({BorderStyle.None, BorderStyle.None, BorderStyle.None}, frames())
            f.ComboBox4.SelectedIndex = 0
            Assert.Equal({BorderStyle.Fixed3D, BorderStyle.FixedSingle, BorderStyle.FixedSingle}, frames())
            ' in the vertical layout only its own frames go
            Click(f.Button1)
            f.ComboBox4.SelectedIndex = 4
            Assert.Equal({BorderStyle.None, BorderStyle.None, BorderStyle.Fixed3D}, {f.Label3.BorderStyle, f.PictureBox2.BorderStyle, f.TextBox3.BorderStyle})
        End Sub)
    End Sub

    <Fact>
    Public Sub LaboSelectsThePartTheMouseMovesOrResizes()
        Test10(Sub(f)
            ' Labo1 selects text A, so a drag moves TextBox1 by the press-to-release difference
            ' (20, 20): from 160, 96 to 180, 116.
            Click(f.Labo1)
            Drag(f.TextBox1, 80, 10, 100, 30)
            Assert.Equal(New Point(180, 116), f.TextBox1.Location)
            ' the photo: a press at the right edge resizes, in the middle moves
            Click(f.Labo4)
            ' Selecting the photo checks RadioButton6 in place of RadioButton3.
            Assert.Equal({False, True}, {f.RadioButton3.Checked, f.RadioButton6.Checked})
            ' The edge press drags 40 pixels left and narrows the box to 305. The middle press
            ' then moves it by (10, -20), from 72, 280 to 82, 260.
            Drag(f.PictureBox1, 340, 124, 300, 124)
            Drag(f.PictureBox1, 150, 124, 160, 104)
            Assert.Equal(New Rectangle(82, 260, 305, 248), f.PictureBox1.Bounds)
            ' clicking the selected Labo again frees the mouse
            Click(f.Labo4)
            Drag(f.PictureBox1, 150, 124, 200, 200)
            ' With nothing selected, the 50, 76 drag leaves the photo where it was.
            Assert.Equal(New Point(82, 260), f.PictureBox1.Location)
            ' vertical labels: a press at the foot resizes the height
            Click(f.Button1)
            Click(f.Labo2)
            ' The press at y 226 is near Label2's foot. Moving up to 150 changes the height, which
            ' ends at 155.
            Drag(f.Label2, 20, 226, 20, 150)
            Assert.Equal(155, f.Label2.Height)
        End Sub)
    End Sub

    <Fact>
    Public Sub SaveButtonSavesWithHelpOffAndRestoresWithHelpOn()
        Test10(Sub(f)
            ' LaHelp toggles RadioHelp. With it checked, Button3 writes the page's edits into row
            ' 1 of Te表紙.
            Click(f.LaHelp)
            Assert.True(f.RadioHelp.Checked)
            f.TextBox1.Text = "新しい句集"
            Click(f.Labo1)
            Drag(f.TextBox1, 80, 10, 100, 30)
            f.ComboBox3.SelectedIndex = 2
            Click(f.PictureBox3)
            Click(f.Button3)
            ' BuLft and BuTop are the dragged 180, 116. SyaPath is the sample clicked, whose path
            ' Label7 shows. MoNam is the untouched font.
            Assert.Equal(New Object() {"新しい句集", "IPAMincho", 180L, 116L, f.Label7.Text}, Rows("SELECT BunSyo, MoNam, BuLft, BuTop, SyaPath FROM Te表紙 WHERE SeNo = 1").Single())
            ' with help on, Te表紙 is put back from Te表紙Copy and the page reloaded
            Click(f.LaHelp)
            Assert.False(f.RadioHelp.Checked)
            ' With help on, Te表紙 is restored from Te表紙Copy and reloaded, bringing back "句集" at
            ' Left 160.
            Click(f.Button3)
            Assert.Equal(Rows("SELECT * FROM Te表紙Copy ORDER BY SeNo"), Rows("SELECT * FROM Te表紙 ORDER BY SeNo"))
            Assert.Equal(New Object() {"句集", 160}, {f.TextBox1.Text, f.TextBox1.Left})
        End Sub)
    End Sub

    <Fact>
    Public Sub HoverHelpShowsTexts41To47UnlessSwitchedOff()
        Test10(Sub(f)
            ' These are in HelpNo order: part i shows text 41 + i. Entering Panel5 between parts
            ' hides the popup again.
            Dim parts As Control() = {f.GroupBox2, f.ComboBox1, f.ComboBox4, f.ComboBox3, f.ComboBox5, f.Panel2, f.GroupBox4}
            Fire(f.Panel5, "MouseEnter")
            For i = 0 To 6
                Fire(parts(i), "MouseEnter")
                Assert.Equal(Rows("SELECT Setumei FROM TeHelp WHERE HelpNo = " & (41 + i))(0)(0), myFoHyo.LaSetumei.Text)
                Fire(f.Panel5, "MouseEnter")
                Assert.False(myFoHyo.Visible)
            Next
            Click(f.LaHelp)
            ' With help switched off, hovering shows nothing, and the switch is stored as 1 in
            ' TeHelpCh row 10.
            Fire(f.ComboBox5, "MouseEnter")
            Assert.False(myFoHyo.Visible)
            Assert.Equal(1L, Rows("SELECT HelpCh FROM TeHelpCh WHERE SeNo = 10")(0)(0))
        End Sub)
    End Sub

    ' The printed cover (portrait, 72 dpi) holds text A's LightYellow box, 160 x 28 pixels at 0.72 pt a
    ' pixel, with dark text in it.
    Private Function PrintedCover(ByVal pdf As String) As Boolean
        ' -singlefile renders only the first page, to /tmp/t8cover.png.
        Tool("pdftoppm", "-r 72 -singlefile -png """ & pdf & """ /tmp/t8cover")
        Using st As New IO.FileStream("/tmp/t8cover.png", IO.FileMode.Open), pg As New Bitmap(st)
            Dim all = (From y In Enumerable.Range(0, pg.Height) From x In Enumerable.Range(0, pg.Width) Select New With {x, y, .c = pg.GetPixel(x, y)}).ToList()
            ' Color.LightYellow is 255, 255, 224, which these bounds pick out. DefaultIfEmpty
            ' keeps Min and Max from throwing when there is no such pixel. The one-pixel rectangle
            ' left then fails the size check.
            Dim box = all.Where(Function(p) p.c.R > 245 And p.c.G > 245 And p.c.B > 210 And p.c.B < 235).DefaultIfEmpty(all(0))
            Dim r = Rectangle.FromLTRB(box.Min(Function(p) p.x), box.Min(Function(p) p.y), box.Max(Function(p) p.x), box.Max(Function(p) p.y))
            ' 160 x 28 at 0.72 comes to about 115 x 20. The ±6 bounds around 112 and 17 allow for
            ' the box's edges. More than 20 pixels darker than 0.3 inside the box show that text
            ' was printed.
            Return pg.Height > pg.Width And Math.Abs(r.Width - 112) < 6 And Math.Abs(r.Height - 17) < 6 And all.Where(Function(p) r.Contains(p.x, p.y) And p.c.GetBrightness() < 0.3).Count() > 20
        End Using
    End Function

    <Fact>
    Public Sub PrintCapturesThePageAndForm11PrintsIt()
        ' Lists the PDFs already present, so NewPdf can tell which file this test makes.
        Dim before = PdfFiles()
        Test10(Sub(f)
            ' with help on, the hint over the print buttons must go before the capture
            Fire(f.Panel2, "MouseEnter")
            ' With help on, the first press only warns. The second press, after the repaint,
            ' captures the page.
            Click(f.PrintButton)
            Assert.Contains("印刷は、説明を非表示にして下さい", Said.Single())
            Pump() ' the page is repainted where the message was
            Click(f.PrintButton)
            ' moSW 2 marks a cover print. The pixel checked lies 4 pixels inside text A's box in
            ' memoryImage.
            Assert.Equal(2, moSW)
            ' the capture starts 2 pixels before Panel1: text A's box is at 163, 99
            Assert.Equal(Color.LightYellow.ToArgb(), memoryImage.GetPixel(167, 103).ToArgb())
            Application.OpenForms.OfType(Of Form11).Single().Close()
            ' ComboBox5 index 1 makes the next print set moSW to 3. Pump(500) lets Form11 settle
            ' before its PrintButton writes the PDF.
            f.ComboBox5.SelectedIndex = 1
            Click(f.PrintButton)
            Assert.Equal(3, moSW)
            Pump(500)
            Click(Application.OpenForms.OfType(Of Form11).Single().PrintButton)
        End Sub)
        ' The new PDF must satisfy PrintedCover.
        NewPdf(before, AddressOf PrintedCover)
    End Sub
End Class

Public Class Form14Tests

    ' count selected haiku and one not
    Private Sub Test14(ByVal count As Integer, ByVal test As Action(Of Form14), Optional ByVal sql As String = "SELECT 0")
        ' For count 3: rows 1 to 3 are 短冊の句1..3 by 人1..3 with 選択 1, and row 4 is 選ばない句 with 選択 0.
        ' Each insert starts with ";" so it follows the caller's sql.
        For i = 1 To count + 1
            sql &= String.Format(";INSERT INTO Te俳句 (俳句ID, 作者, 俳句, 選択) VALUES ({0}, '人{0}', '{1}', {2})", i, If(i > count, "選ばない句", "短冊の句" & i), If(i > count, 0, 1))
        Next
        CoverHelp.Test(Of Form14)(Function(f1) f1.PictureBox6, test, sql)
    End Sub

    Private Function Page(ByVal f As Form14) As String()
        ' Shows the count, the page total and the current page, in that order.
        Return {f.LaKensu.Text, f.LaKasuZ.Text, f.LaKaisu.Text}
    End Function

    <Fact>
    Public Sub SelectedHaikuArePagedFiveToAStripPageAndWrap()
        Test14(11, Sub(f)
            Fire(f, "Activated")
            ' 11 selected at five a page gives 3 pages.
            Assert.Equal({"11", "3", "1"}, Page(f))
            Assert.True(f.Button2.Enabled And f.Button3.Enabled)
            Click(f.Button2)
            Click(f.Button2)
            ' Two Button2 presses take page 1 to 3, and Button1 keeps it there.
            Click(f.Button1)
            Assert.Equal({"11", "3", "3"}, Page(f))
            ' Button2 from 3 wraps to 1, Button3 from 1 wraps to 3, and Button3 again gives 2.
            For Each b In {"1", "3", "2"}
                Click(If(b = "1", f.Button2, f.Button3))
                Assert.Equal(b, f.LaKaisu.Text)
            Next
        End Sub)
        Test14(5, Sub(f)
            Click(f.Button1)
            Assert.Equal({"5", "1", "1"}, Page(f))
            ' Five haiku fit on one page, so both paging buttons are disabled.
            Assert.False(f.Button2.Enabled Or f.Button3.Enabled)
            Assert.Equal("2", f.Label4.Text)
        End Sub)
    End Sub

    <Fact>
    Public Sub AuthorSwitchTogglesAndReturnsToPageOne()
        Test14(7, Sub(f)
            Click(f.Button1)
            Click(f.Button2)
            Assert.True(f.RadioButton1.Checked)
            ' Switching authors off returns to page 1 of 2, since 7 haiku make two pages.
            WinClick(f.RadioButton1)
            Assert.False(f.RadioButton1.Checked)
            Assert.Equal({"7", "2", "1"}, Page(f))
            WinClick(f.RadioButton1)
            Assert.True(f.RadioButton1.Checked)
        End Sub)
    End Sub

    <Fact>
    Public Sub StripsShowTeMemoImagesAndAClickTakesOneFromTheTanzakuFolder()
        ' a strip image kept under a path joined with a backslash, as the dialog gives them
        Dim kept = IO.Path.GetTempPath() & "t8\strip.png"
        IO.Directory.CreateDirectory(IO.Path.GetTempPath() & "t8")
        Using b As New Bitmap(86, 514)
            ' The one red pixel tells this strip apart from tanzaku2.png, which is white there.
            b.SetPixel(40, 200, Color.Red)
            b.Save(kept.Replace("\", "/"), Imaging.ImageFormat.Png)
        End Using
        Test14(3, Sub(f)
            Assert.Equal(Color.Red.ToArgb(), CType(f.PictureBox3.Image, Bitmap).GetPixel(40, 200).ToArgb())
            Assert.Equal(kept, f.LaImNa3.Text)
            ' A bare name is enough because the dialog already starts in the Tanzaku folder, as
            ' the stored path shows.
            AnswerFile(f.OpenFileDialog1, "tanzaku2.png")
            Click(f.PictureBox3)
            Assert.Equal(Application.StartupPath & "\Tanzaku\tanzaku2.png", f.LaImNa3.Text)
            Assert.Equal(Color.White.ToArgb(), CType(f.PictureBox3.Image, Bitmap).GetPixel(40, 200).ToArgb())
            ' A file that is not an image gives the message and leaves strip 5 empty.
            AnswerFile(f.OpenFileDialog1, Application.StartupPath & "\HaDB.sql")
            Click(f.PictureBox5)
            Assert.Equal("有効なイメージファイルを指定してください", Said.Single())
            Assert.Equal("", f.LaImNa5.Text)
        End Sub, "UPDATE TeMemo SET ImNam = '" & kept & "' WHERE SeNo = 3")
    End Sub

    <Fact>
    Public Sub PrintKeepsTheStripsInTeMemoAndForm11PrintsTheSelectedHaiku()
        Dim before = PdfFiles()
        Test14(7, Sub(f)
            Click(f.Button1)
            AnswerFile(f.OpenFileDialog1, "tanzaku1.png")
            Click(f.PictureBox1)
            ' A single space is the no-printer value Form1 starts with, so the print is refused
            ' with a message.
            moPrinter = " "
            Click(f.PrintButton)
            Assert.Contains("基本登録で プリンターを指定して下さい", Said.Single())
            moPrinter = "PDF"
            Click(f.PrintButton)
            ' Only strip 1 was given an image, and printing keeps each strip's path in its TeMemo
            ' row.
            Assert.Equal({Application.StartupPath & "\Tanzaku\tanzaku1.png", "", "", "", ""}, Rows("SELECT ImNam FROM TeMemo ORDER BY SeNo").Select(Function(r) r(0)))
            Assert.Equal({4, 2, 1, 28, 20}, {CInt(moSW), CInt(moP), intNo, intHo, intBa})
            Dim f11 = Application.OpenForms.OfType(Of Form11).Single()
            Pump(500)
            ' the pointer passes over Form1 (help on) and Form10 before 印刷: Form11 keeps what it opened with
            Fire(Application.OpenForms.OfType(Of Form1).Single().PictureBox1, "MouseEnter")
            ' The hover changes intNo. The globals are then overwritten too, so a correct PDF can
            ' only come from the values Form11 took when it opened.
            Assert.Equal(102, intNo)
            intHo = 430 : intBa = 100 : moP = 0
            Click(f11.PrintButton)
            f11.Close()
            ' With authors switched off, printing sets intNo to 0.
            WinClick(f.RadioButton1)
            Click(f.PrintButton)
            Assert.Equal(0, intNo)
        End Sub)
        ' Whitespace is removed so the page text can be compared as one string. NewPdf picks the
        ' new PDF that contains 短冊.
        Dim text = Function(p As String) Regex.Replace(Tool("pdftotext", "-raw """ & p & """ -"), "\s", "")
        Dim pdf = NewPdf(before, Function(p) text(p).Contains("短冊"))
        ' Seven haiku, each followed by its author, on two pages.
        Assert.Equal(String.Concat(Enumerable.Range(1, 7).Select(Function(i) "短冊の句" & i & "人" & i)), text(pdf))
        Assert.Matches("Pages:\s+2\s", Tool("pdfinfo", """" & pdf & """"))
    End Sub
End Class
