' Manages four small lookup tables (季節, 項目, 区分, 作者) and the font settings for the text drawn on
' Panel1. Clicking a table radio button puts the form in new-entry mode and proposes the next ID.
' Clicking a grid row loads that row and switches to edit mode. Button1 then writes the entry
' through MsToroku, and Button3 deletes it through MsSakujo, which also renumbers the remaining
' IDs. The text of LaSagyo is the state shared by all these paths, and the four DtGrid routines
' are called after each write.
Imports ADODB
Imports System.Drawing.Printing
Imports JRO

Partial Public Class Form7
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextA As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents LaFont1 As System.Windows.Forms.Label
    Friend WithEvents LaFont2 As System.Windows.Forms.Label
    Friend WithEvents LaFont3 As System.Windows.Forms.Label
    Friend WithEvents LaFont4 As System.Windows.Forms.Label
    Friend WithEvents LaFont5 As System.Windows.Forms.Label
    ''' <summary>
    ''' LaSiz1 to LaSiz5 hold the chosen point size for each text style; a value of 0 makes the
    ''' matching click handler start the font dialog from the module-level defaults instead.
    ''' </summary>
    Friend WithEvents LaSiz1 As System.Windows.Forms.Label
    Friend WithEvents LaSiz2 As System.Windows.Forms.Label
    Friend WithEvents LaSiz3 As System.Windows.Forms.Label
    Friend WithEvents LaSiz4 As System.Windows.Forms.Label
    Friend WithEvents LaSiz5 As System.Windows.Forms.Label
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The text of this label acts as the mode switch: "新 規" means add and "修 正" means edit or
    ''' delete. With any other text, MsToroku and MsSakujo return without touching the database.
    ''' </summary>
    Friend WithEvents LaSagyo As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBun holds the entry's text and TextNo its ID; both are filled by the grid handlers or by
    ''' myRadioClickBB and cleared by the buttons.
    ''' </summary>
    Friend WithEvents TextBun As System.Windows.Forms.TextBox
    Friend WithEvents TextNo As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextUzer As System.Windows.Forms.TextBox
    Friend WithEvents RadioHelp As System.Windows.Forms.RadioButton
    Friend WithEvents TextHyodai As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
#End Region

