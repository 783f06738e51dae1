' Lets the user pick fonts and sizes for two layouts, stores them in the first two rows of the
' Te文字 table through ADODB, and marks which row is in use. ComboBox1's index picks the layout.
' Indices 0 and 1 use the first row (SeNo 1) and indices 2 and 3 the second (SeNo 2); indices 0
' and 2 cover all five font slots, while 1 and 3 cover only the two In* slots.
' ComboBox1_SelectedIndexChanged loads a row into the labels, and Button5 writes the labels back
' and reloads the shared fo* values from the HyCh row. The two radio buttons call SiyouMojiSetei
' to move the HyCh or InCh flag between the rows, and each database handler opens and closes its
' own connection from strCon.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Drawing
Imports System.Drawing.Printing
Partial Public Class Form7
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

	''' <summary>
	''' GroupBox3's children are addressed by position: the handlers clear the first five as text
	''' and set the next five to 0. GroupBox1's first three children are enabled or disabled per
	''' layout.
	''' </summary>
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
#End Region 
	
	
	''' <summary>
	''' Checks that the slots the chosen layout needs have sizes, writes the labels into the
	''' matching Te文字 row, then reloads the fo* values from whichever row carries HyCh.
	''' </summary>
	Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
		On Error Resume Next
		TextA.Focus()
		Dim strSql As String
		Dim Xki As Byte '選択index

        Dim rec As ADODB.Recordset

		' If nothing is selected, SelectedIndex is -1, and assigning it to a Byte overflows. On
		' Error Resume Next skips that assignment, so Xki stays 10 and the final Else exits
		' without touching the database.
		Xki = 10
		Xki = ComboBox1.SelectedIndex
		If Xki = 2 Then 'イラ句＋見出し
			' Full layouts need all five sizes above zero. Button6 writes "0" into the size slots,
			' so a cleared slot fails this check and blocks the save.
			If CDbl(LaSiz1.Text) > 0 And CDbl(LaSiz2.Text) > 0 And CDbl(LaSiz3.Text) > 0 And CDbl(LaSiz4.Text) > 0 And CDbl(LaSiz5.Text) > 0 Then
			Else
				MsgBox("　全ての文字を設定して下さい。", , " 楽し句")
				Exit Sub
			End If
		ElseIf Xki = 3 Then 'イラ句タイトル
			' Title layouts check only slots 4 and 5, the only two they save.
			If CDbl(LaSiz4.Text) > 0 And CDbl(LaSiz5.Text) > 0 Then
			Else
				MsgBox("　全ての文字を設定して下さい。", , " 楽し句")
				Exit Sub
			End If
		ElseIf Xki = 0 Then
			If CDbl(LaSiz1.Text) > 0 And CDbl(LaSiz2.Text) > 0 And CDbl(LaSiz3.Text) > 0 And CDbl(LaSiz4.Text) > 0 And CDbl(LaSiz5.Text) > 0 Then
			Else
				MsgBox("　全ての文字を設定して下さい。", , " 楽し句")
				Exit Sub
			End If
		ElseIf Xki = 1 Then 'タイトル
			If CDbl(LaSiz4.Text) > 0 And CDbl(LaSiz5.Text) > 0 Then
			Else
				MsgBox("　全ての文字を設定して下さい。", , " 楽し句")
				Exit Sub
			End If
		Else
			Exit Sub
		End If
		Dim cn As ADODB.Connection
		cn = New ADODB.Connection
		cn.Open(strCon)

		rec = New ADODB.Recordset
		' There is no ORDER BY here, so "first" and "second" row mean the order the provider
		' returns.
		strSql = "SELECT * FROM Te文字"
		rec.Open(strSql, cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		If Not rec.EOF Then
			rec.MoveFirst()
			' Indices 2 and 3 move to the second row; indices 0 and 1 stay on the first.
			If Xki > 1 And Xki < 4 Then
				rec.MoveNext()
			End If
			If Xki = 0 Or Xki = 2 Then 'イラ句＋見出し ,どちらも有り
				rec.Fields("NamD").Value = LaFont1.Text '書式データを記録する
				rec.Fields("NamA").Value = LaFont2.Text
				rec.Fields("NamB").Value = LaFont3.Text
				rec.Fields("NamC").Value = LaFont4.Text
				rec.Fields("NamN").Value = LaFont5.Text
				rec.Fields("SizD").Value = LaSiz1.Text
				' SizE has no label on this form and is stored as 12 every time.
				rec.Fields("SizE").Value = 12 '直書
				rec.Fields("SizA").Value = LaSiz2.Text
				rec.Fields("SizB").Value = LaSiz3.Text
				rec.Fields("SizC").Value = LaSiz4.Text
				rec.Fields("SizN").Value = LaSiz5.Text
				' ComboBox1_SelectedIndexChanged tests ToHyo before loading; without it, this
				' layout is reported as not registered.
				rec.Fields("ToHyo").Value = True '登録する
				rec.Update()
				' RadioButton10 becomes clickable only after the second row's full layout has been
				' saved.
				If Xki = 2 Then RadioButton10.Enabled = True '見出しの横にラジオボタン
			ElseIf Xki = 1 Or Xki = 3 Then 'イラ句のみ　見出しのみ，どちらか
				rec.Fields("InHaiku").Value = LaFont4.Text
				rec.Fields("InNam").Value = LaFont5.Text
				rec.Fields("InHaSiz").Value = LaSiz4.Text
				rec.Fields("InNaSiz").Value = LaSiz5.Text
				' ToIn plays the same role for the title fields that ToHyo plays for the full set.
				rec.Fields("ToIn").Value = True '登録する
				rec.Update()
				If Xki = 3 Then RadioButton11.Enabled = True '見出しの横にラジオボタン
			End If
			rec.Requery()
		End If
		rec.Close()


		' The Boolean is concatenated as its text "True". If no row carries HyCh, EOF is hit and
		' the fo* values keep what they held before.
		strSql = "SELECT * FROM Te文字 WHERE HyCh = " & True
		rec.Open(strSql, cn, ADODB.CursorTypeEnum.adOpenDynamic)
		If Not rec.EOF Then
			foNamA = rec.Fields("NamA").Value
			foSaA = rec.Fields("SizA").Value

			foNamB = rec.Fields("NamB").Value
			foSaB = rec.Fields("SizB").Value

			foNamC = rec.Fields("NamC").Value
			foSaC = rec.Fields("SizC").Value

			foNamD = rec.Fields("NamD").Value
			foSaD = rec.Fields("SizD").Value
			foSaE = rec.Fields("SizE").Value

			foNamN = rec.Fields("NamN").Value
			foSaN = rec.Fields("SizN").Value
		End If
		rec.Close()

		cn.Close()

		rec = Nothing
		cn = Nothing
	End Sub
	''' <summary>
	''' Blanks the font slots, zeroes the size slots, unchecks the size buttons and disables
	''' GroupBox1 until a layout is chosen again.
	''' </summary>
	Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click 'クリア
		On Error Resume Next
		Panel1.Refresh()
		Dim X As Byte
		For X = 0 To 4
			GroupBox3.Controls.Item(X).Text = ""
			' With Option Strict Off, the number 0 is assigned to Text as the string "0".
			GroupBox3.Controls.Item(X + 5).Text = 0
			CType(GroupBox1.Controls.Item(X), RadioButton).Checked = False '大きさラジオボタン
			GroupBox1.Enabled = False
		Next X
		ComboBox1.Text = " 文字設定表示"
		TextA.Focus()
	End Sub
	Private Sub Form7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Select Case e.KeyCode
			Case Keys.Enter 'エンターキーを押した時
				' Enter moves focus to the next tab stop, wrapping past the last control.
				Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
		End Select
	End Sub
	''' <summary>
	''' Loads the layout chosen in ComboBox1 from its Te文字 row into the labels and passes each font
	''' and size pair to the vertical drawing routines.
	''' </summary>
	Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
		On Error Resume Next
		Panel1.Refresh()
		Dim X As Byte
		Dim Xki As Byte
        Dim strSql As String

		' Clearing first means slots a title layout does not use stay blank rather than showing
		' the previous layout's values.
		For X = 0 To 4
			GroupBox3.Controls.Item(X).Text = "" '表示文字の書式
			GroupBox3.Controls.Item(X + 5).Text = 0 '表示文字の書式
		Next X

		Xki = ComboBox1.SelectedIndex
        ' For example, index 3 reads SeNo 2 and disables GroupBox1's first three children; index 2
        ' reads the same row with them enabled.
        Select Case Xki
            Case 0
                strSql = "SELECT * FROM Te文字 WHERE SeNo = 1"
                GroupBox1.Enabled = True
                For X = 0 To 2
                    GroupBox1.Controls.Item(X).Enabled = True
                Next X
            Case 1
                strSql = "SELECT * FROM Te文字 WHERE SeNo = 1"
                GroupBox1.Enabled = True
                For X = 0 To 2
                    GroupBox1.Controls.Item(X).Enabled = False
                Next X
            Case 2
                strSql = "SELECT * FROM Te文字 WHERE SeNo = 2"
                GroupBox1.Enabled = True
                For X = 0 To 2
                    GroupBox1.Controls.Item(X).Enabled = True
                Next X
            Case 3
                strSql = "SELECT * FROM Te文字 WHERE SeNo = 2"
                GroupBox1.Enabled = True
                For X = 0 To 2
                    GroupBox1.Controls.Item(X).Enabled = False
                Next X
        End Select

        Dim cn As ADODB.Connection
        Dim rec As ADODB.Recordset

        cn = New ADODB.Connection
        cn.Open(strCon)

        rec = New ADODB.Recordset
        rec.Open(strSql, cn, ADODB.CursorTypeEnum.adOpenDynamic)
        If Not rec.EOF Then
            rec.MoveFirst()
            If Xki = 0 Or Xki = 2 Then 'イラ句＋見出し
                ' When ToHyo is not set, the labels stay blank and only the message is shown.
                If rec.Fields("ToHyo").Value = True Then
                    LaFont1.Text = rec.Fields("NamD").Value
                    LaFont2.Text = rec.Fields("NamA").Value
                    LaFont3.Text = rec.Fields("NamB").Value
                    LaFont4.Text = rec.Fields("NamC").Value
                    LaFont5.Text = rec.Fields("NamN").Value
                    LaSiz1.Text = rec.Fields("SizD").Value
                    LaSiz2.Text = rec.Fields("SizA").Value
                    LaSiz3.Text = rec.Fields("SizB").Value
                    LaSiz4.Text = rec.Fields("SizC").Value
                    LaSiz5.Text = rec.Fields("SizN").Value
                    DrawVerticalStringID(rec.Fields("NamD").Value, rec.Fields("SizD").Value)
                    DrawVerticalStringHaAA(rec.Fields("NamA").Value, rec.Fields("SizA").Value)
                    DrawVerticalStringHaBB(rec.Fields("NamB").Value, rec.Fields("SizB").Value)
                    DrawVerticalStringHaCC(rec.Fields("NamC").Value, rec.Fields("SizC").Value)
                    DrawVerticalStringHaDD(rec.Fields("NamN").Value, rec.Fields("SizN").Value)
                Else
                    MsgBox(ComboBox1.Text & "　は、登録されていません。　", , " 楽し句")
                End If
            ElseIf Xki = 1 Or Xki = 3 Then 'イラ句のみ　見出しのみ，どちらか
                If rec.Fields("ToIn").Value = True Then
                    LaFont4.Text = rec.Fields("InHaiku").Value
                    LaFont5.Text = rec.Fields("InNam").Value
                    LaSiz4.Text = rec.Fields("InHaSiz").Value
                    LaSiz5.Text = rec.Fields("InNaSiz").Value
                    ' Title layouts fill and draw only slots 4 and 5, through HaBB and HaDD.
                    DrawVerticalStringHaBB(rec.Fields("InHaiku").Value, rec.Fields("InHaSiz").Value)
                    DrawVerticalStringHaDD(rec.Fields("InNam").Value, rec.Fields("InNaSiz").Value)
                Else
                    MsgBox(ComboBox1.Text & "　は、登録されていません。　", , " 楽し句")
                End If
            End If
        End If
        rec.Close()

        cn.Close()
        rec = Nothing
        cn = Nothing

        TextA.Focus()
    End Sub
	''' <summary>
	''' Moves a flag between the first two rows. D picks the flag (0 is HyCh, 1 is InCh) and Z picks
	''' the row (0 is the first, 1 is the second). Each branch sets the flag on one row and clears
	''' it on the other.
	''' </summary>
	Private Sub SiyouMojiSetei(ByVal D As Byte, ByVal Z As Byte) 'イラ句
		On Error Resume Next 'エラーは無視
        Dim X As Byte
        Dim b As Byte = 0
        Dim MO As Label
        Dim strSql As String

        Dim cn As ADODB.Connection
        Dim rec As ADODB.Recordset

        cn = New ADODB.Connection
        cn.Open(strCon)

        rec = New ADODB.Recordset
        ' ORDER BY SeNo makes the first row SeNo 1, and MoveNext reaches SeNo 2.
        strSql = "SELECT * FROM Te文字 ORDER BY SeNo"
        rec.Open(strSql, cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic) '全件から行を選択
        If Not rec.EOF Then
            rec.MoveFirst()
            If D = 0 Then 'Ｄ＝0なら  イラ句
                If Z = 0 Then '新規にする
                    rec.Fields("HyCh").Value = True
                    rec.Update()
                    rec.MoveNext()
                    rec.Fields("HyCh").Value = False
                    rec.Update()
                ElseIf Z = 1 Then '表示にする
                    ' Switching HyCh to the second row requires ComboBox1 at index 2 and text in
                    ' all ten GroupBox3 children, each read as a Label.
                    If ComboBox1.SelectedIndex <> 2 Then
                        b = 1
                    End If
                    For X = 0 To 9
                        MO = GroupBox3.Controls.Item(X)
                        If MO.Text.Length = 0 Then
                            b = 1
                        End If
                    Next
                    ' This early exit skips the cleanup at the end, so it closes the recordset and
                    ' connection itself. It also unchecks the radio button that the click handler
                    ' has just checked.
                    If b = 1 Then
                        rec.Close()
                        cn.Close()
                        rec = Nothing
                        cn = Nothing
                        RadioButton10.Checked = False
                        MsgBox(" 文字の設定を新規にするか、以前の設定を表示して下さい。[ 文字設定表示 ] ", , " 楽し句")
                        Exit Sub
                    End If
                    rec.Fields("HyCh").Value = False
                    rec.Update()
                    rec.MoveNext()
                    rec.Fields("HyCh").Value = True
                    rec.Update()
                End If
            ElseIf D = 1 Then 'Ｄ＝1なら  タイトル
                If Z = 0 Then '新規にする
                    rec.Fields("InCh").Value = True
                    rec.Update()
                    rec.MoveNext()
                    rec.Fields("InCh").Value = False
                    rec.Update()
                ElseIf Z = 1 Then '表示にする
                    ' X = 3 and 4 read children 3 and 4; X = 5 and 6 add 3 and read children 8 and
                    ' 9, the two title slots.
                    For X = 3 To 6
                        If X < 5 Then
                            MO = GroupBox3.Controls.Item(X)
                        Else
                            MO = GroupBox3.Controls.Item(X + 3)
                        End If
                        If MO.Text.Length = 0 Then
                            b = 1
                        End If
                    Next
                    If ComboBox1.SelectedIndex <> 3 Then
                        b = 1
                    End If
                    If b = 1 Then
                        rec.Close()
                        cn.Close()
                        rec = Nothing
                        cn = Nothing
                        RadioButton11.Checked = False
                        MsgBox(" 文字の設定を新規にするか、以前の設定を表示して下さい。[ 文字設定表示 ] ", , " 楽し句")
                        Exit Sub
                    End If
                    rec.Fields("InCh").Value = False
                    rec.Update()
                    rec.MoveNext()
                    rec.Fields("InCh").Value = True
                    rec.Update()
                End If
            End If
            ' Requery rereads the rows after the two updates, before the recordset is closed.
            rec.Requery()
        End If
        rec.Close()

        cn.Close()
        rec = Nothing
        cn = Nothing

    End Sub
    ''' <summary>
    ''' Toggles the button by hand. Going from unchecked to checked tries to move HyCh to the second
    ''' row, and SiyouMojiSetei unchecks it again if validation fails. Going from checked to
    ''' unchecked moves HyCh back to the first row.
    ''' </summary>
    Private Sub RadioButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
        If RadioButton10.Checked = True Then
            RadioButton10.Checked = False
            SiyouMojiSetei(0, 0)
        Else
            RadioButton10.Checked = True
            SiyouMojiSetei(0, 1)
        End If
        moStartBB() '表示の文字を HyCh の行から読み直す
        TextA.Focus()
    End Sub
    ''' <summary>
    ''' Same toggle for InCh. No display reload follows here.
    ''' </summary>
    Private Sub RadioButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click
        If RadioButton11.Checked = True Then
            RadioButton11.Checked = False
            SiyouMojiSetei(1, 0)
        Else
            RadioButton11.Checked = True
            SiyouMojiSetei(1, 1)
        End If
        TextA.Focus()
    End Sub
    ''' <summary>
    ''' Stores the text in Hyoudai on the first row only. Empty text leaves the stored value
    ''' unchanged.
    ''' </summary>
    Private Sub TextHyodai_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextHyodai.LostFocus
        On Error Resume Next
        Dim cn As ADODB.Connection
        Dim rec As ADODB.Recordset
        Dim strSql As String
        If TextHyodai.Text.Length > 0 Then
            cn = New ADODB.Connection
            cn.Open(strCon)
            strSql = "SELECT * FROM Te文字"
            rec = New ADODB.Recordset
            rec.Open(strSql, cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rec.EOF Then
                rec.MoveFirst()
                rec.Fields("Hyoudai").Value = TextHyodai.Text
                rec.Update()
                rec.Requery()
            End If
            rec.Close()
            rec = Nothing
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Stores the text in UzerNam on the first row; empty text is not written.
    ''' </summary>
    Private Sub TextUzer_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextUzer.LostFocus
        On Error Resume Next
        Dim cn As ADODB.Connection
        Dim rec As ADODB.Recordset
        Dim strSql As String
        If TextUzer.Text.Length > 0 Then
            cn = New ADODB.Connection
            cn.Open(strCon)
            strSql = "SELECT * FROM Te文字"
            rec = New ADODB.Recordset
            rec.Open(strSql, cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rec.EOF Then
                rec.MoveFirst()
                rec.Fields("UzerNam").Value = TextUzer.Text
                rec.Update()
                rec.Requery()
            End If
            rec.Close()
            rec = Nothing
            cn.Close()
            cn = Nothing
        End If
    End Sub
    ''' <summary>
    ''' After moHelpKakunin, HeCh equal to 10 hides myFoHyo, checks RadioHelp and restores the
    ''' normal cursor. Any other value unchecks RadioHelp and shows the help cursor.
    ''' </summary>
    Private Sub LaHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LaHelp.Click
        Call moHelpKakunin(7, 1)
        If HeCh = 10 Then
            myFoHyo.Visible = False
            RadioHelp.Checked = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Else
            RadioHelp.Checked = False
            Me.Cursor = System.Windows.Forms.Cursors.Help
        End If
        TextA.Focus()
    End Sub
	''' <summary>
	''' Hides both help windows and resets HeCh to 0, but only while RadioHelp is unchecked.
	''' </summary>
	Private Sub myAnClos()
		On Error Resume Next
		If RadioHelp.Checked = False Then
			HeCh = 0
			myFoHyo.Visible = False
			myFoHyoB.Visible = False
		End If
	End Sub
	''' <summary>
	''' Callers must set intHo and intBa first, because they become myFoHyo's position. intNo is Z +
	''' 50; for example, GroupBox3 passes 3, giving 53.
	''' </summary>
	Private Sub myAnHouj(ByVal Z As Byte)
		On Error Resume Next
		' HeCh 0 means hidden and 1 means shown; any value of 2 or more, such as the 10 tested in
		' LaHelp_Click, suppresses the window.
		If RadioHelp.Checked = False And HeCh < 2 Then
			intNo = Z + 50
			myFoHyo.Left = intHo
			myFoHyo.Top = intBa
			If HeCh = 1 Then
				myFoHyo.Activate()
				' Reactivating this form after the help window keeps keyboard focus here.
				Me.Activate()
			Else
				HeCh = 1
				myFoHyo.Visible = True
				Me.Activate()
			End If
		End If
	End Sub
    Private Sub Panel2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.MouseEnter

        intHo = 490 : intBa = 230
        myAnHouj(1)
    End Sub
    Private Sub GroupBox2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox2.MouseEnter
        intHo = 490 : intBa = 340
        myAnHouj(2)
    End Sub
    Private Sub GroupBox3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox3.MouseEnter
        intHo = 130 : intBa = 190
        myAnHouj(3)
    End Sub
    ''' <summary>
    ''' ComboBox1 uses the second window, myFoHyoB, at a fixed spot and sets intNo to 54 directly,
    ''' after closing the other window through myAnClos.
    ''' </summary>
    Private Sub ComboBox1_MouseEnter(ByVal sender As [Object], ByVal e As EventArgs) Handles ComboBox1.MouseEnter
        If RadioHelp.Checked = False Then
            Call myAnClos()
            intNo = 54
            myFoHyoB.Visible = True
            myFoHyoB.Left = 130
            myFoHyoB.Top = 160
        End If
    End Sub
    Private Sub ComboBox2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.MouseEnter
        intHo = 300 : intBa = 450
        myAnHouj(5)
    End Sub
    ''' <summary>
    ''' Moving onto Panel1 or the bare form closes any help window shown by the hovers above.
    ''' </summary>
    Private Sub Panel1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter
        myAnClos()
    End Sub
    Private Sub Form7_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
        myAnClos()
    End Sub

	''' <summary>
	''' Lists every installed printer in ComboBox2, then selects the stored printer name if there is
	''' one.
	''' </summary>
	Private Sub myPrinterYomikomi()
		On Error Resume Next
		Dim PKNam As String
		For Each PKNam In Printing.PrinterSettings.InstalledPrinters
			With ComboBox2.Items
                .Add(PKNam)
			End With
		Next
		' A name shorter than three characters counts as no stored printer. In that case, a single
		' installed printer is selected and applied through myPrinterSetei.
		If moPrinter.Length < 3 Then
			If ComboBox2.Items.Count = 1 Then
				ComboBox2.SelectedIndex = 0
				Call myPrinterSetei()
			End If
		Else
			ComboBox2.Text = moPrinter
		End If
	End Sub
End Class
