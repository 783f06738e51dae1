' Edits rows of the Te俳句 table: it loads a row picked in DataGrid1 into the edit controls, saves
' the controls back as an update or an insert, deletes a row and renumbers the rest, and clears
' the controls for a new entry. Each database routine opens its own ADODB connection from strCon,
' runs one query, copies fields to or from controls and closes again, so nothing is held open
' between calls. LaNoA and LaNoB carry the shared state: SinkiCuria sets LaNoA to the last 俳句ID
' plus one and LaNoB to the last ID, and HaikuTouroku compares them to choose between update and
' insert. Key, button and mouse handlers dispatch to these routines, to IDKensaku for the four ID
' boxes, and to myAnHouj for help placement.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ' 季節 区分 作者 の名前を選択、仮保存 

    Private Sub IDKensaku(ByVal Z As Byte)

        On Error Resume Next

        Dim RSSQL As String
        ' Z picks the lookup table and its controls: 1 is Te季節 with TextBox1, Label1 and LaKisetu;
        ' 2 is Te項目 with TextBox2, Label2 and LaKomoku; 3 is Te区分 with TextBox3, Label3 and
        ' LaKubun; 4 is Te作者 with TextBox4, Label4 and LaSakusya.
        Select Case Z
            Case 1
                ' An ID of 0 stands for no choice, so the matching LabelN is emptied; the query is
                ' still built and run for 0.
                If TextBox1.Text = "0" Then
                    Label1.Text = ""
                End If
                RSSQL = "SELECT * FROM Te季節 WHERE 季節ID = " & CByte(TextBox1.Text)
            Case 2
                If TextBox2.Text = "0" Then
                    Label2.Text = ""
                End If
                RSSQL = "SELECT * FROM Te項目 WHERE 項目ID = " & CByte(TextBox2.Text)
            Case 3
                If TextBox3.Text = "0" Then
                    Label3.Text = ""
                End If
                RSSQL = "SELECT * FROM Te区分 WHERE 区分ID = " & CByte(TextBox3.Text)
            Case 4
                If TextBox4.Text = "0" Then
                    Label4.Text = ""
                End If
                RSSQL = "SELECT * FROM Te作者 WHERE 作者ID = " & CByte(TextBox4.Text)
        End Select

        ' データベースへの接続
        Dim Cn As New ADODB.Connection
        Cn.Open(strCon)
        Dim Rs As New ADODB.Recordset

        Rs.Open(RSSQL, Cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)
        ' On a match the name goes to the name label and to DrawVerticalStringID under the same
        ' index Z, so label and drawing always show the same name.
        If Not Rs.EOF Then
            Select Case Z
                Case 1
                    LaKisetu.Text = Rs.Fields("季節").Value
                    DrawVerticalStringID(1, Rs.Fields("季節").Value)
                Case 2
                    LaKomoku.Text = Rs.Fields("項目").Value
                    DrawVerticalStringID(2, Rs.Fields("項目").Value)
                Case 3
                    LaKubun.Text = Rs.Fields("区分").Value
                    DrawVerticalStringID(3, Rs.Fields("区分").Value)
                Case 4
                    LaSakusya.Text = Rs.Fields("作者").Value
                    DrawVerticalStringID(4, Rs.Fields("作者").Value)
            End Select

        Else

            ' When no row has the typed ID, the box is reset to 0 and the name emptied; for
            ' example typing 7 when Te季節 has no 季節ID 7 leaves TextBox1 at 0 and LaKisetu blank.
            Select Case Z
                Case 1
                    TextBox1.Text = 0
                    LaKisetu.Text = ""
                Case 2
                    TextBox2.Text = 0
                    LaKomoku.Text = ""
                Case 3
                    TextBox3.Text = 0
                    LaKubun.Text = ""
                Case 4
                    TextBox4.Text = 0
                    LaSakusya.Text = ""
            End Select

        End If

        ' データベースを閉じる
        Rs.Close()
        Cn.Close()
        Rs = Nothing
        Cn = Nothing
    End Sub


    '選択の俳句を入力 

    Private Sub HaikuYomikomi(ByVal Z As Integer)

        On Error Resume Next

        ' Focus goes to TextA and the first four Panel2 controls are disabled while the loaded
        ' values are written into them; they are enabled again only after focus has moved to
        ' TeMoji.
        TextA.Focus()
        Dim i As Byte
        For i = 0 To 3
            Panel2.Controls(i).Enabled = False
        Next

        '-----テキスを読み込み----------------

        ' データベースへの接続
        Dim Cn As New ADODB.Connection
        Cn.Open(strCon)

        ' select文の発行
        Dim Rs As New ADODB.Recordset
        Dim SQL As String
        ' Z is an Integer, so only a number can reach the SQL text.
        SQL = "SELECT * FROM Te俳句 WHERE 俳句ID = " & Z
        Rs.Open(SQL, Cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)


        ' データの取り出し
        If Not Rs.EOF Then
            ' Only LaNoA changes here; LaNoB keeps the last ID from SinkiCuria, so a loaded row
            ' always saves as an update. Example: IDs 1 to 10 give LaNoB 10, and loading ID 4 sets
            ' LaNoA 4, so HaikuTouroku sees 10 >= 4.
            LaNoA.Text = Z
            '仮保存 
            TeHizuke.Text = Rs.Fields("作日").Value
            ' Each ID is written and then resolved with IDKensaku at once, so the shown names come
            ' from the lookup tables and not from the name columns stored in Te俳句.
            TextBox1.Text = Rs.Fields("季節ID").Value
            IDKensaku(1)
            TextBox2.Text = Rs.Fields("項目ID").Value
            IDKensaku(2)
            TextBox3.Text = Rs.Fields("区分ID").Value
            IDKensaku(3)
            TextBox4.Text = Rs.Fields("作者ID").Value
            IDKensaku(4)
            TeMoji.Text = Rs.Fields("俳句").Value
            ' The vertical drawing of the text is redrawn after TeMoji is filled.
            DrawVerticalStringHa()
        End If

        ' データベースを閉じる
        Rs.Close()
        Cn.Close()
        Rs = Nothing
        Cn = Nothing

        TeMoji.Focus()
        For i = 0 To 3
            Panel2.Controls(i).Enabled = True
        Next

    End Sub

    '俳句を削除

    Private Sub HaikuSakujo()

        On Error Resume Next

        Dim r As Integer
        ' DefaultButton2 makes No the default, so pressing Enter does not delete.
        r = MsgBox("表示の俳句を削除します。いいですか ！", _
                  MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2, " 俳句の削除")
        ' On No the shown row is read back from the database, which throws away any unsaved edits
        ' in the controls.
        If r = MsgBoxResult.No Then
            HaikuYomikomi(CInt(LaNoA.Text))
            Exit Sub
        End If

        Dim i As Integer
        i = CInt(LaNoA.Text)

        ' データベースへの接続
        Dim Cn As New ADODB.Connection
        Cn.Open(strCon)

        ' select文の発行
        Dim Rs As New ADODB.Recordset
        Dim SQL As String


        ' If LaNoA cannot be converted, i keeps 0 and all database work is skipped, yet the grid
        ' is still refreshed and the form cleared.
        If i > 0 Then

            SQL = "SELECT * FROM Te俳句 WHERE 俳句ID = " & i
            Rs.Open(SQL, Cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not Rs.EOF Then
                Rs.Delete()
            End If

            ' ID番号を更新
            Rs.Requery(-1)
            Rs.Close()
            ' After the delete every remaining row is renumbered 1, 2, 3... in 俳句ID order, so IDs
            ' stay gap-free. Example: deleting 2 from 1,2,3,4 turns 1,3,4 into 1,2,3, and
            ' SinkiCuria's last-ID-plus-one then gives 4 as the next free ID.
            SQL = "SELECT * FROM Te俳句 ORDER BY 俳句ID"
            Rs.Open(SQL, Cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Rs.EOF Then ' 開けなかったときも、ここで抜けます
            Else
                Rs.MoveFirst()
                Dim k As Integer = 0
                Do Until Rs.EOF
                    k += 1
                    ' Each row is written and updated on its own before the cursor moves on.
                    Rs.Fields("俳句ID").Value = k
                    Rs.Update()
                    Rs.MoveNext()
                Loop
                Rs.Requery(-1)
            End If
            Rs.Close()
            Cn.Close()
        End If

        Rs = Nothing
        Cn = Nothing

        ' The grid is reloaded with the filter values in TextBox5 to TextBox8 before SinkiCuria
        ' clears the edit controls.
        DtGridHaikuCC(CByte(TextBox5.Text), CByte(TextBox6.Text), CByte(TextBox7.Text), CByte(TextBox8.Text))

        SinkiCuria()

    End Sub

    ' 俳句を登録、又修正 (登録できなければ知らせて False、入力は残ります)

    Private Function HaikuTouroku() As Boolean

        ' The result is set to True only at the last step, so each early Exit Function returns the
        ' default False and the inputs stay on screen.
        On Error Resume Next

        ' k is the ID to write (LaNoA); j is the last ID found when the form was last cleared
        ' (LaNoB).
        Dim k As Integer = CInt(LaNoA.Text)

        Dim j As Integer = CInt(LaNoB.Text)
        Dim RSql As String

        ' The date is checked before any database work, because CDate is used on it for both
        ' update and insert.
        If Not IsDate(TeHizuke.Text) Then
            MsgBox("　日付を入力して下さい。　", MsgBoxStyle.OkOnly, " 楽し句")
            Exit Function
        End If

        ' データベースへの接続
        Dim Cn As New ADODB.Connection
        Cn.Open(strCon)
        ' Err.Number is read right after Open, because On Error Resume Next would otherwise carry
        ' on silently with a closed connection.
        If Err.Number <> 0 Then
            MsgBox("　データベースが開けません。登録されませんでした。　", MsgBoxStyle.OkOnly, " 楽し句")
            Exit Function
        End If

        Dim Rs As New ADODB.Recordset

        ' j >= k means k names an existing row, so it is updated; otherwise k is j + 1 from
        ' SinkiCuria and a new row is added. Example: with last ID 12, a fresh entry has k 13 and
        ' j 12 and is inserted, while a loaded row with k 5 is updated.
        If j >= k Then

            ' selectの発行
            RSql = "SELECT * FROM Te俳句 WHERE 俳句ID = " & k
            Rs.Open(RSql, Cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            ' データの取り出し
            If Not Rs.EOF Then
                Rs.Fields("作日").Value = CDate(TeHizuke.Text)
                Rs.Fields("季節ID").Value = TextBox1.Text
                ' A name column is written only when its ID is above 0; with ID 0 an update keeps
                ' the old name in that column and an insert leaves it unset.
                If CByte(TextBox1.Text) > 0 Then
                    Rs.Fields("季節").Value = LaKisetu.Text
                End If
                Rs.Fields("項目ID").Value = TextBox2.Text
                If CByte(TextBox2.Text) > 0 Then
                    Rs.Fields("項目").Value = LaKomoku.Text
                End If
                Rs.Fields("区分ID").Value = TextBox3.Text
                If CByte(TextBox3.Text) > 0 Then
                    Rs.Fields("区分").Value = LaKubun.Text
                End If

                Rs.Fields("作者ID").Value = TextBox4.Text
                If CByte(TextBox4.Text) > 0 Then
                    Rs.Fields("作者").Value = LaSakusya.Text
                End If
                Rs.Fields("俳句").Value = TeMoji.Text
                Rs.Update()
                Rs.Requery(-1)
            End If
            Rs.Close()
            Cn.Close()

        Else

            ' selectの発行
            RSql = "SELECT * FROM Te俳句 ORDER BY 俳句ID"
            ' The whole table is opened only to get an updatable recordset for AddNew.
            Rs.Open(RSql, Cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            ' データの追加
            Rs.AddNew()
            ' The new row gets 俳句ID = k explicitly, which keeps IDs consecutive with the
            ' renumbering done on delete.
            Rs.Fields("俳句ID").Value = k
            Rs.Fields("作日").Value = CDate(TeHizuke.Text)
            Rs.Fields("季節ID").Value = TextBox1.Text
            If CByte(TextBox1.Text) > 0 Then
                Rs.Fields("季節").Value = LaKisetu.Text
            End If
            Rs.Fields("項目ID").Value = TextBox2.Text
            If CByte(TextBox2.Text) > 0 Then
                Rs.Fields("項目").Value = LaKomoku.Text
            End If
            Rs.Fields("区分ID").Value = TextBox3.Text
            If CByte(TextBox3.Text) > 0 Then
                Rs.Fields("区分").Value = LaKubun.Text
            End If
            Rs.Fields("作者ID").Value = TextBox4.Text
            If CByte(TextBox4.Text) > 0 Then
                Rs.Fields("作者").Value = LaSakusya.Text
            End If
            Rs.Fields("俳句").Value = TeMoji.Text
            Rs.Update()
            Rs.Requery(-1)
            Rs.Close()
            Cn.Close()
        End If

        Rs = Nothing
        Cn = Nothing

        ' The grid is refreshed with the current filter so the saved row shows at once.
        DtGridHaikuCC(CByte(TextBox5.Text), CByte(TextBox6.Text), CByte(TextBox7.Text), CByte(TextBox8.Text))
        HaikuTouroku = True

    End Function

    '表示の新規作成、準備

    Private Sub SinkiCuria()

        On Error Resume Next
        Dim i As Byte

        ' TextBoxS  のクリ ア

        For i = 0 To 3
            Panel1.Controls(i).Text = ""
            Panel1.Controls(i).Refresh()
            Panel2.Controls(i).Text = 0
            Panel3.Controls(i).Text = ""
        Next
        ButtonBa.Text = ""
        ButtonBa.Refresh()
        TeHizuke.Text = ""

        TeMoji.Text = ""
        ' データベースへの接続
        Dim Cn As New ADODB.Connection
        Cn.Open(strCon)

        ' select文の発行
        Dim Rs As New ADODB.Recordset
        Dim SQL As String
        SQL = "SELECT * FROM Te俳句 ORDER BY 俳句ID"
        Rs.Open(SQL, Cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)

        ' Rows are ordered by 俳句ID, so MoveLast reaches the largest ID; if it is 12, LaNoA becomes
        ' 13 (next new ID) and LaNoB 12.
        If Not Rs.EOF Then
            Rs.MoveLast()
            Dim j As Integer
            j = CInt(Rs.Fields("俳句ID").Value)
            LaNoA.Text = CStr(j + 1)
            LaNoB.Text = CStr(j)

        Else

            ' Empty table: the first haiku gets ID 1, and LaNoB 0 makes HaikuTouroku add it.
            LaNoA.Text = 1
            LaNoB.Text = 0

        End If

        ' データベースを閉じる
        Rs.Close()
        Cn.Close()
        Rs = Nothing
        Cn = Nothing

    End Sub

    '-------------ロード------------------------

    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        ' 画面を非表示
        Me.Visible = False
        ' The form stays hidden while the grids are filled and the controls cleared, and is shown
        ' only after SinkiCuria.
        Me.Top = 1

        LaBotan.Image = FromFile(moPath & "\HaikImage\KuBo1.png")
        LaBotan.Text = "　　　　　　　 修正 表示 選択　　　　    句 編 集 印 刷　　　　     印 刷 用 選 択　　　　　  句 短 冊 表 示　　　　　　  登 録 修 正"

        DtGridHaiku()
        DtGridKisetu()
        DtGridKomoku()
        DtGridKubun()
        DtGridSakusya()
        SinkiCuria()

        Me.Visible = True

        ' Button6 and Button7 are enabled only when KyCh is above 0.
        If KyCh > 0 Then
            Button6.Enabled = True
            Button7.Enabled = True
        End If

        ' After moHelpKakunin(2, 0), HeCh 10 checks RadioHelp with a normal cursor; since myAnHouj
        ' only acts while RadioHelp is unchecked, that state shows no help window.
        moHelpKakunin(2, 0)
        If HeCh = 10 Then
            RadioHelp.Checked = True
            Me.Cursor = Cursors.Default
        Else
            RadioHelp.Checked = False
            Me.Cursor = Cursors.Help
        End If

        TeHizuke.Focus()

    End Sub

    '句の編集、画面の選択 

    Private Sub LaBotan_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LaBotan.MouseDown

        On Error Resume Next

        myFoHyo.Visible = False

        ' The click is measured from the form's outer top-left corner (screen position minus Left
        ' and Top), and the zone bounds below use these coordinates.
        Dim x As Integer = System.Windows.Forms.Cursor.Position.X - Me.Left
        Dim y As Integer = System.Windows.Forms.Cursor.Position.Y - Me.Top

        myFoHyo.Visible = False

        ' Only the band y 8 to 32 reacts; x splits it into six zones. Example: a click at x 300, y
        ' 20 falls in the second zone, opens Form14 and closes this form.
        If y > 7 And y < 33 Then

            ' The first and fourth zones both open Form3, each with its own button image.
            If x > 68 And x < 215 Then
                '１、俳句印刷画面
                LaBotan.Image = FromFile(moPath & "\HaikImage\KuBo5.png")
                LaBotan.Refresh()
                Dim FoHai As New Form3()
                FoHai.Show()
                Me.Close()

            ElseIf x > 238 And x < 387 Then
                '２、短冊、表示画面
                LaBotan.Image = FromFile(moPath & "\HaikImage\KuBo4.png")
                LaBotan.Refresh()
                Dim FoTan As New Form14()
                FoTan.Show()
                Me.Close()

            ElseIf x > 409 And x < 558 Then
                '３、選択印刷準備画面
                LaBotan.Image = FromFile(moPath & "\HaikImage\KuBo3.png")
                LaBotan.Refresh()
                Dim FoSen As New Form4()
                FoSen.Show()
                Me.Close()

            ElseIf x > 579 And x < 728 Then
                '４、句の印刷準備画面
                LaBotan.Image = FromFile(moPath & "\HaikImage\KuBo2.png")
                LaBotan.Refresh()
                Dim FoIn As New Form3()
                FoIn.Show()
                Me.Close()

            ElseIf x > 749 And x < 898 Then
                '５、句の編集準備画面
                LaBotan.Image = FromFile(moPath & "\HaikImage\KuBo1.png")
                LaBotan.Refresh()

            ElseIf x > 939 And x < 972 Then
                '６、画面の終了
                LaBotan.Image = FromFile(moPath & "\HaikImage\KuBo0.png")
                LaBotan.Refresh()
                Me.Close()
            End If
        End If

    End Sub

    '  SInput 文の習得

    Private Sub TeMoji_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TeMoji.KeyUp
        DrawVerticalStringHa()
    End Sub

    ' F12   F10   F8 
    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter moves to the next control in tab order, wrapping at the end and taking
                ' nested controls into account.
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Case Keys.F8 '設定する
                HaikuSakujo()
            Case Keys.F10 '設定する
                SinkiCuria()
            Case Keys.F12
                ' On F12 the form is cleared only when the save succeeded; on failure the inputs
                ' are left for correction.
                If HaikuTouroku() Then SinkiCuria()
                TeHizuke.Focus()
        End Select

    End Sub

    ' ヘルプ機能を停止、その時抜ける
    Private Sub Form2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
        ' Entering the form itself brings it to the front and hides the help window through
        ' myAnClos.
        Me.Activate()
        myAnClos()
    End Sub

    ' 日付のセットアップ
    Private Sub TeHizuke_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TeHizuke.LostFocus
        ' A valid date is rewritten in long date form; HaikuTouroku later parses it again with
        ' IsDate and CDate.
        If IsDate(TeHizuke.Text) Then
            TeHizuke.Text = FormatDateTime(CDate(TeHizuke.Text), DateFormat.LongDate)
        End If
    End Sub


    ''' <summary>
    ''' Leaving an ID box resolves it at once, so a bad ID turns into 0 before saving.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        IDKensaku(1)
    End Sub
    Private Sub TextBox2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus
        IDKensaku(2)
    End Sub
    Private Sub TextBox3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        IDKensaku(3)
    End Sub
    Private Sub TextBox4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.LostFocus
        IDKensaku(4)
    End Sub

    '句作成の登録 

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Empty text saves nothing; only focus returns to TeHizuke.
        If TeMoji.Text.Length > 0 Then

            Dim Tad As Integer = TeMoji.Text.Length

            ' Text longer than 25 characters is cut to its first 25 before saving; for example 30
            ' characters become 25 and a notice is shown.
            If Tad > 25 Then
                TeMoji.Text = Mid(TeMoji.Text, 1, 25)
                MsgBox("　文字数が ２５ を超えました、２５文字のみ記録されます。　", MsgBoxStyle.OkOnly, " 楽し句")
            End If
            If HaikuTouroku() Then SinkiCuria()
        End If
        TeHizuke.Focus()

    End Sub

    '句作成の準備 

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click

        SinkiCuria()
        TextA.Focus()
    End Sub

    '句の削除
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click

        HaikuSakujo()
        TextA.Focus()
    End Sub

    ' 俳句の検索取り消し

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click

        Dim l As Byte
        ' Panel4 controls 0 to 3 are set to 0 and the grid is reloaded with all four filter values
        ' 0.
        For l = 0 To 3
            Panel4.Controls(l).Text = 0
        Next
        DtGridHaikuCC(0, 0, 0, 0)

        TextA.Focus()

    End Sub

    '表示の一括準備 

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click

        DtGridHaikuBB()
        TextA.Focus()

    End Sub

    ' 句の操作 選択による、子画面から
    Private Sub DataGrid1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseUp

        On Error Resume Next

        Dim grid As DataGrid
        grid = CType(sender, DataGrid)

        ' DataGridがクリックされたセル
        Dim hti As DataGrid.HitTestInfo = grid.HitTest(e.X, e.Y)

        ' クリックされた行
        Dim row As Integer = hti.Row

        ' HitTest gives row -1 outside the data rows; on a real row, column 0 of that row is read
        ' as 俳句ID and loaded.
        If row >= 0 Then
            HaikuYomikomi(CInt(DataGrid1(row, 0)))
        End If

    End Sub

    '表示の限定
    Private Sub TextBox8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.LostFocus
        ' Leaving TextBox8 applies the four filter values to the grid.
        DtGridHaikuCC(CByte(TextBox5.Text), CByte(TextBox6.Text), CByte(TextBox7.Text), CByte(TextBox8.Text))
    End Sub

    '表示の限定 

    Private Sub GroupBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox2.Click
        ' Clicking GroupBox2 shows the Panel4 filter inputs; clicking Panel4 hides them again.
        Panel4.Visible = True
        TextBox5.Focus()
    End Sub
    Private Sub Panel4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel4.Click

        TextA.Focus()
        Panel4.Visible = False
    End Sub

    ' HELPのオンオフ

    Private Sub LaHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LaHelp.Click

        ' The same HeCh test as on load follows moHelpKakunin(2, 1); with HeCh 10 the help window
        ' is hidden and the text and four names are drawn again.
        moHelpKakunin(2, 1)
        If HeCh = 10 Then
            RadioHelp.Checked = True
            Me.Cursor = Cursors.Default
            myFoHyo.Visible = False
            DrawVerticalStringHa()
            Dim k As Byte
            For k = 0 To 3
                ' k + 1 because DrawVerticalStringID takes the same 1-to-4 index that IDKensaku
                ' uses.
                DrawVerticalStringID(k + 1, Panel3.Controls(k).Text)
            Next
        Else
            RadioHelp.Checked = False
            Me.Cursor = Cursors.Help
        End If

        TextA.Focus()

    End Sub

    ''' <summary>
    ''' Only while RadioHelp is unchecked: HeCh goes back to 0 and the help window is hidden, so the
    ''' next myAnHouj call shows it anew.
    ''' </summary>
    Private Sub myAnClos()
        On Error Resume Next
        If RadioHelp.Checked = False Then
            HeCh = 0
            myFoHyo.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' HeCh works as a state: 0 means hidden and 1 means shown; 10 or more blocks it. Each call
    ''' records Z in intNo and moves myFoHyo to intHo, intBa; the first call shows it and later ones
    ''' only activate it, and Me.Activate keeps focus on this form.
    ''' </summary>
    Private Sub myAnHouj(ByVal Z As Byte)
        On Error Resume Next
        If RadioHelp.Checked = False And HeCh < 2 Then
            intNo = Z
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

    ' HELPのアニメーション

    Private Sub TeHizuke_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TeHizuke.MouseEnter

        ' Each MouseEnter handler sets the help position in intHo and intBa and then passes its
        ' own help index, 1 to 9, to myAnHouj.
        intHo = 200
        intBa = 420
        myAnHouj(1)

    End Sub

    Private Sub Panel2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.MouseEnter

        intHo = 360
        intBa = 250
        myAnHouj(2)

    End Sub

    Private Sub TeMoji_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TeMoji.MouseEnter

        intHo = 344
        intBa = 420
        myAnHouj(3)

    End Sub

    Private Sub DataGrid1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.MouseEnter

        intHo = 316
        intBa = 250
        myAnHouj(4)

    End Sub

    Private Sub Button1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseEnter

        intHo = 560
        intBa = 420
        myAnHouj(5)

    End Sub

    Private Sub GroupBox4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox4.MouseEnter

        intHo = 344
        intBa = 460
        myAnHouj(6)

    End Sub

    Private Sub Button4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.MouseEnter

        intHo = 650
        intBa = 375
        myAnHouj(7)

    End Sub

    Private Sub GroupBox2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox2.MouseEnter

        intHo = 650
        intBa = 420
        myAnHouj(8)

    End Sub


    Private Sub LaBotan_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LaBotan.MouseEnter

        intHo = 340
        intBa = 50
        myAnHouj(9)

    End Sub

    ''' <summary>
    ''' Entering Label20 hides the help window like entering the form itself.
    ''' </summary>
    Private Sub Label20_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label20.MouseEnter
        myAnClos()
    End Sub


    '  表示の設定ラジオボタンクリック

    Private Sub myRadioButtonClick(ByVal Z As Byte)

        Dim RadioB As RadioButton
        ' Radio Z in GroupBox4 is toggled by hand, so clicking a checked one unchecks it. A
        ' checked radio takes the matching field out of the tab order, Panel2 control Z or
        ' TeHizuke when Z is 4, so Enter and Tab skip fields kept between entries.
        RadioB = CType(GroupBox4.Controls(Z), RadioButton)
        If RadioB.Checked = False Then
            RadioB.Checked = True
            If Z = 4 Then
                TeHizuke.TabStop = False
            Else
                Panel2.Controls(Z).TabStop = False
            End If
        Else
            RadioB.Checked = False
            If Z = 4 Then
                TeHizuke.TabStop = True
            Else
                Panel2.Controls(Z).TabStop = True
            End If
        End If
        TextA.Focus()

    End Sub

    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        myRadioButtonClick(0)
    End Sub
    Private Sub RadioButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        myRadioButtonClick(1)
    End Sub
End Class