#Region "マスタへ登録"
    ''' <summary>
    ''' Writes TextNo/TextBun into the table picked by RadioButton6 to 9. Errors, including a failed
    ''' open or a rejected Update such as a duplicate ID, are skipped by On Error Resume Next, so
    ''' the method always runs through to the grid reloads.
    ''' </summary>
    Private Sub MsToroku()                          'MsToroku
        On Error Resume Next

        Dim xCon As ADODB.Connection
        Dim xRs As ADODB.Recordset
        Dim xSql, xTable As String
        Dim xId As Byte

        ' IDs are stored as Byte, so only numbers from 1 to 255 are taken.
        If (Val(Me.TextNo.Text) > 0) And (Val(Me.TextNo.Text) < 256) And (Me.TextBun.Text.Length > 0) Then
            ' Val accepts any text, so a non-numeric entry reads as 0 and fails the check above
            ' instead of raising an error in CByte.
            xId = CByte(Me.TextNo.Text)
        Else
            Exit Sub
        End If

        ' The table name also builds both field names: for 季節 the ID field is 季節ID and the text
        ' field is 季節, in table Te季節.
        If RadioButton6.Checked Then
            xTable = "季節"
        ElseIf RadioButton7.Checked Then
            xTable = "項目"
        ElseIf RadioButton8.Checked Then
            xTable = "区分"
        ElseIf RadioButton9.Checked Then
            xTable = "作者"
        End If

        If Me.LaSagyo.Text = "新 規" Then
            ' New mode opens the whole table because AddNew only needs an updatable recordset. The
            ' ID is taken from TextNo as typed, and this code does not check it for uniqueness.
            xSql = "SELECT * FROM Te" & xTable & " ORDER BY " & xTable & "ID"
        ElseIf Me.LaSagyo.Text = "修 正" Then
            ' Edit mode fetches just the row with that ID, for example "SELECT * FROM Te区分 WHERE
            ' 区分ID = 3".
            xSql = "SELECT * FROM Te" & xTable & " WHERE " & xTable & "ID = " & xId
        Else
            Exit Sub
        End If

        xCon = New ADODB.Connection
        xCon.Open(strCon)

        xRs = New ADODB.Recordset
        ' A dynamic cursor with optimistic locking is needed here because AddNew and Update write
        ' through this recordset.
        xRs.Open(xSql, xCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Me.LaSagyo.Text = "新 規" Then
            xRs.AddNew()
            xRs.Fields(xTable & "ID").Value = xId
            xRs.Fields(xTable).Value = Me.TextBun.Text
            xRs.Update()
        ElseIf xRs.EOF = False Then
            xRs.Fields(xTable).Value = Me.TextBun.Text
            xRs.Update()
        End If

        'Close処理 
        xRs.Close()
        xCon.Close()
        xRs = Nothing
        xCon = Nothing

        ' The grids are reloaded only after the connection is closed, so they read the committed
        ' data.
        Call DtGridKisetuBB()
        Call DtGridKomokuBB()
        Call DtGridKubunBB()
        Call DtGridSakusyaBB()

    End Sub                                         'MsToroku
#End Region

#Region "マスタ削除"
    ''' <summary>
    ''' Deletes the row with TextNo's ID from the selected table, then rewrites every remaining ID
    ''' as 1, 2, 3 … in ID order. This keeps the IDs contiguous, so myRadioClickBB's last-plus-one
    ''' proposal stays the next free number.
    ''' </summary>
    Private Sub MsSakujo()                          'MsSakujo
        On Error Resume Next

        Dim xCon As ADODB.Connection
        Dim xNo As Byte
        Dim xRs As ADODB.Recordset
        Dim xSql, xTable As String
        Dim xId As Byte

        ' Unlike MsToroku, this check has no upper bound; an ID above 255 makes CByte fail, and On
        ' Error Resume Next carries on.
        If (CDbl(Me.TextNo.Text) > 0) And (Me.TextBun.Text.Length > 0) Then
            xId = CByte(Me.TextNo.Text)
        Else
            Exit Sub
        End If

        If RadioButton6.Checked Then
            xTable = "季節"
        ElseIf RadioButton7.Checked Then
            xTable = "項目"
        ElseIf RadioButton8.Checked Then
            xTable = "区分"
        ElseIf RadioButton9.Checked Then
            xTable = "作者"
        End If

        ' Deletion is allowed only in edit mode, that is, after a grid row was clicked.
        If Me.LaSagyo.Text = "修 正" Then
            xSql = "SELECT * FROM Te" & xTable & " WHERE " & xTable & "ID = " & xId
        Else
            Exit Sub
        End If

        xCon = New ADODB.Connection
        xCon.Open(strCon)

        xRs = New ADODB.Recordset
        xRs.Open(xSql, xCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If xRs.EOF = False Then xRs.Delete()
        ' The recordset is requeried and closed so that the reopen below reads the table without
        ' the deleted row.
        xRs.Requery()
        xRs.Close()

        'データー更新
        xSql = "SELECT * FROM Te" & xTable & " ORDER BY " & xTable & "ID"
        ' The same recordset object is reopened on the full table in ID order for the renumbering
        ' pass.
        xRs.Open(xSql, xCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If xRs.EOF Then ' 開けなかったときも、ここで抜けます
        Else
            xRs.MoveFirst()
            xNo = 0
            While xRs.EOF = False
                ' Worked example: with IDs 1, 2, 3, 4, deleting 2 leaves 1, 3, 4, which this loop
                ' rewrites to 1, 2, 3. xNo is a Byte, so the numbering holds up to 255 rows.
                xNo = CByte(xNo + 1)
                xRs.Fields(xTable & "ID").Value = xNo
                ' Each row is updated before MoveNext, so every new ID is written as the loop
                ' passes it.
                xRs.Update()
                xRs.MoveNext()
            End While
        End If

        'データー再読込み
        xRs.Requery()
        xRs.Close()

        'Close処理 
        xCon.Close()
        xRs = Nothing
        xCon = Nothing

        Call DtGridKisetuBB()
        Call DtGridKomokuBB()
        Call DtGridKubunBB()
        Call DtGridSakusyaBB()

    End Sub                                         'MsSakujo
#End Region

#Region "画面のオープン時起動 : 印刷者設定"
    ''' <summary>
    ''' Fills the form from the settings tables when it opens. The first Te文字 row, in SeNo order,
    ''' supplies the user name and title, and the second row supplies the flags for RadioButton10
    ''' and 11.
    ''' </summary>
    Private Sub myFormOpenStart()                   'myFormOpenStart()
        On Error Resume Next

        Dim xCon As New ADODB.Connection
        xCon.Open(strCon)

        'Open処理 
        Dim xRs As ADODB.Recordset
        Dim xSql As String = "SELECT * FROM Te文字 ORDER BY SeNo"
        xRs = New ADODB.Recordset
        xRs.Open(xSql, xCon, ADODB.CursorTypeEnum.adOpenDynamic)
        If xRs.EOF = False Then
            xRs.MoveFirst()
            ' DBNull checks keep empty columns from overwriting the text boxes' current contents.
            If IsDBNull(xRs.Fields("UzerNam").Value) = False Then Me.TextUzer.Text = xRs.Fields("UzerNam").Value
            If IsDBNull(xRs.Fields("Hyoudai").Value) = False Then Me.TextHyodai.Text = xRs.Fields("Hyoudai").Value
            ' The flags are read after MoveNext; if the table has only one row, reading at EOF
            ' raises errors that On Error Resume Next skips, so both buttons keep their designer
            ' state.
            xRs.MoveNext()
            ' A To flag only enables its button, and the matching Ch flag below checks it, so a
            ' button can be enabled but left unchecked.
            If xRs.Fields("ToHyo").Value = True Then Me.RadioButton10.Enabled = True
            If xRs.Fields("ToIn").Value = True Then Me.RadioButton11.Enabled = True
            If xRs.Fields("HyCh").Value = True Then RadioButton10.Checked = True
            If xRs.Fields("InCh").Value = True Then RadioButton11.Checked = True
        End If
        xRs.Close()

        xSql = "SELECT * FROM TeSettei"
        xRs.Open(xSql, xCon, ADODB.CursorTypeEnum.adOpenDynamic)
        If xRs.EOF = False Then
            xRs.MoveFirst()
            ' Only the first TeSettei row is used; its GrID value is shown in TextBox1.
            TextBox1.Text = xRs.Fields("GrID").Value
        End If
        xRs.Close()
        xCon.Close()

        xRs = Nothing
        xCon = Nothing

        ' Items are appended on every call, so this method must run only once per form instance,
        ' as Form7_Load does.
        ComboBox1.Items.Add("　標準表示")
        ComboBox1.Items.Add("　標準印刷")
        ComboBox1.Items.Add("　自分流表示")
        ComboBox1.Items.Add("　自分流印刷")
        ComboBox1.Text = " 文字設定表示"

    End Sub                                         'myFormOpenStart()
#End Region

    ''' <summary>
    ''' The order matters: the grids are filled first, then the stored settings, and HeCh is read
    ''' only after moHelpKakunin and myPrinterYomikomi have run.
    ''' </summary>
    Private Sub Form7_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = 6
        Me.Left = 12

        Call DtGridKisetu()
        Call DtGridKomoku()
        Call DtGridKubun()
        Call DtGridSakusya()
        Call myFormOpenStart()                      '>>>>>BASICで起動：Open処理

        Call moHelpKakunin(7, 0)
        Call myPrinterYomikomi()                    '>>>>>BASICで起動：プリンター要求
        ' HeCh equal to 10 turns the help radio on with a normal cursor. Any other value shows the
        ' help cursor and resets HeCh to 0.
        If HeCh = 10 Then
            RadioHelp.Checked = True
            Me.Cursor = Cursors.Default
        Else
            RadioHelp.Checked = False
            Me.Cursor = Cursors.Help
            HeCh = 0
        End If
    End Sub

    ''' <summary>
    ''' Opens the font dialog seeded with the current style for this text, or with foNamD/foSaD when
    ''' LaSiz1 reads 0. Sizes are limited to 10–16 points. On OK, the labels store the choice and
    ''' the sample is redrawn.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        '表示：ょん様 俳句名前
        Me.Panel1.Refresh()
        Dim fOrg As Drawing.Font
        If CDbl(Me.LaSiz1.Text) = 0 Then
            fOrg = New Font(foNamD, foSaD)
        Else
            fOrg = New Font(Me.LaFont1.Text, CSng(Me.LaSiz1.Text))
        End If
        With Me.FontDialog1
            .ShowColor = False
            .MinSize = 10
            .MaxSize = 16
            .Font = fOrg
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.LaFont1.Text = .Font.Name
                ' The size is stored as label text, which is why the handlers read it back through
                ' CDbl and CSng.
                Me.LaSiz1.Text = .Font.Size
                Call DrawVerticalStringID(.Font.Name, .Font.Size)
                ' The button is checked only on OK, so cancelling the dialog leaves its state
                ' unchanged.
                Me.RadioButton1.Checked = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same flow as RadioButton1_Click for the second style: defaults foNamA/foSaA, a 12–22 point
    ''' range, and drawing through DrawVerticalStringHaAA.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        '表示：大文字 お題、季語
        Me.Panel1.Refresh()
        Dim fOrg As Drawing.Font
        If CDbl(Me.LaSiz2.Text) = 0 Then
            fOrg = New Font(foNamA, foSaA)
        Else
            fOrg = New Font(Me.LaFont2.Text, CSng(Me.LaSiz2.Text))
        End If

        With Me.FontDialog1
            .ShowColor = False
            .MinSize = 12
            .MaxSize = 22
            .Font = fOrg
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.LaFont2.Text = .Font.Name
                Me.LaSiz2.Text = .Font.Size
                Call DrawVerticalStringHaAA(.Font.Name, .Font.Size)
                Me.RadioButton2.Checked = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same flow for the third style: defaults foNamB/foSaB, a 12–20 point range, and drawing
    ''' through DrawVerticalStringHaBB.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        '表示：大文字 額縁(上）項目
        Me.Panel1.Refresh()
        Dim fOrg As Drawing.Font
        If CDbl(Me.LaSiz3.Text) = 0 Then
            fOrg = New Font(foNamB, foSaB)
        Else
            fOrg = New Font(Me.LaFont3.Text, CSng(Me.LaSiz3.Text))
        End If
        With Me.FontDialog1
            .ShowColor = False
            .MinSize = 12
            .MaxSize = 20
            .Font = fOrg
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.LaFont3.Text = .Font.Name
                Me.LaSiz3.Text = .Font.Size
                Call DrawVerticalStringHaBB(.Font.Name, .Font.Size)
                Me.RadioButton3.Checked = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same flow for the fourth style: defaults foNamC/foSaC, a 10–18 point range, and drawing
    ''' through DrawVerticalStringHaCC.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        '表示：大文字 額縁(左）作者
        Me.Panel1.Refresh()
        Dim fOrg As Drawing.Font
        If CDbl(Me.LaSiz4.Text) = 0 Then
            fOrg = New Font(foNamC, foSaC)
        Else
            fOrg = New Font(Me.LaFont4.Text, CSng(Me.LaSiz4.Text))
        End If
        With Me.FontDialog1
            .ShowColor = False
            .MinSize = 10
            .MaxSize = 18
            .Font = fOrg
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.LaFont4.Text = .Font.Name
                Me.LaSiz4.Text = .Font.Size
                Call DrawVerticalStringHaCC(.Font.Name, .Font.Size)
                Me.RadioButton4.Checked = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same flow for the fifth style: defaults foNamN/foSaN, the smallest range of 8–12 points, and
    ''' drawing through DrawVerticalStringHaDD.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        '表示：注意書き　禁無断転載
        Me.Panel1.Refresh()
        Dim fOrg As Drawing.Font
        If CDbl(Me.LaSiz5.Text) = 0 Then
            fOrg = New Font(foNamN, foSaN)
        Else
            fOrg = New Font(Me.LaFont5.Text, CSng(Me.LaSiz5.Text))
        End If
        With Me.FontDialog1
            .ShowColor = False
            .MinSize = 8
            .MaxSize = 12
            .Font = fOrg
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.LaFont5.Text = .Font.Name
                Me.LaSiz5.Text = .Font.Size
                Call DrawVerticalStringHaDD(.Font.Name, .Font.Size)
                Me.RadioButton5.Checked = True
            End If
        End With
    End Sub

#Region "requery"
    ''' <summary>
    ''' Selects table Z (0 = 季節, 1 = 項目, 2 = 区分, 3 = 作者), switches to new-entry mode and proposes
    ''' the next ID.
    ''' </summary>
    Private Sub myRadioClickBB(ByVal Z As Byte)      'myRadioClickBB
        On Error Resume Next

        Dim xCon As ADODB.Connection
        Dim bInd As Byte = 0
        Dim rb As RadioButton
        Do
            ' This assumes GroupBox2's first four controls are the table radio buttons, in the
            ' same order as RadioButton6 to 9.
            rb = GroupBox2.Controls(bInd)
            rb.Checked = False
            bInd = CByte(bInd + 1)
        Loop While bInd <= 3
        rb = GroupBox2.Controls(Z)
        rb.Checked = True

        Dim xRs As ADODB.Recordset
        Dim xSql, xTable As String
        Select Case Z
            Case 0 : xTable = "季節"
            Case 1 : xTable = "項目"
            Case 2 : xTable = "区分"
            Case 3 : xTable = "作者"
        End Select

        xCon = New ADODB.Connection
        xCon.Open(strCon)

        xRs = New ADODB.Recordset
        Dim xID As Integer
        xSql = "SELECT * FROM Te" & xTable & " ORDER BY " & xTable & "ID"
        xRs.Open(xSql, xCon, ADODB.CursorTypeEnum.adOpenDynamic)
        If xRs.EOF = False Then
            ' Because the query is ordered by ID, the last row holds the largest ID. If the last
            ' ID is 7, the proposal is 8; an empty table proposes 1.
            xRs.MoveLast()
            xID = CInt(xRs.Fields(xTable & "ID").Value + 1)
        Else
            xID = 1
        End If
        xRs.Close()

        'Close処理 
        xCon.Close()
        xRs = Nothing
        xCon = Nothing

        Me.LaSagyo.ForeColor = Color.Red
        Me.LaSagyo.Text = "新 規"
        Me.TextNo.Text = CStr(xID)
        Me.TextBun.Text = ""
        Me.TextA.Focus()

    End Sub                                          'myRadioClickBB
#End Region

    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        Call myRadioClickBB(0)
    End Sub
    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        Call myRadioClickBB(1)
    End Sub
    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        Call myRadioClickBB(2)
    End Sub
    Private Sub RadioButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        Call myRadioClickBB(3)
    End Sub

#Region "データグリッドのクリック"
    ''' <summary>
    ''' Checks only radio button Z in GroupBox2, using the same index order as myRadioClickBB, and
    ''' switches to edit mode so that Button1 updates and Button3 deletes.
    ''' </summary>
    Private Sub myDataGridMouseUp(ByVal Z As Byte)  'myDataGridMouseUp
        Dim bInd As Byte = 0
        Dim rb As RadioButton
        Do
            rb = GroupBox2.Controls(bInd)
            rb.Checked = False
            bInd = CByte(bInd + 1)
        Loop While bInd <= 3
        rb = GroupBox2.Controls(Z)
        rb.Checked = True

        Me.LaSagyo.ForeColor = Color.DarkBlue
        Me.LaSagyo.Text = "修 正"
        Me.TextA.Focus()
    End Sub                                         'myDataGridMouseUp
#End Region

    Private Sub DataGrid2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid2.MouseUp
        On Error Resume Next

        Dim Row As Integer
        ' HitTest gives a row of -1 when the click is not on a data row; in that case the text
        ' boxes keep their values, but the form still switches to edit mode.
        Dim hti As DataGrid.HitTestInfo = CType(sender, DataGrid).HitTest(e.X, e.Y)
        Row = hti.Row
        If Row >= 0 Then
            ' Column 0 is taken as the ID and column 1 as the text, matching the fields MsToroku
            ' and MsSakujo use.
            Me.TextNo.Text = DataGrid2(Row, 0)
            Me.TextBun.Text = DataGrid2(Row, 1)
        End If

        ' Index 0 ties this grid to 季節; the other grid handlers pass 1, 2 and 3.
        Call myDataGridMouseUp(0)

    End Sub

    Private Sub DataGrid3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid3.MouseUp
        On Error Resume Next

        Dim Row As Integer
        Dim hti As DataGrid.HitTestInfo = CType(sender, DataGrid).HitTest(e.X, e.Y)
        Row = hti.Row
        If Row >= 0 Then
            Me.TextNo.Text = DataGrid3(Row, 0)
            Me.TextBun.Text = DataGrid3(Row, 1)
        End If

        Call myDataGridMouseUp(1)

    End Sub

    Private Sub DataGrid4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid4.MouseUp
        On Error Resume Next

        Dim Row As Integer
        Dim hti As DataGrid.HitTestInfo = CType(sender, DataGrid).HitTest(e.X, e.Y)
        Row = hti.Row
        If Row >= 0 Then
            Me.TextNo.Text = DataGrid4(Row, 0)
            Me.TextBun.Text = DataGrid4(Row, 1)
        End If

        Call myDataGridMouseUp(2)

    End Sub

    Private Sub DataGrid5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid5.MouseUp
        On Error Resume Next

        Dim Row As Integer
        Dim hti As DataGrid.HitTestInfo = CType(sender, DataGrid).HitTest(e.X, e.Y)
        Row = hti.Row
        If Row >= 0 Then
            Me.TextNo.Text = DataGrid5(Row, 0)
            Me.TextBun.Text = DataGrid5(Row, 1)
        End If

        Call myDataGridMouseUp(3)

    End Sub

    ''' <summary>
    ''' Saves the entry, then clears both fields. Because LaSagyo is not reset, the next save stays
    ''' in the same mode.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call MsToroku()
        Me.TextNo.Text = ""
        Me.TextBun.Text = ""
        Me.TextA.Focus()
    End Sub

    ''' <summary>
    ''' Clears the fields without touching the database or the mode label.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.TextNo.Text = ""
        Me.TextBun.Text = ""
        Me.TextA.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the current entry only in edit mode, then clears the fields whether or not a row was
    ''' removed.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call MsSakujo()                             'MsSakujo
        Me.TextNo.Text = ""
        Me.TextBun.Text = ""
        Me.TextA.Focus()
    End Sub

End Class
