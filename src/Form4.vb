Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ' 選択印刷準備画面 : 検索した句を Te俳句Copy に入れ、印刷用 (Ch) と 修正・表示用 (選択) に印を付ける

    ''' <summary>
    ''' DataGrid1 の列の形 (Te俳句Copy) を作ります。句は選択編集画面の文字 (B) で表示します。
    ''' 同じ MappingName の形は二度は足せないので、Form4_Load から一度だけ呼びます。
    ''' </summary>
    Private Sub DtGridSettei()
        On Error Resume Next
        Dim Gtbl As System.Windows.Forms.DataGridTableStyle
        Gtbl = New System.Windows.Forms.DataGridTableStyle
        Dim Gcol As System.Windows.Forms.DataGridTextBoxColumn
        Dim Gchk As System.Windows.Forms.DataGridBoolColumn

        '列の色と行色の設定
        Gtbl.MappingName = "Te俳句Copy"
        Gtbl.AlternatingBackColor = System.Drawing.Color.Ivory
        Gtbl.BackColor = System.Drawing.Color.Ivory
        Gtbl.HeaderBackColor = System.Drawing.Color.CadetBlue
        Gtbl.HeaderForeColor = System.Drawing.Color.Ivory
        Gtbl.HeaderFont = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular)
        Gtbl.GridLineColor = System.Drawing.Color.Wheat
        Gtbl.GridLineStyle = DataGridLineStyle.Solid
        Gtbl.PreferredRowHeight = 22
        Gtbl.AllowSorting = False

        '全体の環境設定
        DataGrid1.BackgroundColor = System.Drawing.Color.Ivory
        DataGrid1.Font = New System.Drawing.Font(foNamB, foSaB)
        DataGrid1.CaptionVisible = False
        DataGrid1.DataMember = ""
        DataGrid1.FlatMode = True
        DataGrid1.RowHeaderWidth = 12
        DataGrid1.TableStyles.Add(Gtbl)

        ' 印刷 と 選択 のほかは、見るだけの列
        Gcol = New System.Windows.Forms.DataGridTextBoxColumn
        Gcol.MappingName = "俳句ID"
        Gcol.HeaderText = "ID"
        Gcol.Width = 44
        Gcol.Alignment = HorizontalAlignment.Center
        Gcol.ReadOnly = True
        Gtbl.GridColumnStyles.Add(Gcol)

        Gcol = New System.Windows.Forms.DataGridTextBoxColumn
        Gcol.MappingName = "作日"
        Gcol.HeaderText = "日付"
        ' Format applies to the DateTime column built in DtGridHaikuCopy. A Null 作日 is shown as
        ' empty through NullText instead of the default null text.
        Gcol.Format = "yyyy/MM/dd"
        Gcol.NullText = ""
        Gcol.Width = 96
        Gcol.Alignment = HorizontalAlignment.Center
        Gcol.ReadOnly = True
        Gtbl.GridColumnStyles.Add(Gcol)

        Gcol = New System.Windows.Forms.DataGridTextBoxColumn
        Gcol.MappingName = "俳句"
        Gcol.HeaderText = "　俳　句"
        Gcol.Width = 300
        Gcol.Alignment = HorizontalAlignment.Left
        Gcol.ReadOnly = True
        Gtbl.GridColumnStyles.Add(Gcol)

        Gcol = New System.Windows.Forms.DataGridTextBoxColumn
        Gcol.MappingName = "作者"
        Gcol.HeaderText = "　作者"
        ' 作者ID 0 で登録した句は、作者が空 (Null)
        Gcol.NullText = ""
        Gcol.Width = 100
        Gcol.Alignment = HorizontalAlignment.Left
        Gcol.ReadOnly = True
        Gtbl.GridColumnStyles.Add(Gcol)

        ' AllowNull を切るので、クリックは 印あり と 印なし を行き来するだけ
        Gchk = New System.Windows.Forms.DataGridBoolColumn
        ' Ch and 選択 are the only columns the user can change, and DtGridKakimodosi writes exactly
        ' these two back.
        Gchk.MappingName = "Ch"
        Gchk.HeaderText = "印刷"
        Gchk.Width = 44
        Gchk.AllowNull = False
        Gtbl.GridColumnStyles.Add(Gchk)

        Gchk = New System.Windows.Forms.DataGridBoolColumn
        Gchk.MappingName = "選択"
        Gchk.HeaderText = "選択"
        Gchk.Width = 44
        Gchk.AllowNull = False
        Gtbl.GridColumnStyles.Add(Gchk)
    End Sub

    ''' <summary>
    ''' Te俳句Copy (最後の検索の結果) を 俳句ID 順に DataGrid1 に入れ、句の数を LaKusu に出します。
    ''' </summary>
    Private Sub DtGridHaikuCopy()
        On Error Resume Next
        Dim aConn As ADODB.Connection
        Dim aRst As ADODB.Recordset
        ' A new DataSet is built and bound on each call. Any marks in the grid that
        ' DtGridKakimodosi has not written back are lost when the list is reloaded, for example by
        ' a new search.
        Dim aDSet1 As New DataSet("HaSen")
        Dim aDTBle1 As DataTable = aDSet1.Tables.Add("Te俳句Copy")
        Dim i As Integer = 0
        aDTBle1.Columns.Add("俳句ID", Type.GetType("System.Int32"))
        aDTBle1.Columns.Add("作日", Type.GetType("System.DateTime"))
        aDTBle1.Columns.Add("俳句", Type.GetType("System.String"))
        aDTBle1.Columns.Add("作者", Type.GetType("System.String"))
        ' Ch and 選択 are Boolean columns, so the DataGridBoolColumn styles can show them as check
        ' boxes.
        aDTBle1.Columns.Add("Ch", Type.GetType("System.Boolean"))
        aDTBle1.Columns.Add("選択", Type.GetType("System.Boolean"))

        aConn = New ADODB.Connection
        aConn.Open(strCon)
        aRst = New ADODB.Recordset
        aRst.Open("SELECT * FROM Te俳句Copy ORDER BY 俳句ID", aConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)
        If aRst.EOF Then
        Else
            aRst.MoveFirst()
            While Not aRst.EOF
                ' Values are taken in the same order the columns were added. 俳句ID comes first, and
                ' it is the value DtGridKakimodosi later matches on.
                aDTBle1.Rows.Add(New Object() {aRst.Fields("俳句ID").Value, aRst.Fields("作日").Value, aRst.Fields("俳句").Value, _
                                               aRst.Fields("作者").Value, aRst.Fields("Ch").Value, aRst.Fields("選択").Value})
                i = i + 1
                aRst.MoveNext()
            End While
        End If
        aRst.Close()
        aConn.Close()
        aRst = Nothing
        aConn = Nothing

        'データセットをセットする
        DataGrid1.SetDataBinding(aDSet1, "Te俳句Copy")
        ' i is the number of rows read, so an empty Te俳句Copy shows 0.
        LaKusu.Text = i
    End Sub

    ''' <summary>
    ''' 表に見えている 印刷 (Ch) と 選択 を、俳句ID の同じ Te俳句Copy の行に書き戻します。
    ''' 返すのは、印刷 に印のある行の数です。
    ''' </summary>
    Private Function DtGridKakimodosi() As Integer
        On Error Resume Next
        Dim aConn As ADODB.Connection
        Dim aRst As ADODB.Recordset
        Dim aDTBle1 As DataTable
        Dim aRow As DataRow
        Dim i As Integer = 0

        ' クリックしたばかりの印は、まだセルの中にあるので、先に表へ確定します。
        DataGrid1.EndEdit(DataGrid1.TableStyles("Te俳句Copy").GridColumnStyles(DataGrid1.CurrentCell.ColumnNumber), DataGrid1.CurrentCell.RowNumber, False)
        ' The table comes from the DataSet that DtGridHaikuCopy bound, so it holds the user's
        ' current marks.
        aDTBle1 = CType(DataGrid1.DataSource, DataSet).Tables("Te俳句Copy")

        aConn = New ADODB.Connection
        aConn.Open(strCon)
        aRst = New ADODB.Recordset
        ' adLockOptimistic lets each matched record be changed and saved with Update.
        aRst.Open("SELECT * FROM Te俳句Copy ORDER BY 俳句ID", aConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If aRst.EOF Then ' 開けなかったときも、ここで抜けます
        Else
            aRst.MoveFirst()
            ' Each record is matched against the grid rows by 俳句ID with a linear scan, so the work
            ' grows as records times rows. A record with no matching grid row keeps its stored
            ' marks.
            While Not aRst.EOF
                For Each aRow In aDTBle1.Rows
                    ' Equals は、表に足された空の行 (ID なし) では False になります。
                    If aRst.Fields("俳句ID").Value.Equals(aRow("俳句ID")) Then
                        aRst.Fields("Ch").Value = aRow("Ch")
                        aRst.Fields("選択").Value = aRow("選択")
                        aRst.Update()
                        ' Only Ch marks are counted; 選択 is written but not counted. For example,
                        ' grid rows 3 and 5 with Ch set only on 5 update both records and return
                        ' 1.
                        If aRow("Ch").Equals(True) Then i = i + 1
                        ' Exit For stops at the first grid row with that ID, so each record is
                        ' written and counted at most once.
                        Exit For
                    End If
                Next
                aRst.MoveNext()
            End While
        End If
        aRst.Close()
        aConn.Close()
        aRst = Nothing
        aConn = Nothing
        Return i
    End Function

    ''' <summary>
    ''' The styles are set up before the first load, so the bound table picks up its column styles.
    ''' </summary>
    Private Sub Form4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call DtGridSettei()
        Call DtGridHaikuCopy()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '検索する
        On Error Resume Next
        Dim KS, KO, KU, SA As Byte
        ' 0～255 の数字でない ID は読めずに 0 (条件なし) のままで、その 0 を入れ直して見せます。
        KS = CByte(TextBox1.Text)
        KO = CByte(TextBox2.Text)
        KU = CByte(TextBox3.Text)
        SA = CByte(TextBox4.Text)
        TextBox1.Text = KS
        TextBox2.Text = KO
        TextBox3.Text = KU
        TextBox4.Text = SA
        ' 日付は、から だけ 10、まで だけ 11、両方 12、どちらもなし 0 (日付の条件なし)
        moSW = 0
        ' moDyA and moDyB are not cleared here, so a box without a valid date keeps its earlier
        ' value. Only moSW records which dates were read.
        If IsDate(TextDyA.Text) Then
            moDyA = CDate(TextDyA.Text)
            moSW = 10
        End If
        If IsDate(TextDyB.Text) Then
            moDyB = CDate(TextDyB.Text)
            If moSW = 10 Then moSW = 12 Else moSW = 11
        End If
        ' The text is passed on as typed, including when it is empty.
        moMoj = TeMoji.Text
        ' The search runs first and the grid is then reloaded from Te俳句Copy, so the list shows the
        ' new result and its count.
        Call moHaikuKensakuAA(KS, KO, KU, SA)
        Call DtGridHaikuCopy()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '印刷用に記録
        Dim i As Integer
        ' Marks are written back before moInsatuKiroku is called, so Te俳句Copy already holds the
        ' user's current 印刷 and 選択 marks at that point. The message shows the count of 印刷 marks.
        i = DtGridKakimodosi()
        Call moInsatuKiroku()
        MsgBox("　" & i & " 句を、印刷用に記録しました。　", , " 印刷用に記録")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '修正・表示用に選択
        Call DtGridKakimodosi()
        Call moSyuseiKiroku()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        '選択の解除 (はい・いいえ は moKirokuSakujo が聞きます)
        Call DtGridKakimodosi()
        ' The grid's marks are saved first, so Te俳句Copy holds the current marks when
        ' moKirokuSakujo(2) is called.
        Call moKirokuSakujo(2)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

End Class
