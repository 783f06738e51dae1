' Edits a cover layout in one of two arrangements, stores it in the Te表紙 table and prints it.
' RadioButton2 selects the text box arrangement (TextBox1–3, PictureBox1, Panel1) and RadioButton1
' the label arrangement (Label1–3, PictureBox2, Panel3). In the label arrangement the text box
' text is drawn vertically onto the labels. myFoStart reads rows keyed by SeNo into control text,
' fonts and bounds, and myDtHozon writes them back or restores the table from Te表紙Copy. Mouse
' handlers drag and resize one control at a time, chosen by the shared mode value moSW that
' myLaboClick sets. Printing captures the screen into memoryImage and opens Form11.
Imports System.Drawing.Printing
Public Class Form10

    ''' <summary>
    ''' Drag flags shared by every mouse handler. Picture boxes use indices 0–4 (move, left, right,
    ''' top, bottom edge), labels use 0–2 (move, right edge, bottom edge) and text boxes use 6–8
    ''' (move, left edge, right edge), so each MouseUp clears only its own range.
    ''' </summary>
    Private myMov(10) As Boolean
    ''' <summary>
    ''' meX and meY hold the press point relative to the pressed control, and meW, meH, meL and meT
    ''' hold that control's size and position at the press. The move code compares these with EX and
    ''' EY.
    ''' </summary>
    Private meX As Integer
    Private meY As Integer
    Private meW As Integer
    Private meH As Integer
    Private meT As Integer
    Private meL As Integer
    ''' <summary>
    ''' EX and EY hold the latest mouse position relative to the control under the mouse, set by
    ''' each MouseMove handler before it calls a move helper.
    ''' </summary>
    Private EX As Integer
    Private EY As Integer

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub Form10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failure in the startup steps is skipped, so the form still opens if the layout
        ' cannot be read.
        On Error Resume Next
        Top = 2
        Left = 12
        ' The form starts in the text box arrangement, so myFoStart below does not start the
        ' vertical drawing timer.
        RadioButton2.Checked = True
        TextA.Focus()
        Call myFoStart()
        ' Only the HeCh value left after this call is used here. A value of 10 checks RadioHelp
        ' and keeps the normal cursor, and any other value shows the help cursor.
        Call moHelpKakunin(10, 0)
        If HeCh = 10 Then
            RadioHelp.Checked = True
            Cursor = Cursors.Default
        Else
            RadioHelp.Checked = False
            Cursor = Cursors.Help
        End If
    End Sub

    ''' <summary>
    ''' Timer1 is a one-shot deferral. Each caller sets 10 ms and enables it, and this tick turns it
    ''' off before drawing, so the vertical text is drawn once after the triggering event has
    ''' finished.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Call myLabelTategaki()
    End Sub

    ''' <summary>
    ''' Turns frames and tinted backgrounds back on for the controls of both arrangements at once.
    ''' This lets a switch between the arrangements start with every frame visible.
    ''' </summary>
    Private Sub WakuZenHyoujAA()

        Label1.BorderStyle = BorderStyle.FixedSingle
        Label2.BorderStyle = BorderStyle.FixedSingle
        Label3.BorderStyle = BorderStyle.FixedSingle
        Label1.BackColor = Color.LightYellow
        Label2.BackColor = Color.OldLace
        Label3.BackColor = Color.MintCream
        PictureBox2.BorderStyle = BorderStyle.FixedSingle
        Panel3.BorderStyle = BorderStyle.FixedSingle

        TextBox1.BorderStyle = BorderStyle.Fixed3D
        TextBox2.BorderStyle = BorderStyle.Fixed3D
        TextBox3.BorderStyle = BorderStyle.Fixed3D
        TextBox1.BackColor = Color.LightYellow
        TextBox2.BackColor = Color.OldLace
        TextBox3.BackColor = Color.MintCream
        PictureBox1.BorderStyle = BorderStyle.FixedSingle
        Panel1.BorderStyle = BorderStyle.FixedSingle
    End Sub

    ''' <summary>
    ''' Unlike WakuZenHyoujAA, this hides frames only for the arrangement chosen by RadioButton1.
    ''' The other arrangement's controls stay as they are.
    ''' </summary>
    Private Sub WakuZenHyoujBB()
        If RadioButton1.Checked = True Then
            Label1.BorderStyle = BorderStyle.None
            Label2.BorderStyle = BorderStyle.None
            Label3.BorderStyle = BorderStyle.None
            Label1.BackColor = Color.White
            Label2.BackColor = Color.White
            Label3.BackColor = Color.White
            PictureBox2.BorderStyle = BorderStyle.None
            Panel3.BorderStyle = BorderStyle.None
        Else
            TextBox1.BorderStyle = BorderStyle.None
            TextBox2.BorderStyle = BorderStyle.None
            TextBox3.BorderStyle = BorderStyle.None
            TextBox1.BackColor = Color.White
            TextBox2.BackColor = Color.White
            TextBox3.BackColor = Color.White
            PictureBox1.BorderStyle = BorderStyle.None
            Panel1.BorderStyle = BorderStyle.None
        End If
    End Sub

    ''' <summary>
    ''' Puts the prompt captions and normal colour back on the three combo boxes. Selection handlers
    ''' turn a box red, and this runs again when the box gets focus.
    ''' </summary>
    Private Sub myComboBoxAA()
        ComboBox1.ForeColor = Color.MidnightBlue
        ComboBox3.ForeColor = Color.MidnightBlue
        ComboBox4.ForeColor = Color.MidnightBlue
        ComboBox1.Text = " 文 字 種 選 択"
        ComboBox3.Text = " 写真 表示変更"
        ComboBox4.Text = " 枠 表示非表示"
    End Sub

    ''' <summary>
    ''' Switches to the label arrangement. Panel1 is hidden, myLaboClick(10) ends any drag mode,
    ''' Button5 (redraw) is shown, and the timer then draws the vertical text onto the labels.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        RadioButton1.Checked = True
        RadioButton2.Checked = False
        Panel1.Visible = False
        Call WakuZenHyoujAA()
        Call myComboBoxAA()
        Call myLaboClick(10)
        Button5.Visible = True
        TextA.Focus()

        Timer1.Interval = 10
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Switches to the text box arrangement. Panel1 is shown and the drag mode is cleared; there
    ''' are no labels to draw, so the timer is not started.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        RadioButton2.Checked = True
        RadioButton1.Checked = False
        Panel1.Visible = True
        Call myLaboClick(10)
        Call WakuZenHyoujAA()
        Call myComboBoxAA()
        Button5.Visible = False
        TextA.Focus()
    End Sub

    ''' <summary>
    ''' The choice of action depends on RadioHelp. When it is checked, the current layout is written
    ''' to Te表紙; otherwise Te表紙 is replaced from Te表紙Copy. Either way myFoStart reloads the controls
    ''' so they show what is now stored.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If RadioHelp.Checked = True Then
            Call myDtHozon(0)
            Call myFoStart()
        Else
            Call myDtHozon(1)
            Call myFoStart()
        End If
        TextA.Focus()
    End Sub

    ''' <summary>
    ''' Redraws the vertical text on request. It only acts in the label arrangement, because the
    ''' text box arrangement has nothing to draw.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If RadioButton1.Checked = True Then
            Timer1.Interval = 10
            Timer1.Enabled = True
        End If
        TextA.Focus
    End Sub

    Private Sub myFoStart()
        ' Errors are skipped statement by statement. A bad font name, a missing image file or a
        ' null bounds field therefore leaves that control as it was, and the loop continues.
        On Error Resume Next
        Dim strSQL, myStr As String
        Dim myData As New ADODB.Connection
        Dim myRC As ADODB.Recordset
        Dim myFont As System.Drawing.Font
        Dim myNa As String
        Dim mySi As Single

        TextA.Focus()

        ' The lists are cleared first because Button3 calls this again, and without the clear the
        ' entries would be added twice.
        ComboBox1.Items.Clear()
        ComboBox3.Items.Clear()
        ComboBox4.Items.Clear()
        ComboBox5.Items.Clear()

        ComboBox1.Items.Add("　Ａ 文字 サイズ")
        ComboBox1.Items.Add("　Ｂ 文字 サイズ")
        ComboBox1.Items.Add("　Ｃ 文字 サイズ")

        ComboBox3.Items.Add(" 写 真 非表示")
        ComboBox3.Items.Add(" 写 真 表　示")
        ComboBox3.Items.Add(" サンプル 表示")
        ComboBox3.Items.Add(" ファイルを探す")
        ComboBox4.Items.Add(" 全　枠　表　示")
        ComboBox4.Items.Add(" 文字枠 非表示")
        ComboBox4.Items.Add(" 写真枠 非表示")
        ComboBox4.Items.Add(" 外　枠　非表示")
        ComboBox4.Items.Add(" 全　枠　非表示")
        ComboBox5.Items.Add(" 袋綴じ用印刷")
        ComboBox5.Items.Add(" 一覧用 印刷")
        myData.Open(strCon)
        myRC = New ADODB.Recordset
        myStr = "SELECT * FROM Te表紙"
        myRC.Open(myStr, myData, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' When the recordset is empty, no control is changed and the designer layout stays in
        ' place.
        If myRC.EOF Then ' 開けなかったときも、ここで抜けます
        Else
            myRC.MoveFirst()
            Do While Not myRC.EOF
                ' SeNo picks the control set for each row. Row 1 holds TextBox1 and PictureBox1,
                ' rows 2 and 3 hold TextBox2 and TextBox3, row 4 holds Label1 and PictureBox2, and
                ' rows 5 and 6 hold Label2 and Label3. Other SeNo values are ignored.
                If myRC.Fields("SeNo").Value = 1 Then
                    ' A null BunSyo leaves the existing text. The font is still rebuilt from the
                    ' MoNam name and the MoSiz point size.
                    If Not IsDBNull(myRC.Fields("BunSyo").Value) Then TextBox1.Text = CStr(myRC.Fields("BunSyo").Value)
                    myNa = CStr(myRC.Fields("MoNam").Value)
                    mySi = CSng(myRC.Fields("MoSiz").Value)
                    myFont = New System.Drawing.Font(myNa, mySi)
                    TextBox1.Font = myFont
                    TextBox1.Left = CInt(myRC.Fields("BuLft").Value)
                    TextBox1.Top = CInt(myRC.Fields("BuTop").Value)
                    TextBox1.Width = CInt(myRC.Fields("BuWid").Value)
                    ' The stored path goes into LaImNameA as well as the picture, because
                    ' myDtHozon saves the path from that label, not from the image.
                    If Not IsDBNull(myRC.Fields("SyaPath").Value) Then
                        LaImNameA.Text = CStr(myRC.Fields("SyaPath").Value)
                        PictureBox1.Image = FromFile(CStr(myRC.Fields("SyaPath").Value))
                    End If
                    PictureBox1.Left = CInt(myRC.Fields("SyaLe").Value)
                    PictureBox1.Top = CInt(myRC.Fields("SyaTo").Value)
                    PictureBox1.Width = CInt(myRC.Fields("SyaW").Value)
                    PictureBox1.Height = CInt(myRC.Fields("SyaH").Value)

                ElseIf myRC.Fields("SeNo").Value = 2 Then
                    If Not IsDBNull(myRC.Fields("BunSyo").Value) Then TextBox2.Text = CStr(myRC.Fields("BunSyo").Value)
                    myNa = CStr(myRC.Fields("MoNam").Value)
                    mySi = CSng(myRC.Fields("MoSiz").Value)
                    myFont = New System.Drawing.Font(myNa, mySi)
                    TextBox2.Font = myFont
                    TextBox2.Left = CInt(myRC.Fields("BuLft").Value)
                    TextBox2.Top = CInt(myRC.Fields("BuTop").Value)
                    TextBox2.Width = CInt(myRC.Fields("BuWid").Value)

                ElseIf myRC.Fields("SeNo").Value = 3 Then
                    If Not IsDBNull(myRC.Fields("BunSyo").Value) Then TextBox3.Text = CStr(myRC.Fields("BunSyo").Value)
                    myNa = CStr(myRC.Fields("MoNam").Value)
                    mySi = CSng(myRC.Fields("MoSiz").Value)
                    myFont = New System.Drawing.Font(myNa, mySi)
                    TextBox3.Font = myFont
                    TextBox3.Left = CInt(myRC.Fields("BuLft").Value)
                    TextBox3.Top = CInt(myRC.Fields("BuTop").Value)
                    TextBox3.Width = CInt(myRC.Fields("BuWid").Value)

                ElseIf myRC.Fields("SeNo").Value = 4 Then
                    ' Label rows store a height in BuHigt as well, while text box rows store only
                    ' left, top and width.
                    Label1.Left = CInt(myRC.Fields("BuLft").Value)
                    Label1.Top = CInt(myRC.Fields("BuTop").Value)
                    Label1.Width = CInt(myRC.Fields("BuWid").Value)
                    Label1.Height = CInt(myRC.Fields("BuHigt").Value)
                    If Not IsDBNull(myRC.Fields("SyaPath").Value) Then
                        LaImNameB.Text = CStr(myRC.Fields("SyaPath").Value)
                        PictureBox2.Image = FromFile(CStr(myRC.Fields("SyaPath").Value))
                    End If
                    PictureBox2.Left = CInt(myRC.Fields("SyaLe").Value)
                    PictureBox2.Top = CInt(myRC.Fields("SyaTo").Value)
                    PictureBox2.Width = CInt(myRC.Fields("SyaW").Value)
                    PictureBox2.Height = CInt(myRC.Fields("SyaH").Value)

                ElseIf myRC.Fields("SeNo").Value = 5 Then
                    Label2.Left = CInt(myRC.Fields("BuLft").Value)
                    Label2.Top = CInt(myRC.Fields("BuTop").Value)
                    Label2.Width = CInt(myRC.Fields("BuWid").Value)
                    Label2.Height = CInt(myRC.Fields("BuHigt").Value)

                ElseIf myRC.Fields("SeNo").Value = 6 Then
                    Label3.Left = CInt(myRC.Fields("BuLft").Value)
                    Label3.Top = CInt(myRC.Fields("BuTop").Value)
                    Label3.Width = CInt(myRC.Fields("BuWid").Value)
                    Label3.Height = CInt(myRC.Fields("BuHigt").Value)

                End If
                myRC.MoveNext()
            Loop
        End If
        myRC.Close()
        myData.Close()
        myRC = Nothing
        myData = Nothing

        ' Label drawing is only needed in the label arrangement. On first load RadioButton2 is
        ' checked, so this is skipped then.
        If RadioButton1.Checked = True Then
            Timer1.Interval = 10
            Timer1.Enabled = True
        End If
        Call myComboBoxAA()
    End Sub

    '*******************************************
    ' データをハードデヰスクに保存する
    '*******************************************
    Private Sub myDtHozon(ByVal Z As Byte)
        ' Z = 0 writes the on-screen layout into the existing Te表紙 rows, matching each row by
        ' SeNo. Any other Z deletes every Te表紙 row and copies in each row of Te表紙Copy. Errors are
        ' skipped, so a failed field write does not stop the remaining rows.
        On Error Resume Next
        Dim strSQL, myStr As String
        Dim myCnt, myMax As Integer
        Dim myData As New ADODB.Connection
        Dim myRC, myRCCopy As ADODB.Recordset


        myData.Open(strCon)

        If Z = 0 Then
            myStr = "SELECT * FROM Te表紙"
            myRC = New ADODB.Recordset
            myRC.Open(myStr, myData, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If myRC.EOF Then ' 開けなかったときも、ここで抜けます
            Else
                myRC.MoveFirst()
                Do While Not myRC.EOF
                    If myRC.Fields("SeNo").Value = 1 Then
                        ' Text, font name and size are saved only when the box has text, so
                        ' clearing a box keeps the earlier stored text rather than saving an empty
                        ' one. Position and width are saved in every case.
                        If TextBox1.Text.Length > 0 Then
                            myRC.Fields("BunSyo").Value = TextBox1.Text
                            myRC.Fields("MoNam").Value = TextBox1.Font.Name
                            myRC.Fields("MoSiz").Value = TextBox1.Font.Size
                        End If
                        myRC.Fields("BuLft").Value = TextBox1.Left
                        myRC.Fields("BuTop").Value = TextBox1.Top
                        myRC.Fields("BuWid").Value = TextBox1.Width
                        ' A path is saved only when it is longer than four characters. A label
                        ' holding no real path therefore leaves the stored SyaPath unchanged.
                        If LaImNameA.Text.Length > 4 Then
                            myRC.Fields("SyaPath").Value = LaImNameA.Text
                        End If
                        myRC.Fields("SyaLe").Value = PictureBox1.Left
                        myRC.Fields("SyaTo").Value = PictureBox1.Top
                        myRC.Fields("SyaW").Value = PictureBox1.Width
                        myRC.Fields("SyaH").Value = PictureBox1.Height

                    ElseIf myRC.Fields("SeNo").Value = 2 Then
                        If TextBox2.Text.Length > 0 Then
                            myRC.Fields("BunSyo").Value = TextBox2.Text
                            myRC.Fields("MoNam").Value = TextBox2.Font.Name
                            myRC.Fields("MoSiz").Value = TextBox2.Font.Size
                        End If
                        myRC.Fields("BuLft").Value = TextBox2.Left
                        myRC.Fields("BuTop").Value = TextBox2.Top
                        myRC.Fields("BuWid").Value = TextBox2.Width

                    ElseIf myRC.Fields("SeNo").Value = 3 Then
                        If TextBox3.Text.Length > 0 Then
                            myRC.Fields("BunSyo").Value = TextBox3.Text
                            myRC.Fields("MoNam").Value = TextBox3.Font.Name
                            myRC.Fields("MoSiz").Value = TextBox3.Font.Size
                        End If
                        myRC.Fields("BuLft").Value = TextBox3.Left
                        myRC.Fields("BuTop").Value = TextBox3.Top
                        myRC.Fields("BuWid").Value = TextBox3.Width

                    ElseIf myRC.Fields("SeNo").Value = 4 Then
                        myRC.Fields("BuLft").Value = Label1.Left
                        myRC.Fields("BuTop").Value = Label1.Top
                        myRC.Fields("BuWid").Value = Label1.Width
                        myRC.Fields("BuHigt").Value = Label1.Height
                        If LaImNameB.Text.Length > 4 Then
                            myRC.Fields("SyaPath").Value = LaImNameB.Text
                        End If
                        myRC.Fields("SyaLe").Value = PictureBox2.Left
                        myRC.Fields("SyaTo").Value = PictureBox2.Top
                        myRC.Fields("SyaW").Value = PictureBox2.Width
                        myRC.Fields("SyaH").Value = PictureBox2.Height

                    ElseIf myRC.Fields("SeNo").Value = 5 Then
                        myRC.Fields("BuLft").Value = Label2.Left
                        myRC.Fields("BuTop").Value = Label2.Top
                        myRC.Fields("BuWid").Value = Label2.Width
                        myRC.Fields("BuHigt").Value = Label2.Height

                    ElseIf myRC.Fields("SeNo").Value = 6 Then
                        myRC.Fields("BuLft").Value = Label3.Left
                        myRC.Fields("BuTop").Value = Label3.Top
                        myRC.Fields("BuWid").Value = Label3.Width
                        myRC.Fields("BuHigt").Value = Label3.Height

                    End If
                    ' Update runs for every row, including rows whose SeNo matches no branch.
                    ' Those rows are written back unchanged.
                    myRC.Update()
                    myRC.MoveNext()
                Loop
            End If
            myRC.Close()
            myRC = Nothing

            ' 元の表紙Te表紙に書き込む

        Else
            ' This path replaces rather than merges: every Te表紙 row is removed before the copy, so
            ' Te表紙 ends up with exactly the rows of Te表紙Copy.
            myData.Execute("DELETE * FROM Te表紙;")

            myStr = "SELECT * FROM Te表紙"
            myRC = New ADODB.Recordset
            myRC.Open(myStr, myData, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            strSQL = "SELECT * FROM Te表紙Copy"
            myRCCopy = New ADODB.Recordset
            myRCCopy.Open(strSQL, myData, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            myRCCopy.MoveFirst()

            ' The field count comes from Te表紙, and fields are copied by position. Both tables must
            ' therefore list the same columns in the same order, and Te表紙Copy needs at least as
            ' many fields.
            myMax = myRC.Fields.Count - 1

            If myRCCopy.EOF Then ' 開けなかったときも、ここで抜けます
            Else
                Do While Not myRCCopy.EOF

                    ' Each source row becomes a new row whose values are copied one field index at
                    ' a time, from 0 to myMax.
                    myRC.AddNew()
                    For myCnt = 0 To myMax
                        myRC.Fields(myCnt).Value = myRCCopy.Fields(myCnt).Value
                    Next
                    myRC.Update()
                    myRCCopy.MoveNext()
                Loop
            End If
            myRCCopy.Close()
            myRCCopy = Nothing
            myRC.Close()
            myRC = Nothing
        End If

        myData.Close()
        myData = Nothing
    End Sub

    ''' <summary>
    ''' Leaving TextBox1 or TextBox2 redraws the labels, so the vertical copy reflects the edited
    ''' text.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        Timer1.Interval = 10
        Timer1.Enabled = True
    End Sub

    Private Sub TextBox2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus
        Timer1.Interval = 10
        Timer1.Enabled = True
    End Sub

    '*****************************************
    ' 文字列を縦書きにする
    '*****************************************
    Private Sub myLabelTategaki()
        ' Draws each text box's text onto its paired label: 1 with Label1, 2 with Label2, 3 with
        ' Label3. Drawing through CreateGraphics does not persist, which is why this runs again on
        ' Activated, on timer ticks and after font changes.
        On Error Resume Next
        Dim myTB As TextBox
        Dim myLab As Label
        Dim myCnt As Byte
        For myCnt = 1 To 3
            If myCnt = 1 Then
                myTB = TextBox1
                myLab = Label1
            ElseIf myCnt = 2 Then
                myTB = TextBox2
                myLab = Label2
            ElseIf myCnt = 3 Then
                myTB = TextBox3
                myLab = Label3
            End If
            ' An empty text box is skipped, and its label is neither refreshed nor drawn on.
            If myTB.Text.Length > 0 Then
                Dim g As Graphics = myLab.CreateGraphics
                Dim myMoji As String = myTB.Text
                ' The font, brush and graphics are created for each label and disposed after
                ' drawing. The text box's own font object is not disposed.
                Dim f As New Font(myTB.Font.Name, myTB.Font.Size)
                Dim b As New SolidBrush(myTB.ForeColor)
                Dim x As Single = 2
                Dim y As Single = 3
                Dim myForma As New StringFormat
                ' DirectionVertical lays the characters top to bottom. The drawing starts 2 pixels
                ' in and 3 pixels down inside the label.
                myForma.FormatFlags = StringFormatFlags.DirectionVertical
                ' Refresh repaints the label first and clears the previous vertical text, so new
                ' text is not drawn over the old.
                myLab.Refresh()
                g.DrawString(myMoji, f, b, x, y, myForma)
                f.Dispose()
                b.Dispose()
                g.Dispose()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Z is 1 to 3 for TextBox1 to TextBox3. The dialog starts from that box's current font and
    ''' colour, and the choice is applied only when the user presses OK.
    ''' </summary>
    Private Sub myFontDialogAA(ByVal Z As Byte)
        On Error Resume Next
        Dim myTB As TextBox
        If Z = 1 Then
            myTB = TextBox1
        ElseIf Z = 2 Then
            myTB = TextBox2
        ElseIf Z = 3 Then
            myTB = TextBox3
        End If

        With FontDialog1
            .ShowColor = True
            ' The dialog only offers sizes from 12 to 50 points, so myFoStart reads back a size in
            ' that range for any font chosen here.
            .MinSize = 12
            .MaxSize = 50
            .Font = myTB.Font
            .Color = myTB.ForeColor
            If .ShowDialog() = DialogResult.OK Then
                myTB.Font = .Font
                myTB.ForeColor = .Color
            End If
        End With
        ' This redraw runs even if the dialog was cancelled. The labels then show the unchanged
        ' text again.
        Call myLabelTategaki()
    End Sub

    Private Sub ComboBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.GotFocus
        Call myComboBoxAA()
    End Sub

    ''' <summary>
    ''' Items 0, 1 and 2 open the font dialog for TextBox1, TextBox2 and TextBox3. The red colour
    ''' marks that a choice was made until the box gets focus again.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim myCh As Byte
        myCh = CByte(ComboBox1.SelectedIndex)
        ComboBox1.ForeColor = Color.Red
        Select Case myCh
            Case 0  '  //  A選択文字
                Call myFontDialogAA(1)

            Case 1  '  //　B選択文字
                Call myFontDialogAA(2)

            Case 2  '  //  每号名
                Call myFontDialogAA(3)
        End Select
        TextA.Focus()
    End Sub

    Private Sub ComboBox3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.GotFocus
        Call myComboBoxAA()
    End Sub

    ''' <summary>
    ''' Items: 0 hides and 1 shows the photo of the current arrangement, 2 loads the sample
    ''' thumbnails, and 3 picks an image file for that photo.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Dim myCh As Byte

        myCh = CByte(ComboBox3.SelectedIndex)
        ComboBox3.ForeColor = Color.Red
        Select Case myCh
            Case 0  '  //  写真 表示非表示
                If RadioButton1.Checked = True Then
                    ' In the label arrangement the photo is PictureBox2; otherwise it is
                    ' PictureBox1. The same rule holds for every case here.
                    PictureBox2.Visible = False
                Else
                    PictureBox1.Visible = False
                End If


            Case 1  '  //　写真 表示非表示
                If RadioButton1.Checked = True Then
                    PictureBox2.Visible = True
                Else
                    PictureBox1.Visible = True
                End If

            Case 2
                Call SaizChosei()

            Case 3
                With OpenFileDialog1
                    'ファイルが存在しない場合に警告する
                    .CheckFileExists = True
                    '前回、ダイアログボックスで選択したディレクトリを記憶する
                    .RestoreDirectory = True
                    '表示されるファイルの種類を条件で絞り込む
                    .Filter = "すべてのファイル(*.*)|*.*|イメージファイル(*.png)|*.png|イメージファイル(*.jpg)|*.jpg|イメージファイル(*.jpeg)|*.jpeg|イメージファイル(*.jif)|*.jif"
                    '最初に表示されるフィルタ
                    .FilterIndex = 1
                    'ダイアログボックスを表示する
                    If .ShowDialog() = DialogResult.OK Then
                        ' FilterIndex 1 shows all files, so this check is what rejects non-images.
                        If (LCase(System.IO.Path.GetExtension(.FileName)) = ".bmp") Or (LCase(System.IO.Path.GetExtension(.FileName)) = ".png") Or (LCase(System.IO.Path.GetExtension(.FileName)) = ".jpg") Or (LCase(System.IO.Path.GetExtension(.FileName)) = ".jpeg") Or (LCase(System.IO.Path.GetExtension(.FileName)) = ".jif") Then
                            ' The chosen path is also stored in the arrangement's path label, so
                            ' myDtHozon saves it with the layout.
                            If RadioButton1.Checked = True Then
                                PictureBox2.Image = FromFile(.FileName)
                                LaImNameB.Text = .FileName
                            Else
                                PictureBox1.Image = FromFile(.FileName)
                                LaImNameA.Text = .FileName
                            End If
                        Else
                            System.Windows.Forms.MessageBox.Show("有効なイメージファイルを指定してください", "エラー")
                            ' Exit Sub after the warning skips the focus move at the end of this
                            ' handler.
                            Exit Sub
                        End If
                    End If
                End With
        End Select
        TextA.Focus()
    End Sub

    Private Sub ComboBox4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox4.GotFocus
        Call myComboBoxAA()
    End Sub

    ''' <summary>
    ''' Items: 0 shows every frame, 1 hides the text frames, 2 hides the photo frame, 3 hides the
    ''' outer panel frame, and 4 hides all of these. Cases 1 to 4 affect only the current
    ''' arrangement.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        Dim myCh As Byte
        myCh = CByte(ComboBox4.SelectedIndex)

        ComboBox4.ForeColor = Color.Red
        Select Case myCh
            Case 0  '  //  全枠 表示
                Call WakuZenHyoujAA()

            Case 1  '  //　文字枠非表示
                If RadioButton1.Checked = True Then
                    Label1.BorderStyle = BorderStyle.None
                    Label2.BorderStyle = BorderStyle.None
                    Label3.BorderStyle = BorderStyle.None
                    Label1.BackColor = Color.White
                    Label2.BackColor = Color.White
                    Label3.BackColor = Color.White
                Else
                    TextBox1.BorderStyle = BorderStyle.None
                    TextBox2.BorderStyle = BorderStyle.None
                    TextBox3.BorderStyle = BorderStyle.None
                    TextBox1.BackColor = Color.White
                    TextBox2.BackColor = Color.White
                    TextBox3.BackColor = Color.White
                End If

            Case 2          '  // 写真枠を非表示
                If RadioButton1.Checked = True Then
                    PictureBox2.BorderStyle = BorderStyle.None
                Else
                    PictureBox1.BorderStyle = BorderStyle.None
                End If

            Case 3
                If RadioButton1.Checked = True Then
                    Panel3.BorderStyle = BorderStyle.None
                Else
                    Panel1.BorderStyle = BorderStyle.None
                End If

            Case 4
                Call WakuZenHyoujBB()
        End Select
        ' Changing label borders and colours repaints the labels and wipes the vertical text, so
        ' it is drawn again in the label arrangement.
        If RadioButton1.Checked = True Then
            Timer1.Interval = 10
            Timer1.Enabled = True
        End If

        TextA.Focus

    End Sub


    Private Sub Form10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            ' Enter moves focus to the next control in tab order, wrapping at the end. Down, Up
            ' and F10 are matched but do nothing.
            Case System.Windows.Forms.Keys.Enter
                SelectNextControl(Me.ActiveControl, True, True, True, True)
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.F10
        End Select
    End Sub

    ''' <summary>
    ''' Copies screen pixels into memoryImage for printing. The bitmap is two pixels larger than
    ''' Panel1 in each direction; a 400 by 300 panel gives 402 by 302.
    ''' </summary>
    Private Sub CaptureScreen()  '   //   画面キャプチャーのコード
        Dim memoryGraphics As System.Drawing.Graphics
        Dim winHdcSrc, winHdcDest As IntPtr
        Dim myGr As Graphics = Me.CreateGraphics()
        Dim myRe As System.Drawing.Size = Panel1.Size
        ' The previous capture is disposed before it is replaced, so repeated prints do not keep
        ' old bitmaps.
        If memoryImage IsNot Nothing Then memoryImage.Dispose()
        memoryImage = New Bitmap(myRe.Width + 2, myRe.Height + 2, myGr)
        'Bitmapオブジェクトに関連付けられたGraphicsオブジェクトを作成
        memoryGraphics = Graphics.FromImage(memoryImage)
        '画面のデバイスコンテキストを取得
        winHdcSrc = myGr.GetHdc()
        'Bitmapオブジェクトのデバイスコンテキストを取得
        winHdcDest = memoryGraphics.GetHdc()
        'Bitmapに画像をコピーする
        BitBlt(winHdcDest, 0, 0, ClientRectangle.Width, ClientRectangle.Height, winHdcSrc, 208, 10, CopyPixelOperation.SourceCopy)
        'デバイスコンテキストを解放する
        myGr.ReleaseHdc(winHdcSrc)
        ' Both device contexts must be released before their Graphics objects are disposed. Until
        ' then the Graphics objects cannot be used.
        memoryGraphics.ReleaseHdc(winHdcDest)
        memoryGraphics.Dispose()
        myGr.Dispose()
    End Sub

    '*****************************************
    ' 印刷 印刷前の画面キャプチャー
    '*****************************************
    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ' A printer name shorter than three characters is treated as none being set. Otherwise the
        ' drag mode is cleared, and printing proceeds only while the help window is hidden; if it
        ' is visible, it is hidden and the user is asked to print again.
        On Error Resume Next
        Dim myCnt As Byte
        Dim myFo As Form11
        Dim myRa As System.Windows.Forms.RadioButton

        If moPrinter.Length < 3 Then
            MsgBox("　基本登録で プリンターを指定して下さい　", MsgBoxStyle.OKOnly, " 楽し句")
        Else
            moSW = 0
            ' The first four controls of GroupBox2 are cast to RadioButton and cleared, the same
            ' as myLaboClick(10). This ends any drag mode before the capture.
            For myCnt = 0 To 3
                myRa = CType(GroupBox2.Controls(myCnt), RadioButton)
                myRa.Checked = False
            Next
            If myFoHyo.Visible = True Then
                HeCh = 0
                myFoHyo.Visible = False
                MsgBox("　印刷は、説明を非表示にして下さい。　", MsgBoxStyle.OKOnly, " 楽し句")
            Else
                Call CaptureScreen()

                moP = 0

                ' The moSW value in effect when Form11 opens is 3 for list printing and 2 for any
                ' other ComboBox5 text, including the empty caption.
                If ComboBox5.Text <> " 一覧用 印刷" Then
                    moSW = 2
                Else
                    moSW = 3
                End If

                myFo = New Form11
                myFo.Show()
            End If

        End If
        TextA.Focus()
    End Sub

    ''' <summary>
    ''' Drawing through CreateGraphics is lost when the form is covered, so activating the form
    ''' draws the labels again.
    ''' </summary>
    Private Sub Form10_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Call myLabelTategaki()
    End Sub

    ''' <summary>
    ''' Selecting a print style only returns focus. The PrintButton handler reads the ComboBox5 text
    ''' when printing.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        TextA.Focus()
    End Sub

    ''' <summary>
    ''' Fills the thumbnail boxes in Panel4 from the 写真 folder under moPath. The file path for each
    ''' goes into the Panel5 control with the same index, which SyaSinKokan relies on. Files are
    ''' matched by suffix, so an upper-case .JPG counts, but a file named only ".jpeg" also passes
    ''' the five-character test.
    ''' </summary>
    Private Sub SaizChosei()
        Dim myFI As String
        Dim myHa, myWa, myHe As Integer
        Dim myPictureBox As PictureBox
        Dim myImag As System.Drawing.Image
        Dim myCnt As Byte = 0
        ' Loads at most five images from the 写真 folder, in the order GetFiles returns them.
        For Each myFI In System.IO.Directory.GetFiles(moPath & "\写真\")
            If LCase(Microsoft.VisualBasic.Right(myFI, 4)) = ".bmp" Or LCase(Microsoft.VisualBasic.Right(myFI, 4)) = ".png" Or LCase(Microsoft.VisualBasic.Right(myFI, 4)) = ".jpg" Or LCase(Microsoft.VisualBasic.Right(myFI, 5)) = ".jpeg" Or LCase(Microsoft.VisualBasic.Right(myFI, 4)) = ".gif" Then

                Panel5.Controls(myCnt).Text = myFI

                myImag = FromFile(myFI)
                myHe = myImag.Height
                myWa = myImag.Width
                myPictureBox = CType(Panel4.Controls(myCnt), PictureBox)
                ' 前回の調整を戻して、130 x 130 の枠から始めます。
                myPictureBox.Left -= CInt((130 - myPictureBox.Width) / 2)
                myPictureBox.Top -= CInt((130 - myPictureBox.Height) / 2)
                myPictureBox.Size = New Size(130, 130)

                ' A portrait image such as 600 by 800 gets width 130 * 0.75, which rounds to 98,
                ' and the box moves right by 16. A square image takes the else branch and stays
                ' 130 by 130.
                If myHe / myWa > 1 Then
                    myHa = CInt(130 * (myWa / myHe))
                    myPictureBox.Width = myHa
                    myPictureBox.Left = CInt(myPictureBox.Left + ((130 - myHa) / 2))
                Else
                    ' A landscape image such as 800 by 600 gets height 130 * 0.75, which rounds to
                    ' 98. The box then moves down by 16.
                    myHa = CInt(130 * (myHe / myWa))
                    myPictureBox.Height = myHa
                    myPictureBox.Top = CInt(myPictureBox.Top + ((130 - myHa) / 2))
                End If
                myPictureBox.Image = myImag
                myPictureBox.Visible = True

                ' Only images that pass the suffix test advance the count, so other files in the
                ' folder do not use a thumbnail slot.
                myCnt = CByte(myCnt + 1)
                If myCnt = 5 Then Exit For
            End If

        Next
    End Sub

    '*****************************************
    '  写真入れ替え
    '*****************************************
    Private Sub SyaSinKokan(ByVal Z As Byte)
        ' Copies thumbnail Z and its stored path into the photo of the current arrangement. Index
        ' Z reads Panel4.Controls and Panel5.Controls at the same position, matching the slots
        ' SaizChosei filled.
        Dim myPictureBox As PictureBox
        myPictureBox = CType(Panel4.Controls(Z), PictureBox)
        If RadioButton1.Checked = False Then
            PictureBox1.Image = myPictureBox.Image
            LaImNameA.Text = Panel5.Controls(Z).Text
        Else
            PictureBox2.Image = myPictureBox.Image
            LaImNameB.Text = Panel5.Controls(Z).Text
        End If
    End Sub

    ''' <summary>
    ''' The five thumbnail click handlers pass indices 0 to 4 to SyaSinKokan.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Call SyaSinKokan(0)
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Call SyaSinKokan(1)
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Call SyaSinKokan(2)
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Call SyaSinKokan(3)
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Call SyaSinKokan(4)
    End Sub

    ''' <summary>
    ''' Records the press point against the picture box's size to decide what to drag. The centre
    ''' area, more than a quarter of the width and height from every edge, means move; otherwise the
    ''' press must be within 10 pixels of an edge. For a 200 by 100 box, (100, 50) moves it and (5,
    ''' 50) grabs the left edge, while (30, 50) sets no flag.
    ''' </summary>
    Private Sub myPictureMouseDown(ByVal Z As Byte)
        Dim myPictureBox As PictureBox
        If Z = 1 Then
            myPictureBox = PictureBox1
        ElseIf Z = 2 Then
            myPictureBox = PictureBox2
        End If

        meW = myPictureBox.Width
        meH = myPictureBox.Height

        meL = myPictureBox.Left
        meT = myPictureBox.Top

        Dim myHaba As Integer = CInt(meW / 4)
        Dim myTate As Integer = CInt(meH / 4)

        ' The tests run in order, so a press near a corner picks the left or right edge before top
        ' or bottom.
        If meX > myHaba And meX < meW - myHaba And meY > myTate And meY < meH - myTate Then
            myMov(0) = True
        ElseIf meX < 10 Then
            myMov(1) = True
        ElseIf meX > meW - 10 Then
            myMov(2) = True
        ElseIf meY < 10 Then
            myMov(3) = True
        ElseIf meY > meH - 10 Then
            myMov(4) = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the drag chosen at mouse down. With no flag set, it only updates the cursor to show
    ''' what a press at this point would do.
    ''' </summary>
    Private Sub MyPictureMouseMove(ByVal Z As Byte)
        Dim myPictureBox As PictureBox
        If Z = 1 Then
            myPictureBox = PictureBox1
        ElseIf Z = 2 Then
            myPictureBox = PictureBox2
        End If

        If myMov(0) = True Then
            ' EX and EY are relative to the box, which moves with each step, so adding the offset
            ' from the grab point keeps that point under the cursor.
            myPictureBox.Left = myPictureBox.Left + (EX - meX)
            myPictureBox.Top = myPictureBox.Top + (EY - meY)
        ElseIf myMov(1) = True Then
            myPictureBox.Left = myPictureBox.Left + (EX - meX)       '    //   幅を変える
            ' Left-edge drags move Left and recompute Width from the original right edge, meL +
            ' meW, so the right side stays fixed. Top-edge drags do the same vertically with meT +
            ' meH.
            myPictureBox.Width = meL + meW - myPictureBox.Left
        ElseIf myMov(2) = True Then
            ' Right- and bottom-edge drags set the size from the cursor position plus 5 pixels.
            ' That keeps the edge just past the cursor so the next move still lands inside the
            ' box.
            myPictureBox.Width = EX + 5
        ElseIf myMov(3) = True Then
            myPictureBox.Top = myPictureBox.Top + (EY - meY)
            myPictureBox.Height = meT + meH - myPictureBox.Top
        ElseIf myMov(4) = True Then
            myPictureBox.Height = EY + 5
        Else
            meW = myPictureBox.Width
            meH = myPictureBox.Height

            meL = myPictureBox.Left
            meT = myPictureBox.Top

            Dim myHaba As Integer = CInt(meW / 4)
            Dim myTate As Integer = CInt(meH / 4)

            If EX > myHaba And EX < meW - myHaba And EY > myTate And EY < meH - myTate Then
                Cursor = Cursors.SizeAll
            ElseIf EX < 10 Then
                Cursor = Cursors.VSplit
            ElseIf EX > meW - 10 Then
                Cursor = Cursors.VSplit
            ElseIf EY < 10 Then
                Cursor = Cursors.HSplit
            ElseIf EY > meH - 10 Then
                Cursor = Cursors.HSplit
            Else
                Cursor = Cursors.Default
            End If
        End If
    End Sub

    '***** PictureBox1

    '//  マウスをクリック
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' PictureBox1 reacts only in mode 1, which myLaboClick sets for the picture choice in the
        ' text box arrangement.
        If moSW = 1 Then
            meX = e.X : meY = e.Y

            Call myPictureMouseDown(1)
        End If
    End Sub

    ''' <summary>
    ''' Releasing the button ends any picture drag by clearing flags 0 to 4, and it restores the
    ''' cursor.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        Cursor = Cursors.Default
        Dim myCnt As Byte
        For myCnt = 0 To 4
            myMov(myCnt) = False
        Next
    End Sub

    '    //  PictureBase内で移動
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If moSW = 1 Then
            EX = e.X : EY = e.Y
            Call MyPictureMouseMove(1)
        End If
    End Sub

    '  //  写真枠をクリック　２
    Private Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown
        ' PictureBox2 reacts only in mode 2, the picture choice in the label arrangement.
        If moSW = 2 Then
            meX = e.X : meY = e.Y
            Call myPictureMouseDown(2)
        End If
    End Sub

    Private Sub PictureBox2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseUp
        Cursor = Cursors.Default
        Dim myCnt As Byte
        For myCnt = 0 To 4
            myMov(myCnt) = False
        Next
    End Sub

    Private Sub PictureBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseMove
        If moSW = 2 Then
            EX = e.X : EY = e.Y
            Call MyPictureMouseMove(2)
        End If
    End Sub

    ''' <summary>
    ''' Z is 3 to 5 for Label1 to Label3 and 6 to 8 for TextBox1 to TextBox3, the same numbers as
    ''' the moSW modes. Labels can be moved or resized from the right and bottom edges. Text boxes
    ''' can be moved or resized from the left and right edges.
    ''' </summary>
    Private Sub myTextBoxMouseDown(ByVal Z As Byte)
        Dim myLabel As Label
        Dim myTextBox As TextBox
        Dim myHaba, myTate As Integer

        If Z = 3 Then
            myLabel = Label1
        ElseIf Z = 4 Then
            myLabel = Label2
        ElseIf Z = 5 Then
            myLabel = Label3
        ElseIf Z = 6 Then
            myTextBox = TextBox1
        ElseIf Z = 7 Then
            myTextBox = TextBox2
        ElseIf Z = 8 Then
            myTextBox = TextBox3
        End If

        If Z < 6 Then
            meW = myLabel.Width
            meL = myLabel.Left
            meH = myLabel.Height
            myHaba = CInt(meW / 4)
            myTate = CInt(meH / 4)
            If meX > myHaba And meX < meW - myHaba And meY > myTate And meY < meH - myTate Then
                Cursor = Cursors.SizeAll
                myMov(0) = True
            ElseIf meX > meW - 10 Then
                Cursor = Cursors.VSplit
                myMov(1) = True
            ElseIf meY > meH - 10 Then
                Cursor = Cursors.HSplit
                myMov(2) = True
            End If
        Else
            meW = myTextBox.Width
            meL = myTextBox.Left
            myHaba = CInt(meW / 4)
            myTate = CInt(meH / 4)
            ' For text boxes only the horizontal position decides the action. A press anywhere in
            ' the middle half of the width moves the box.
            If meX > myHaba And meX < meW - myHaba Then
                Cursor = Cursors.SizeAll
                myMov(6) = True
            ElseIf meX < 10 Then
                Cursor = Cursors.VSplit
                myMov(7) = True
            ElseIf meX > meW - 10 Then
                Cursor = Cursors.VSplit
                myMov(8) = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Follows the drag flags set by myTextBoxMouseDown. With no flag set, only the cursor changes,
    ''' and it is left as it was when the point is in no zone.
    ''' </summary>
    Private Sub myTextBoxMouseMove(ByVal Z As Byte)
        Dim myLabel As Label
        Dim myTextBox As TextBox
        Dim myHaba, myTate As Integer

        If Z = 3 Then
            myLabel = Label1
        ElseIf Z = 4 Then
            myLabel = Label2
        ElseIf Z = 5 Then
            myLabel = Label3
        ElseIf Z = 6 Then
            myTextBox = TextBox1
        ElseIf Z = 7 Then
            myTextBox = TextBox2
        ElseIf Z = 8 Then
            myTextBox = TextBox3
        End If
        If Z < 6 Then
            If myMov(0) = True Then
                ' The label moves by the cursor's offset from the grab point, the same scheme as
                ' the picture move.
                myLabel.Left = myLabel.Left + (EX - meX)
                myLabel.Top = myLabel.Top + (EY - meY)

            ElseIf myMov(1) = True Then
                ' Right and bottom edges take the cursor position plus 5 as the new width or
                ' height, the same as for pictures.
                myLabel.Width = EX + 5

            ElseIf myMov(2) = True Then
                myLabel.Height = EY + 5

            Else
                meW = myLabel.Width
                meL = myLabel.Left
                meH = myLabel.Height
                myHaba = CInt(meW / 4)
                myTate = CInt(meH / 4)
                If EX > myHaba And EX < meW - myHaba And EY > myTate And EY < meH - myTate Then
                    Cursor = Cursors.SizeAll
                ElseIf EX > meW - 10 Then
                    Cursor = Cursors.VSplit
                ElseIf EY > meH - 10 Then
                    Cursor = Cursors.HSplit
                End If
            End If
        Else
            If myMov(6) = True Then
                myTextBox.Top = myTextBox.Top + (EY - meY)
                myTextBox.Left = myTextBox.Left + (EX - meX)
            ElseIf myMov(7) = True Then
                myTextBox.Left = myTextBox.Left + (EX - meX)
                ' The right edge stays at the original meL + meW while the left edge follows the
                ' cursor.
                myTextBox.Width = meL + meW - myTextBox.Left
            ElseIf myMov(8) = True Then
                myTextBox.Width = EX + 5
            Else
                meW = myTextBox.Width
                meL = myTextBox.Left
                myHaba = CInt(meW / 4)
                myTate = CInt(meH / 4)
                If EX > myHaba And EX < meW - myHaba Then
                    Cursor = Cursors.SizeAll
                ElseIf EX < 10 Then
                    Cursor = Cursors.VSplit
                ElseIf EX > meW - 10 Then
                    Cursor = Cursors.VSplit
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Releasing the mouse on any text box clears only the text box flags 6 to 8.
    ''' </summary>
    Private Sub TextBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseUp
        Cursor = Cursors.Default
        Dim myCnt As Byte
        For myCnt = 6 To 8
            myMov(myCnt) = False
        Next
    End Sub

    Private Sub TextBox2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox2.MouseUp
        Cursor = Cursors.Default
        Dim myCnt As Byte
        For myCnt = 6 To 8
            myMov(myCnt) = False
        Next
    End Sub

    Private Sub TextBox3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox3.MouseUp
        Cursor = Cursors.Default
        Dim myCnt As Byte
        For myCnt = 6 To 8
            myMov(myCnt) = False
        Next
    End Sub


    ''' <summary>
    ''' Each text box reacts to movement only in its own mode: 6, 7 or 8 for TextBox1, TextBox2 or
    ''' TextBox3.
    ''' </summary>
    Private Sub TextBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseMove
        If moSW = 6 Then
            EX = e.X : EY = e.Y
            Call myTextBoxMouseMove(6)
        End If
    End Sub

    Private Sub TextBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox2.MouseMove
        If moSW = 7 Then
            EX = e.X : EY = e.Y
            Call myTextBoxMouseMove(7)
        End If
    End Sub

    Private Sub TextBox3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox3.MouseMove
        If moSW = 8 Then
            EX = e.X : EY = e.Y
            Call myTextBoxMouseMove(8)
        End If
    End Sub

    ''' <summary>
    ''' The press point is stored before the helper runs, because the helper reads meX and meY to
    ''' pick the zone.
    ''' </summary>
    Private Sub TextBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseDown
        If moSW = 6 Then
            meX = e.X : meY = e.Y
            Call myTextBoxMouseDown(6)
        End If
    End Sub

    Private Sub TextBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox2.MouseDown
        If moSW = 7 Then
            meX = e.X : meY = e.Y
            Call myTextBoxMouseDown(7)
        End If
    End Sub

    Private Sub TextBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox3.MouseDown
        If moSW = 8 Then
            meX = e.X : meY = e.Y
            Call myTextBoxMouseDown(8)
        End If
    End Sub

    ''' <summary>
    ''' Label releases clear flags 0 to 2, the only flags label drags set.
    ''' </summary>
    Private Sub Label1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseUp
        Cursor = Cursors.Default
        Dim myCnt As Byte
        For myCnt = 0 To 2
            myMov(myCnt) = False
        Next
    End Sub

    Private Sub Label2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseUp
        Cursor = Cursors.Default
        Dim myCnt As Byte
        For myCnt = 0 To 2
            myMov(myCnt) = False
        Next
    End Sub

    Private Sub Label3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseUp
        Cursor = Cursors.Default
        Dim myCnt As Byte
        For myCnt = 0 To 2
            myMov(myCnt) = False
        Next
    End Sub

    ''' <summary>
    ''' Label1, Label2 and Label3 respond in modes 3, 4 and 5, which myLaboClick sets only in the
    ''' label arrangement.
    ''' </summary>
    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        If moSW = 3 Then
            meX = e.X : meY = e.Y
            Call myTextBoxMouseDown(3)
        End If
    End Sub

    Private Sub Label2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseDown
        If moSW = 4 Then
            meX = e.X : meY = e.Y
            Call myTextBoxMouseDown(4)
        End If
    End Sub

    Private Sub Label3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseDown
        If moSW = 5 Then
            meX = e.X : meY = e.Y
            Call myTextBoxMouseDown(5)
        End If
    End Sub

    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        If moSW = 3 Then
            EX = e.X : EY = e.Y
            Call myTextBoxMouseMove(3)
        End If
    End Sub

    Private Sub Label2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseMove
        If moSW = 4 Then
            EX = e.X : EY = e.Y
            Call myTextBoxMouseMove(4)
        End If
    End Sub

    Private Sub Label3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseMove
        If moSW = 5 Then
            EX = e.X : EY = e.Y
            Call myTextBoxMouseMove(5)
        End If
    End Sub

    ''' <summary>
    ''' Sets moSW from a GroupBox2 choice. Z = 10 clears all four choices and sets mode 0. Clicking
    ''' a choice that is already checked unchecks it and sets mode 0. Otherwise Z = 3 gives mode 1
    ''' or 2 for the arrangement's picture, and Z = 0 to 2 gives 6 to 8 in the text box arrangement
    ''' or 3 to 5 in the label arrangement. For example, Labo2 (Z = 1) in the label arrangement
    ''' gives 4, so Label2 can be dragged.
    ''' </summary>
    Private Sub myLaboClick(ByVal Z As Byte)
        Dim myCnt As Byte
        Dim myRa As System.Windows.Forms.RadioButton
        If Z = 10 Then
            moSW = 0
            ' The first four controls of GroupBox2 are treated as the radio buttons, so their
            ' order in that collection must match the Labo click indices.
            For myCnt = 0 To 3
                myRa = CType(GroupBox2.Controls(myCnt), RadioButton)
                myRa.Checked = False
            Next
        Else
            myRa = CType(GroupBox2.Controls(Z), RadioButton)
            If myRa.Checked = True Then
                myRa.Checked = False
                moSW = 0
            Else
                For myCnt = 0 To 3
                    myRa = CType(GroupBox2.Controls(myCnt), RadioButton)
                    myRa.Checked = False
                Next
                myRa = CType(GroupBox2.Controls(Z), RadioButton)
                myRa.Checked = True
                If Z = 3 Then
                    If RadioButton1.Checked = False Then
                        moSW = 1
                    Else
                        moSW = 2
                    End If
                Else
                    If RadioButton1.Checked = False Then
                        moSW = CByte(Z + 6)
                    Else
                        moSW = CByte(Z + 3)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Labo1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Labo1.Click
        Call myLaboClick(0)
    End Sub

    Private Sub Labo2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Labo2.Click
        Call myLaboClick(1)
    End Sub

    Private Sub Labo3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Labo3.Click
        Call myLaboClick(2)
    End Sub

    Private Sub Labo4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Labo4.Click
        Call myLaboClick(3)
    End Sub

    ''' <summary>
    ''' Refreshes the help setting through moHelpKakunin(10, 1), then acts on HeCh. A value of 10
    ''' hides the help window and checks RadioHelp; any other value shows the help cursor.
    ''' </summary>
    Private Sub LaHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LaHelp.Click
        Call moHelpKakunin(10, 1)
        If HeCh = 10 Then
            myFoHyo.Visible = False
            RadioHelp.Checked = True
            Cursor = Cursors.Default
        Else
            RadioHelp.Checked = False
            Cursor = Cursors.Help
        End If
        TextA.Focus()
    End Sub

    ''' <summary>
    ''' Hides the help window and resets HeCh to 0, but only while RadioHelp is unchecked.
    ''' </summary>
    Private Sub myAnClos()
        On Error Resume Next
        If RadioHelp.Checked = False Then
            HeCh = 0
            myFoHyo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows help entry Z + 40 at intHo and intBa, which each caller sets first; ComboBox3, for
    ''' example, gives entry 44 at 430, 180. If the window is already open (HeCh = 1), it is brought
    ''' forward, and this form is then activated again so it keeps focus.
    ''' </summary>
    Private Sub myAnHouj(ByVal Z As Byte)
        On Error Resume Next
        If RadioHelp.Checked = False And HeCh < 2 Then
            intNo = Z + 40
            myFoHyo.Left = intHo
            myFoHyo.Top = intBa
            If HeCh = 1 Then
                myFoHyo.Activate()
                Me.Activate()
            Else
                HeCh = 1
                myFoHyo.Visible = True
                Me.Activate()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moving onto the thumbnail path panel hides the help window.
    ''' </summary>
    Private Sub Panel5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel5.MouseEnter
        Call myAnClos()
    End Sub

    ''' <summary>
    ''' Each MouseEnter handler sets the help window's position and then asks for its own entry
    ''' number.
    ''' </summary>
    Private Sub GroupBox2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox2.MouseEnter
        intHo = 430 : intBa = 100 : Call myAnHouj(1)
    End Sub


    Private Sub ComboBox5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.MouseEnter
        intHo = 430 : intBa = 40 : Call myAnHouj(5)
    End Sub


    Private Sub ComboBox3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.MouseEnter
        intHo = 430 : intBa = 180 : Call myAnHouj(4)
    End Sub

    Private Sub ComboBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.MouseEnter
        intHo = 430 : intBa = 220 : Call myAnHouj(2)
    End Sub

    Private Sub ComboBox4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox4.MouseEnter
        intHo = 430 : intBa = 260 : Call myAnHouj(3)
    End Sub

    Private Sub Panel2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.MouseEnter
        intHo = 430 : intBa = 400 : Call myAnHouj(6)
    End Sub

    Private Sub GroupBox4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox4.MouseEnter
        intHo = 430 : intBa = 500 : Call myAnHouj(7)
    End Sub

    ''' <summary>
    ''' Entering either outer panel sets the cursor back to normal, in case hover feedback from the
    ''' drag helpers left a sizing cursor.
    ''' </summary>
    Private Sub Panel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter
        Cursor = Cursors.Default
    End Sub

    Private Sub Panel3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel3.MouseEnter
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The help window is hidden before this form closes, so it does not stay on screen.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        myFoHyo.Visible = False
        Me.Close()
    End Sub


End Class
