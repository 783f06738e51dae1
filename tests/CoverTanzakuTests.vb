' The cover editor (Form10) and the tanzaku screen (Form14), opened from Form1's strip as a click
' does, on a fresh test HaDB whose printer is the PDF queue.
Imports System.Reflection
Imports System.Threading

Friend Module CoverHelp
    Private ReadOnly Fl As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Public Function OpenFrom(Of T As Form)(ByVal strip As Func(Of Form1, PictureBox)) As T
        Exec("UPDATE Te文字 SET MyPrinter = 'PDF'")
        Dim f1 As New Form1
        f1.Show()
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        Fire(strip(f1), "MouseDown", e)
        Fire(strip(f1), "MouseUp", e)
        Pump()
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ' Closes what a test opened (Form1 last: its Closing compacts HaDB).
    Public Sub CloseAll()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso Not x Is myFoHyo).OrderBy(Function(x) TypeOf x Is Form1).ToList()
            f.Close()
        Next
        myFoHyo.Visible = False
        DialogHandler = Nothing
    End Sub

    ' Answers Mono's file dialog with a typed name and Open. Mono's thumbnail thread races the dialog
    ' (it holds a lock Open takes while it waits for the UI thread, and redraws items a new listing
    ' has removed): it is told to stop and redraw nothing, and its lock is taken first, once free.
    Public Sub AnswerFile(ByVal dlg As FileDialog, ByVal name As String)
        DialogHandler = Sub(d As Form)
                            Dim v = GetType(FileDialog).GetField("mwfFileView", Fl).GetValue(dlg)
                            Dim tc = v.GetType().GetField("thumbCreator", Fl).GetValue(v)
                            Dim lk As New Object
                            If tc IsNot Nothing Then
                                Dim dt = tc.GetType().GetField("thumbnailDelegate", Fl)
                                dt.SetValue(tc, [Delegate].CreateDelegate(dt.FieldType, GetType(CoverHelp).GetMethod("NoThumb")))
                                tc.GetType().GetField("stopped", Fl).SetValue(tc, True)
                                lk = tc.GetType().GetField("lockobject", Fl).GetValue(tc)
                            End If
                            Do Until Monitor.TryEnter(lk)
                                Application.DoEvents()
                            Loop
                            CType(GetType(FileDialog).GetField("fileNameComboBox", Fl).GetValue(dlg), ComboBox).Text = name
                            CType(GetType(FileDialog).GetField("openSaveButton", Fl).GetValue(dlg), Button).PerformClick()
                            Monitor.Exit(lk)
                        End Sub
    End Sub

    Public Sub NoThumb(ByVal item As Object)
    End Sub

    Public Sub AnswerFont(ByVal dlg As FontDialog, ByVal name As String, ByVal size As String)
        DialogHandler = Sub(d As Form)
                            Dim lf = CType(GetType(FontDialog).GetField("fontListBox", Fl).GetValue(dlg), ListBox)
                            lf.SelectedIndex = lf.FindStringExact(name)
                            Dim sl = CType(GetType(FontDialog).GetField("fontsizeListBox", Fl).GetValue(dlg), ListBox)
                            sl.SelectedIndex = sl.FindStringExact(size)
                            CType(GetType(FontDialog).GetField("okButton", Fl).GetValue(dlg), Button).PerformClick()
                        End Sub
    End Sub

    Public Function Down(ByVal x As Integer, ByVal y As Integer) As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
    End Function

    ' Drags within a control: press at (x1, y1), move to (x2, y2), release.
    Public Sub Drag(ByVal c As Control, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
        Fire(c, "MouseDown", Down(x1, y1))
        Fire(c, "MouseMove", Down(x2, y2))
        Fire(c, "MouseUp", Down(x2, y2))
    End Sub
End Module

Public Class Form10Tests
    Private ReadOnly Photo As String = Application.StartupPath & "\写真\"

    Private Function Open10() As Form10
        Return OpenFrom(Of Form10)(Function(f1) f1.PictureBox5)
    End Function

    <Fact>
    Public Sub LayoutLoadsFromTe表紙()
        Ui.Run(Sub()
                   FreshDb()
                   Exec("UPDATE Te表紙 SET BunSyo = '春の句集', MoNam = 'IPAGothic', MoSiz = 18, BuLft = 100, BuTop = 50, BuWid = 300, SyaPath = '" & Photo & "sample1.png', SyaW = 300 WHERE SeNo = 1")
                   Exec("UPDATE Te表紙 SET BuHigt = 200, SyaPath = '" & Photo & "sample2.png' WHERE SeNo = 4")
                   Dim f = Open10()
                   Assert.Equal("春の句集", f.TextBox1.Text)
                   Assert.Equal("IPAGothic", f.TextBox1.Font.Name)
                   Assert.Equal(18.0F, f.TextBox1.Font.Size)
                   Assert.Equal(New Rectangle(100, 50, 300, f.TextBox1.Height), f.TextBox1.Bounds)
                   Assert.Equal("わたしの句集", f.TextBox2.Text)
                   Assert.Equal("利用者", f.TextBox3.Text)
                   Assert.Equal(New Rectangle(72, 280, 300, 248), f.PictureBox1.Bounds)
                   Assert.Equal(New Size(600, 800), f.PictureBox1.Image.Size)
                   Assert.Equal(Photo & "sample1.png", f.LaImNameA.Text)
                   Assert.Equal(New Rectangle(336, 96, 32, 200), f.Label1.Bounds)
                   Assert.Equal(New Size(800, 600), f.PictureBox2.Image.Size)
                   Assert.Equal(New Rectangle(56, 344, 368, 264), f.PictureBox2.Bounds)
                   Assert.True(f.RadioButton2.Checked)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub TategakiAndYokogakiSwitchLayouts()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f = Open10()
                   f.ComboBox4.SelectedIndex = 4
                   Click(f.Button1)
                   Assert.True(f.RadioButton1.Checked)
                   Assert.False(f.RadioButton2.Checked)
                   Assert.False(f.Panel1.Visible)
                   Assert.True(f.Button5.Visible)
                   ' frames hidden before come back on every switch
                   Assert.Equal(BorderStyle.Fixed3D, f.TextBox1.BorderStyle)
                   Click(f.Button2)
                   Assert.True(f.RadioButton2.Checked)
                   Assert.True(f.Panel1.Visible)
                   Assert.False(f.Button5.Visible)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub FontComboChangesTheTextFonts()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f = Open10()
                   AnswerFont(f.FontDialog1, "IPAGothic", "20")
                   f.ComboBox1.SelectedIndex = 1
                   Assert.Equal("IPAGothic", f.TextBox2.Font.Name)
                   Assert.Equal(20.0F, f.TextBox2.Font.Size)
                   Assert.Equal("IPAMincho", f.TextBox1.Font.Name)
                   AnswerFont(f.FontDialog1, "IPAPGothic", "36")
                   f.ComboBox1.SelectedIndex = 2
                   Assert.Equal("IPAPGothic", f.TextBox3.Font.Name)
                   Assert.Equal(36.0F, f.TextBox3.Font.Size)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub PhotoComboHidesShowsAndTakesASamplePhoto()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f = Open10()
                   f.ComboBox3.SelectedIndex = 0
                   Assert.False(f.PictureBox1.Visible)
                   f.ComboBox3.SelectedIndex = 1
                   Assert.True(f.PictureBox1.Visible)
                   f.ComboBox3.SelectedIndex = 2
                   ' the two samples (600 x 800 and 800 x 600), fitted into their 130 x 130 slots
                   Assert.Equal({"sample1.png", "sample2.png"}, {f.Label7.Text, f.Label8.Text}.Select(Function(x) IO.Path.GetFileName(x)).OrderBy(Function(x) x))
                   For Each p In {f.PictureBox3, f.PictureBox4}
                       Assert.True(p.Visible)
                       Assert.Equal(New Size(130, 98), If(p.Width > p.Height, p.Size, New Size(p.Height, p.Width)))
                   Next
                   Assert.False(f.PictureBox5.Visible)
                   Click(f.PictureBox4)
                   Assert.Same(f.PictureBox4.Image, f.PictureBox1.Image)
                   Assert.Equal(f.Label8.Text, f.LaImNameA.Text)
                   Click(f.Button1)
                   Click(f.PictureBox3)
                   Assert.Same(f.PictureBox3.Image, f.PictureBox2.Image)
                   Assert.Equal(f.Label7.Text, f.LaImNameB.Text)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub PhotoComboTakesAFileAndRefusesOtherFiles()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f = Open10()
                   AnswerFile(f.OpenFileDialog1, Photo & "sample2.png")
                   f.ComboBox3.SelectedIndex = 3
                   Assert.Equal(Photo & "sample2.png", f.LaImNameA.Text)
                   Assert.Equal(New Size(800, 600), f.PictureBox1.Image.Size)
                   AnswerFile(f.OpenFileDialog1, Application.StartupPath & "\HaDB.sql")
                   f.ComboBox3.SelectedIndex = 0
                   f.ComboBox3.SelectedIndex = 3
                   Assert.Equal("有効なイメージファイルを指定してください", Said.Single())
                   Assert.Equal(Photo & "sample2.png", f.LaImNameA.Text)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub FrameComboHidesAndShowsFrames()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f = Open10()
                   f.ComboBox4.SelectedIndex = 1
                   Assert.Equal(BorderStyle.None, f.TextBox2.BorderStyle)
                   Assert.Equal(Color.White, f.TextBox2.BackColor)
                   Assert.Equal(BorderStyle.FixedSingle, f.PictureBox1.BorderStyle)
                   f.ComboBox4.SelectedIndex = 2
                   Assert.Equal(BorderStyle.None, f.PictureBox1.BorderStyle)
                   f.ComboBox4.SelectedIndex = 3
                   Assert.Equal(BorderStyle.None, f.Panel1.BorderStyle)
                   f.ComboBox4.SelectedIndex = 0
                   Assert.Equal(BorderStyle.Fixed3D, f.TextBox2.BorderStyle)
                   Assert.Equal(Color.OldLace, f.TextBox2.BackColor)
                   Assert.Equal(BorderStyle.FixedSingle, f.Panel1.BorderStyle)
                   ' in the vertical layout only its own frames go
                   Click(f.Button1)
                   f.ComboBox4.SelectedIndex = 4
                   Assert.Equal(BorderStyle.None, f.Label3.BorderStyle)
                   Assert.Equal(BorderStyle.None, f.PictureBox2.BorderStyle)
                   Assert.Equal(BorderStyle.Fixed3D, f.TextBox3.BorderStyle)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub LaboSelectsThePartTheMouseMovesOrResizes()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f = Open10()
                   Click(f.Labo1)
                   Assert.True(f.RadioButton3.Checked)
                   Drag(f.TextBox1, 80, 10, 100, 30)
                   Assert.Equal(New Point(180, 116), f.TextBox1.Location)
                   ' the photo frame: a press at the right edge resizes, the middle moves
                   Click(f.Labo4)
                   Assert.False(f.RadioButton3.Checked)
                   Assert.True(f.RadioButton6.Checked)
                   Drag(f.PictureBox1, 340, 124, 300, 124)
                   Assert.Equal(305, f.PictureBox1.Width)
                   Drag(f.PictureBox1, 150, 124, 160, 104)
                   Assert.Equal(New Point(82, 260), f.PictureBox1.Location)
                   ' clicking the selected Labo again frees the mouse
                   Click(f.Labo4)
                   Drag(f.PictureBox1, 150, 124, 200, 200)
                   Assert.Equal(New Point(82, 260), f.PictureBox1.Location)
                   ' vertical labels: a press at the foot resizes the height
                   Click(f.Button1)
                   Click(f.Labo2)
                   Drag(f.Label2, 20, 226, 20, 150)
                   Assert.Equal(155, f.Label2.Height)
                   Drag(f.TextBox2, 100, 10, 150, 10)
                   Assert.Equal(136, f.TextBox2.Left)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveButtonSavesWithHelpOffAndRestoresWithHelpOn()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f = Open10()
                   Click(f.LaHelp)
                   Assert.True(f.RadioHelp.Checked)
                   f.TextBox1.Text = "新しい句集"
                   Click(f.Labo1)
                   Drag(f.TextBox1, 80, 10, 100, 30)
                   f.ComboBox3.SelectedIndex = 2
                   Click(f.PictureBox3)
                   Click(f.Button3)
                   Dim r = Rows("SELECT BunSyo, MoNam, BuLft, BuTop, SyaPath FROM Te表紙 WHERE SeNo = 1").Single()
                   Assert.Equal(New Object() {"新しい句集", "IPAMincho", 180L, 116L, f.Label7.Text}, r)
                   ' with help on, Te表紙 is put back from Te表紙Copy and the page reloaded
                   Click(f.LaHelp)
                   Assert.False(f.RadioHelp.Checked)
                   Click(f.Button3)
                   Assert.Equal(Rows("SELECT * FROM Te表紙Copy ORDER BY SeNo"), Rows("SELECT * FROM Te表紙 ORDER BY SeNo"))
                   Assert.Equal("句集", f.TextBox1.Text)
                   Assert.Equal(160, f.TextBox1.Left)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub HoverHelpShowsTexts41To47UnlessSwitchedOff()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f = Open10()
                   Dim parts As Control() = {f.GroupBox2, f.ComboBox1, f.ComboBox4, f.ComboBox3, f.ComboBox5, f.Panel2, f.GroupBox4}
                   Fire(f.Panel5, "MouseEnter")
                   For i = 0 To 6
                       Fire(parts(i), "MouseEnter")
                       Assert.True(myFoHyo.Visible)
                       Assert.Equal(41 + i, intNo)
                       Assert.Equal(Rows("SELECT Setumei FROM TeHelp WHERE HelpNo = " & (41 + i))(0)(0), myFoHyo.LaSetumei.Text)
                       Fire(f.Panel5, "MouseEnter")
                       Assert.False(myFoHyo.Visible)
                   Next
                   Click(f.LaHelp)
                   Assert.Equal(1L, Rows("SELECT HelpCh FROM TeHelpCh WHERE SeNo = 10")(0)(0))
                   Fire(f.ComboBox5, "MouseEnter")
                   Assert.False(myFoHyo.Visible)
                   Click(f.LaHelp)
                   Assert.Equal(0L, Rows("SELECT HelpCh FROM TeHelpCh WHERE SeNo = 10")(0)(0))
                   CloseAll()
               End Sub)
    End Sub
End Class

Public Class Form14Tests

    Private Function Open14(ByVal count As Integer) As Form14
        For i = 1 To count
            AddHaiku(i, "2024-03-01", 1, 0, 0, 1, "短冊の句" & i, True)
        Next
        AddHaiku(count + 1, "2024-03-01", 1, 0, 0, 1, "選ばない句", False)
        Return OpenFrom(Of Form14)(Function(f1) f1.PictureBox6)
    End Function

    Private Function Page(ByVal f As Form14) As String()
        Return {f.LaKensu.Text, f.LaKasuZ.Text, f.LaKaisu.Text}
    End Function

    <Fact>
    Public Sub SelectedHaikuArePagedFiveToAStripPageAndWrap()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f = Open14(11)
                   Fire(f, "Activated")
                   Assert.Equal({"11", "3", "1"}, Page(f))
                   Assert.True(f.Button2.Enabled And f.Button3.Enabled)
                   Click(f.Button2)
                   Click(f.Button2)
                   Assert.Equal("3", f.LaKaisu.Text)
                   Click(f.Button1)
                   Assert.Equal({"11", "3", "3"}, Page(f))
                   Click(f.Button2)
                   Assert.Equal("1", f.LaKaisu.Text)
                   Click(f.Button3)
                   Assert.Equal("3", f.LaKaisu.Text)
                   Click(f.Button3)
                   Assert.Equal("2", f.LaKaisu.Text)
                   CloseAll()
                   FreshDb()
                   f = Open14(5)
                   Click(f.Button1)
                   Assert.Equal({"5", "1", "1"}, Page(f))
                   Assert.False(f.Button2.Enabled Or f.Button3.Enabled)
                   Assert.Equal("2", f.Label4.Text)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub AuthorSwitchTogglesAndReturnsToPageOne()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f = Open14(7)
                   Click(f.Button1)
                   Click(f.Button2)
                   Assert.True(f.RadioButton1.Checked)
                   Click(f.RadioButton1)
                   Assert.False(f.RadioButton1.Checked)
                   Assert.Equal({"7", "2", "1"}, Page(f))
                   Click(f.RadioButton1)
                   Assert.True(f.RadioButton1.Checked)
                   CloseAll()
               End Sub)
    End Sub

    <Fact>
    Public Sub StripClickTakesAnImageFromTheTanzakuFolder()
        Ui.Run(Sub()
                   FreshDb()
                   Dim f = Open14(3)
                   Dim was = f.PictureBox2.Image
                   AnswerFile(f.OpenFileDialog1, "tanzaku2.png")
                   Click(f.PictureBox2)
                   Assert.Equal(Application.StartupPath & "\Tanzaku\tanzaku2.png", f.LaImNa2.Text)
                   Assert.NotSame(was, f.PictureBox2.Image)
                   AnswerFile(f.OpenFileDialog1, Application.StartupPath & "\HaDB.sql")
                   Click(f.PictureBox5)
                   Assert.Equal("有効なイメージファイルを指定してください", Said.Single())
                   Assert.Equal("", f.LaImNa5.Text)
                   CloseAll()
               End Sub)
    End Sub
End Class
