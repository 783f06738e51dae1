' Fills four read-only DataGrid lists from the database tables Te季節, Te項目, Te区分 and Te作者 through
' ADODB, and paints vertical text onto labels and buttons of Form7. Each list has a pair of
' methods: the first reads its table into a new DataSet, builds a DataGridTableStyle and binds the
' grid, while its BB twin only reloads and rebinds. The twin reuses the style left in the grid's
' TableStyles, because the reloaded table carries the same name that the style maps to, so the
' first method of each pair must run before its twin. The drawing methods paint through
' CreateGraphics, so their text lasts only until the control next repaints and must be drawn again
' after that. Every method runs under On Error Resume Next, so a failing statement is skipped
' rather than raised to the caller.
Imports ADODB
Imports haikuPK.Module1

Partial Public Class Form7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each grid shows one table, bound by its DtGrid pair below: DataGrid2 shows Te季節, DataGrid3
    ''' Te項目, DataGrid4 Te区分 and DataGrid5 Te作者.
    ''' </summary>
    Friend WithEvents DataGrid5 As System.Windows.Forms.DataGrid
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGrid
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGrid
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' Label1 to Label4 receive the vertical headings painted by DrawVerticalStringID, one heading
    ''' per label.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' ButtonBa and ButtonBaB receive the verses painted by DrawVerticalStringHaAA; LaHyoA, LaHyoB
    ''' and LaHyoC are painted by DrawVerticalStringHaBB, DrawVerticalStringHaCC and
    ''' DrawVerticalStringHaDD in that order.
    ''' </summary>
    Friend WithEvents ButtonBa As System.Windows.Forms.Button
    Friend WithEvents LaHyoA As System.Windows.Forms.Label
    Friend WithEvents LaHyoB As System.Windows.Forms.Label
    Friend WithEvents LaHyoC As System.Windows.Forms.Label
    Friend WithEvents ButtonBaB As System.Windows.Forms.Button

    '------------------------------------------------------------------------------------------------------------
    '１．　「季節」項目セット
    'Ｃｒｅａｔｅｄ:99/11/10
    '------------------------------------------------------------------------------------------------------------
    Private Sub DrawVerticalStringID(ByVal foN As String, ByVal foS As Single)
        ' Unlike the other drawing methods, this one does not call Refresh on the labels first, so
        ' each heading is painted over whatever the label already shows.
        On Error Resume Next

        '描画オブジェクトの宣言
        Dim g As Graphics
        Dim i As Byte
        Dim stUbuff As String
        ' Each pass picks one label and its text in the Select Case, so adding a fifth heading
        ' needs both a higher loop bound and a new Case.
        For i = 1 To 4

            Select Case i
                Case 1
                    g = Label1.CreateGraphics()
                    stUbuff = "夏"
                Case 2
                    g = Label2.CreateGraphics()
                    stUbuff = "自然"
                Case 3
                    g = Label3.CreateGraphics()
                    stUbuff = "吟行"
                Case 4
                    g = Label4.CreateGraphics()
                    stUbuff = "芭　蕉"
            End Select

            'フォントアイテムとブラシアイテムの作成
            Dim ftEx As Font = New Font(foN, foS)
            ' A new font and brush are made on each pass and disposed at its end, so none outlives
            ' one label; foN is the font family name and foS its size in points.
            Dim brEx As New SolidBrush(Color.Black)
            'パラメータのセット
            Dim fPos1 As Single = 0
            Dim fPos2 As Single = 0
            '縦書描画パラメータのセット
            Dim fsfEx As New StringFormat
            ' DirectionVertical makes DrawString lay the characters top to bottom, starting here
            ' at the point (0, 0), the label's top left corner.
            fsfEx.FormatFlags = StringFormatFlags.DirectionVertical
            '縦書描画を実行
            g.DrawString(stUbuff, ftEx, brEx, fPos1, fPos2, fsfEx)

            'オブジェクトの破棄
            ftEx.Dispose()
            brEx.Dispose()
            ' Disposing the Graphics releases only the drawing surface; the painted heading stays
            ' on screen until the label next repaints.
            g.Dispose()

        Next
    End Sub
    '------------------------------------------------------------------------------------------------------------
    '２．　「表示句」項目セット
    'Ｃｒｅａｔｅｄ:99/11/10
    '------------------------------------------------------------------------------------------------------------
    Private Sub DrawVerticalStringHaAA(ByVal foN As String, ByVal foS As Single)
        ' Paints one verse on each of ButtonBa and ButtonBaB, with one font, brush and
        ' StringFormat shared by both buttons.
        On Error Resume Next

        '描画オブジェクトの宣言
        'ButtonBaをセットする
        Dim g1 As Graphics = ButtonBa.CreateGraphics
        Dim g2 As Graphics = ButtonBaB.CreateGraphics

        Dim txS1 As String = "五月雨をあつめて早し最上川"
        Dim txS2 As String = "おもしろうてやがてかなしき鵜舟かな"

        'フォントアイテムとブラシアイテムの作成
        Dim ftEx As Font = New Font(foN, foS)
        Dim brEx As New SolidBrush(Color.Black)

        'パラメータのセット
        Dim fPos1 As Single = 19
        ' fPos2 is passed to DrawString as the x coordinate and fPos1 as the y coordinate, so each
        ' verse starts 24 pixels from the left edge and 19 pixels from the top.
        Dim fPos2 As Single = 24
        '句を消す
        ButtonBa.Refresh()
        ' Refresh repaints both buttons at once and wipes any verse drawn earlier; it has to come
        ' before DrawString, or that repaint would erase the new text.
        ButtonBaB.Refresh()
        '縦書描画パラメータのセット
        Dim fsfEx As New StringFormat
        fsfEx.FormatFlags = StringFormatFlags.DirectionVertical '縦書描画を実行

        g1.DrawString(txS1, ftEx, brEx, fPos2, fPos1, fsfEx)
        g2.DrawString(txS2, ftEx, brEx, fPos2, fPos1, fsfEx)

        'オブジェクトの破棄
        ftEx.Dispose()
        brEx.Dispose()
        g1.Dispose()
        g2.Dispose()

    End Sub
    Private Sub DrawVerticalStringHaBB(ByVal foN As String, ByVal foS As Single)
        ' Paints a single verse on LaHyoA: the label is cleared with Refresh, then the text is
        ' drawn vertically.
        On Error Resume Next

        '描画オブジェクトの宣言
        'LaHyoAをセットする
        Dim g As Graphics = LaHyoA.CreateGraphics


        Dim txS1 As String = "おもしろうてやがてかなしき鵜舟かな"

        'フォントアイテムとブラシアイテムの作成
        Dim ftEx As Font = New Font(foN, foS)
        Dim brEx As New SolidBrush(Color.Black)

        '句を消す
        LaHyoA.Refresh()

        'パラメータのセット
        Dim fPos1 As Single = 10
        Dim fPos2 As Single = 5

        '縦書描画パラメータのセット
        Dim fsfEx As New StringFormat
        fsfEx.FormatFlags = StringFormatFlags.DirectionVertical '縦書描画を実行


        ' Here fPos1 is the x coordinate and fPos2 the y coordinate, the reverse of
        ' DrawVerticalStringHaAA, so the text starts at x = 10, y = 5.
        g.DrawString(txS1, ftEx, brEx, fPos1, fPos2, fsfEx)


        'オブジェクトの破棄
        ftEx.Dispose()
        brEx.Dispose()
        g.Dispose()

    End Sub

    Private Sub DrawVerticalStringHaCC(ByVal foN As String, ByVal foS As Single)
        ' Matches DrawVerticalStringHaBB step for step but targets LaHyoB, so a change to the
        ' verse or offsets in one method does not reach the other.
        On Error Resume Next

        '描画オブジェクトの宣言
        'LaHyoBをセットする
        Dim g As Graphics = LaHyoB.CreateGraphics


        Dim txS1 As String = "おもしろうてやがてかなしき鵜舟かな"

        'フォントアイテムとブラシアイテムの作成
        Dim ftEx As Font = New Font(foN, foS)
        Dim brEx As New SolidBrush(Color.Black)

        '句を消す
        LaHyoB.Refresh()

        'パラメータのセット
        Dim fPos1 As Single = 10
        Dim fPos2 As Single = 5

        '縦書描画パラメータのセット
        Dim fsfEx As New StringFormat
        fsfEx.FormatFlags = StringFormatFlags.DirectionVertical '縦書描画を実行


        g.DrawString(txS1, ftEx, brEx, fPos1, fPos2, fsfEx)


        'オブジェクトの破棄
        ftEx.Dispose()
        brEx.Dispose()
        g.Dispose()

    End Sub
    Private Sub DrawVerticalStringHaDD(ByVal foN As String, ByVal foS As Single)
        ' Paints the text on LaHyoC starting at x = 6, y = 2, nearer the corner than the text on
        ' LaHyoA and LaHyoB.
        On Error Resume Next

        '描画オブジェクトの宣言
        'LaHyoCをセットする
        Dim g As Graphics = LaHyoC.CreateGraphics


        Dim txS1 As String = "芭　蕉"

        'フォントアイテムとブラシアイテムの作成
        Dim ftEx As Font = New Font(foN, foS)
        Dim brEx As New SolidBrush(Color.Black)

        '句を消す
        LaHyoC.Refresh()
        'パラメータのセット
        Dim fPos1 As Single = 6
        Dim fPos2 As Single = 2
        '縦書描画パラメータのセット
        Dim fsfEx As New StringFormat
        fsfEx.FormatFlags = StringFormatFlags.DirectionVertical '縦書描画を実行
        g.DrawString(txS1, ftEx, brEx, fPos1, fPos2, fsfEx)
        'オブジェクトの破棄
        ftEx.Dispose()
        brEx.Dispose()
        g.Dispose()

    End Sub
    '------------------------------------------------------------------------------------------------------------
    '４．　「季節」をセットする
    'Ｃｒｅａｔｅｄ:99/11/01
    '------------------------------------------------------------------------------------------------------------
    Private Sub DtGridKisetu()
        ' Builds the whole Te季節 list on DataGrid2 in three steps: read the rows, style the grid,
        ' then bind. Each call adds one more DataGridTableStyle to DataGrid2.TableStyles, so later
        ' reloads go through DtGridKisetuBB, which only rebinds.
        On Error Resume Next

        'テーブルスタイルを変更し、編集不可にする
        Dim tsGrid As DataGridTableStyle = New DataGridTableStyle()
        Dim tblBox As DataGridTextBoxColumn
        Dim tblBox2 As DataGridTextBoxColumn

        Dim sKisetuID As Byte
        Dim sKisetu As String

        '連想配列データセットを作る「ＬａＨｙｏ」
        Dim ds As New DataSet("KiHyoj")
        ' The name Te季節 ties three things together: this DataTable, tsGrid.MappingName and the
        ' member passed to SetDataBinding. If they differ, the grid falls back to its default
        ' column layout.
        Dim dtable As DataTable = ds.Tables.Add("Te季節")
        ' The grid column is named ID although it is filled from the recordset field 季節ID; the
        ' column style below maps to ID, not to 季節ID.
        dtable.Columns.Add("ID", Type.GetType("System.Int32"))
        dtable.Columns.Add("季節", Type.GetType("System.String"))
        Dim MyConnection As ADODB.Connection 'データベースへの接続を行なうADODB.Connectionオブジェクト
        MyConnection = New ADODB.Connection
        ' strCon is the shared connection string; each method opens and closes its own connection,
        ' so no connection stays open between calls.
        MyConnection.Open(strCon)
        Dim rs As ADODB.Recordset 'レコード検索するADODB.Recordsetオブジェクト
        rs = New ADODB.Recordset
        ' Rows arrive ordered by 季節ID, and the grid keeps that order because AllowSorting is
        ' turned off below.
        rs.Open("SELECT * FROM Te季節 ORDER BY 季節ID", MyConnection, ADODB.CursorTypeEnum.adOpenDynamic)
        If rs.EOF Then ' 開けなかったときも、ここで抜けます
        Else
            rs.MoveFirst()
            While rs.EOF = False
                ' Rows whose 季節 is Null are skipped, so the grid can show fewer rows than the
                ' table holds; an empty table leaves the grid bound to a table with no rows.
                If Not IsDBNull(rs.Fields("季節").Value) Then
                    ' The ID passes through a Byte, so it must lie between 0 and 255, even though
                    ' the DataTable column is Int32.
                    sKisetuID = rs.Fields("季節ID").Value
                    sKisetu = rs.Fields("季節").Value
                    dtable.Rows.Add(New Object() {sKisetuID, sKisetu})
                End If
                rs.MoveNext()
            End While
        End If
        ' Recordset and connection are closed before the grid is touched; the DataTable already
        ' holds the values, so the bound grid does not depend on the connection.
        rs.Close()
        MyConnection.Close()
        rs = Nothing
        MyConnection = Nothing
        'テーブル・スタイルの設定
        tsGrid.MappingName = "Te季節"        'データテーブル名
        ' AlternatingBackColor equals BackColor, so every second row looks the same as the rest.
        tsGrid.AlternatingBackColor = Color.Beige  '代替カラーを設定
        tsGrid.BackColor = Color.Beige    'バックカラーを設定
        tsGrid.HeaderBackColor = Color.CadetBlue   'ヘッダ背景をCadetBlueに
        tsGrid.HeaderForeColor = Color.Ivory
        tsGrid.HeaderFont = New Font("ＭＳ Ｐゴシック", 11.25!, FontStyle.Regular)
        tsGrid.GridLineColor = Color.Tan       '枠線の色を設定
        tsGrid.GridLineStyle = DataGridLineStyle.Solid '枠線は実線
        tsGrid.PreferredRowHeight = 20
        tsGrid.AllowSorting = False   'ソートを禁止
        DataGrid2.BackgroundColor = Color.Beige        'コントロール背景色
        DataGrid2.Font = New Font("ＭＳ Ｐ明朝", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte)) 'コントロールフォント
        DataGrid2.CaptionVisible = False '非表示にする
        DataGrid2.DataMember = ""        'DataTable名が設定されていない
        DataGrid2.FlatMode = True        '平面モード表示
        ' The style is added to the grid before its column styles exist; because the collection
        ' holds this same tsGrid object, the columns added afterwards still take effect.
        DataGrid2.TableStyles.Add(tsGrid)  'テーブル・スタイルの追加

        'フィールドの定義

        'フィールドID
        tblBox = New DataGridTextBoxColumn
        tblBox.MappingName = "ID"
        tblBox.HeaderText = "ID"
        tblBox.Width = 35
        tblBox.Alignment = HorizontalAlignment.Center
        tsGrid.GridColumnStyles.Add(tblBox)


        '季節
        tblBox2 = New DataGridTextBoxColumn
        tblBox2.MappingName = "季節"
        tblBox2.HeaderText = "　季節"
        ' With the record selector set below, a row is 12 + 35 + 75 = 122 pixels wide.
        tblBox2.Width = 75
        tblBox2.Alignment = HorizontalAlignment.Left
        tsGrid.GridColumnStyles.Add(tblBox2)

        'レコードセレクタを表示
        DataGrid2.RowHeaderWidth = 12

        'コントロールのレイアウト
        DataGrid2.SetDataBinding(ds, "Te季節")

    End Sub
    '------------------------------------------------------------------------------------------------------------
    '５．　「季節」をセットする　2
    'Ｃｒｅａｔｅｄ:99/11/01
    '------------------------------------------------------------------------------------------------------------
    Private Sub DtGridKisetuBB()
        ' Reloads Te季節 into a fresh DataSet and rebinds DataGrid2 without creating a table style.
        ' The layout built by DtGridKisetu is reused because the new table has the same name,
        ' Te季節, so DtGridKisetu must have run first on this form.
        On Error Resume Next


        'データセットの再検索
        '連想配列データセットを作る「ＬａＨｙｏ」
        Dim ds As New DataSet("KiHyoj")
        Dim dtable As DataTable = ds.Tables.Add("Te季節")
        dtable.Columns.Add("ID", Type.GetType("System.Int32"))
        dtable.Columns.Add("季節", Type.GetType("System.String"))

        Dim MyConnection As ADODB.Connection 'データベースへの接続を行なうADODB.Connectionオブジェクト
        MyConnection = New ADODB.Connection
        MyConnection.Open(strCon)

        Dim rs As ADODB.Recordset 'レコード検索するADODB.Recordsetオブジェクト
        rs = New ADODB.Recordset
        rs.Open("SELECT * FROM Te季節 ORDER BY 季節ID", MyConnection, ADODB.CursorTypeEnum.adOpenDynamic)

        Dim sKisetuID As Byte
        Dim sKisetu As String
        If rs.EOF Then ' 開けなかったときも、ここで抜けます
        Else
            rs.MoveFirst() 'レコードの先頭へ
            While rs.EOF = False 'すべての

                If Not IsDBNull(rs.Fields("季節").Value) Then
                    ' As in DtGridKisetu, the ID must fit in a Byte, 0 to 255.
                    sKisetuID = rs.Fields("季節ID").Value
                    sKisetu = rs.Fields("季節").Value
                    dtable.Rows.Add(New Object() {sKisetuID, sKisetu})
                End If
                rs.MoveNext()
            End While
        End If
        rs.Close()
        MyConnection.Close()
        rs = Nothing
        MyConnection = Nothing

        'コントロールのレイアウト
        DataGrid2.SetDataBinding(ds, "Te季節")
        ' Refresh repaints DataGrid2 at once so the reloaded rows show without waiting for the
        ' next paint.
        DataGrid2.Refresh()
    End Sub
    '------------------------------------------------------------------------------------------------------------
    '６．　「項目」をセットする
    'Ｃｒｅａｔｅｄ:99/11/01
    '------------------------------------------------------------------------------------------------------------
    Private Sub DtGridKomoku()
        ' Same steps as DtGridKisetu, applied to Te項目 and DataGrid3: the 項目ID field fills the ID
        ' column, and rows whose 項目 is Null are skipped. Reloads belong to DtGridKomokuBB.
        On Error Resume Next

        'テーブルスタイルを変更し、編集不可にする
        Dim tsGrid As DataGridTableStyle = New DataGridTableStyle()
        Dim tblBox As DataGridTextBoxColumn
        Dim tblBox2 As DataGridTextBoxColumn

        Dim sKomokuID As Byte
        Dim sKomoku As String

        '連想配列データセットを作る「ＬａＨｙｏ」
        Dim ds As New DataSet("KoHyoj")
        Dim dtable As DataTable = ds.Tables.Add("Te項目")
        dtable.Columns.Add("ID", Type.GetType("System.Int32"))
        dtable.Columns.Add("項目", Type.GetType("System.String"))
        Dim MyConnection As ADODB.Connection 'データベースへの接続を行なうADODB.Connectionオブジェクト
        MyConnection = New ADODB.Connection
        MyConnection.Open(strCon)
        Dim rs As ADODB.Recordset 'レコード検索するADODB.Recordsetオブジェクト
        rs = New ADODB.Recordset
        rs.Open("SELECT * FROM Te項目 ORDER BY 項目ID", MyConnection, ADODB.CursorTypeEnum.adOpenDynamic)
        If rs.EOF Then ' 開けなかったときも、ここで抜けます
        Else
            rs.MoveFirst()
            While rs.EOF = False
                If Not IsDBNull(rs.Fields("項目").Value) Then
                    ' The ID is held in a Byte, so 項目ID values must lie between 0 and 255.
                    sKomokuID = rs.Fields("項目ID").Value
                    sKomoku = rs.Fields("項目").Value
                    dtable.Rows.Add(New Object() {sKomokuID, sKomoku})
                End If
                rs.MoveNext()
            End While
        End If
        rs.Close()
        MyConnection.Close()
        rs = Nothing
        MyConnection = Nothing
        'テーブル・スタイルの設定
        tsGrid.MappingName = "Te項目"        'データテーブル名
        tsGrid.AlternatingBackColor = Color.Beige  '代替カラーを設定
        tsGrid.BackColor = Color.Beige    'バックカラーを設定
        tsGrid.HeaderBackColor = Color.CadetBlue   'ヘッダ背景をCadetBlueに
        tsGrid.HeaderForeColor = Color.Ivory
        tsGrid.HeaderFont = New Font("ＭＳ Ｐゴシック", 11.25!, FontStyle.Regular)
        tsGrid.GridLineColor = Color.Tan       '枠線の色を設定
        tsGrid.GridLineStyle = DataGridLineStyle.Solid '枠線は実線
        tsGrid.PreferredRowHeight = 20
        tsGrid.AllowSorting = False   'ソートを禁止
        DataGrid3.BackgroundColor = Color.Beige        'コントロール背景色
        DataGrid3.Font = New Font("ＭＳ Ｐ明朝", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte)) 'コントロールフォント
        DataGrid3.CaptionVisible = False '非表示にする
        ' DataMember is cleared here and later set together with the data source in one
        ' SetDataBinding call at the end.
        DataGrid3.DataMember = ""        'DataTable名が設定されていない
        DataGrid3.FlatMode = True        '平面モード表示
        DataGrid3.TableStyles.Add(tsGrid)  'テーブル・スタイルの追加

        'フィールドの定義

        'フィールドID
        tblBox = New DataGridTextBoxColumn
        tblBox.MappingName = "ID"
        tblBox.HeaderText = "ID"
        tblBox.Width = 35
        tblBox.Alignment = HorizontalAlignment.Center
        tsGrid.GridColumnStyles.Add(tblBox)


        '項目
        tblBox2 = New DataGridTextBoxColumn
        tblBox2.MappingName = "項目"
        tblBox2.HeaderText = "　項目"
        ' The text column is 75 pixels wide, so a row is 12 + 35 + 75 = 122 pixels including the
        ' record selector.
        tblBox2.Width = 75
        tblBox2.Alignment = HorizontalAlignment.Left
        tsGrid.GridColumnStyles.Add(tblBox2)

        'レコードセレクタを表示
        DataGrid3.RowHeaderWidth = 12

        'コントロールのレイアウト
        DataGrid3.SetDataBinding(ds, "Te項目")
    End Sub
    '------------------------------------------------------------------------------------------------------------
    '７．　「項目」をセットする　2
    'Ｃｒｅａｔｅｄ:99/11/01
    '------------------------------------------------------------------------------------------------------------
    Private Sub DtGridKomokuBB()
        ' Reloads Te項目 and rebinds DataGrid3, relying on the style that DtGridKomoku left under
        ' the mapping name Te項目.
        On Error Resume Next


        'データセットの再検索
        '連想配列データセットを作る「ＬａＨｙｏ」
        Dim ds As New DataSet("KoHyoj")
        Dim dtable As DataTable = ds.Tables.Add("Te項目")
        dtable.Columns.Add("ID", Type.GetType("System.Int32"))
        dtable.Columns.Add("項目", Type.GetType("System.String"))

        Dim MyConnection As ADODB.Connection 'データベースへの接続を行なうADODB.Connectionオブジェクト
        MyConnection = New ADODB.Connection
        MyConnection.Open(strCon)

        Dim rs As ADODB.Recordset 'レコード検索するADODB.Recordsetオブジェクト
        rs = New ADODB.Recordset
        rs.Open("SELECT * FROM Te項目 ORDER BY 項目ID", MyConnection, ADODB.CursorTypeEnum.adOpenDynamic)

        Dim sKomokuID As Byte
        Dim sKomoku As String
        If rs.EOF Then ' 開けなかったときも、ここで抜けます
        Else
            rs.MoveFirst() 'レコードの先頭へ
            While rs.EOF = False 'すべての

                If Not IsDBNull(rs.Fields("項目").Value) Then
                    sKomokuID = rs.Fields("項目ID").Value
                    sKomoku = rs.Fields("項目").Value
                    dtable.Rows.Add(New Object() {sKomokuID, sKomoku})
                End If
                rs.MoveNext()
            End While
        End If
        rs.Close()
        MyConnection.Close()
        rs = Nothing
        MyConnection = Nothing

        'コントロールのレイアウト
        DataGrid3.SetDataBinding(ds, "Te項目")
        DataGrid3.Refresh()
    End Sub
    '------------------------------------------------------------------------------------------------------------
    '８．　「区分」をセットする
    'Ｃｒｅａｔｅｄ:99/11/01
    '------------------------------------------------------------------------------------------------------------
    Private Sub DtGridKubun()
        ' Same steps for Te区分 on DataGrid4; only the text column is wider, so a row is 12 + 35 +
        ' 140 = 187 pixels.
        On Error Resume Next

        'テーブルスタイルを変更し、編集不可にする
        Dim tsGrid As DataGridTableStyle = New DataGridTableStyle()
        Dim tblBox As DataGridTextBoxColumn
        Dim tblBox2 As DataGridTextBoxColumn

        Dim sKubunID As Byte
        Dim sKubun As String

        '連想配列データセットを作る「ＬａＨｙｏ」
        Dim ds As New DataSet("KuHyoj")
        Dim dtable As DataTable = ds.Tables.Add("Te区分")
        dtable.Columns.Add("ID", Type.GetType("System.Int32"))
        dtable.Columns.Add("区分", Type.GetType("System.String"))
        Dim MyConnection As ADODB.Connection 'データベースへの接続を行なうADODB.Connectionオブジェクト
        MyConnection = New ADODB.Connection
        MyConnection.Open(strCon)
        Dim rs As ADODB.Recordset 'レコード検索するADODB.Recordsetオブジェクト
        rs = New ADODB.Recordset
        rs.Open("SELECT * FROM Te区分 ORDER BY 区分ID", MyConnection, ADODB.CursorTypeEnum.adOpenDynamic)
        If rs.EOF Then ' 開けなかったときも、ここで抜けます
        Else
            rs.MoveFirst()
            While rs.EOF = False
                If Not IsDBNull(rs.Fields("区分").Value) Then
                    ' 区分ID is held in a Byte, so it must lie between 0 and 255.
                    sKubunID = rs.Fields("区分ID").Value
                    sKubun = rs.Fields("区分").Value
                    dtable.Rows.Add(New Object() {sKubunID, sKubun})
                End If
                rs.MoveNext()
            End While
        End If
        rs.Close()
        MyConnection.Close()
        rs = Nothing
        MyConnection = Nothing
        'テーブル・スタイルの設定
        tsGrid.MappingName = "Te区分"        'データテーブル名
        tsGrid.AlternatingBackColor = Color.Beige  '代替カラーを設定
        tsGrid.BackColor = Color.Beige    'バックカラーを設定
        tsGrid.HeaderBackColor = Color.CadetBlue   'ヘッダ背景をCadetBlueに
        tsGrid.HeaderForeColor = Color.Ivory
        tsGrid.HeaderFont = New Font("ＭＳ Ｐゴシック", 11.25!, FontStyle.Regular)
        tsGrid.GridLineColor = Color.Tan       '枠線の色を設定
        tsGrid.GridLineStyle = DataGridLineStyle.Solid '枠線は実線
        tsGrid.PreferredRowHeight = 20
        tsGrid.AllowSorting = False   'ソートを禁止
        DataGrid4.BackgroundColor = Color.Beige        'コントロール背景色
        DataGrid4.Font = New Font("ＭＳ Ｐ明朝", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte)) 'コントロールフォント
        DataGrid4.CaptionVisible = False '非表示にする
        DataGrid4.DataMember = ""        'DataTable名が設定されていない
        DataGrid4.FlatMode = True        '平面モード表示
        DataGrid4.TableStyles.Add(tsGrid)  'テーブル・スタイルの追加

        'フィールドの定義

        'フィールドID
        tblBox = New DataGridTextBoxColumn
        tblBox.MappingName = "ID"
        tblBox.HeaderText = "ID"
        tblBox.Width = 35
        tblBox.Alignment = HorizontalAlignment.Center
        tsGrid.GridColumnStyles.Add(tblBox)


        '区分
        tblBox2 = New DataGridTextBoxColumn
        tblBox2.MappingName = "区分"
        tblBox2.HeaderText = "　区分"
        tblBox2.Width = 140
        tblBox2.Alignment = HorizontalAlignment.Left
        tsGrid.GridColumnStyles.Add(tblBox2)

        'レコードセレクタを表示
        DataGrid4.RowHeaderWidth = 12

        'コントロールのレイアウト
        DataGrid4.SetDataBinding(ds, "Te区分")
    End Sub
    '------------------------------------------------------------------------------------------------------------
    '９．　「区分」をセットする　2
    'Ｃｒｅａｔｅｄ:99/11/01
    '------------------------------------------------------------------------------------------------------------
    Private Sub DtGridKubunBB()

        ' Reloads Te区分 and rebinds DataGrid4, using the style that DtGridKubun added under the
        ' mapping name Te区分, so DtGridKubun must run first.
        On Error Resume Next


        'データセットの再検索
        '連想配列データセットを作る「ＬａＨｙｏ」
        Dim ds As New DataSet("KuHyoj")
        Dim dtable As DataTable = ds.Tables.Add("Te区分")
        dtable.Columns.Add("ID", Type.GetType("System.Int32"))
        dtable.Columns.Add("区分", Type.GetType("System.String"))

        Dim MyConnection As ADODB.Connection 'データベースへの接続を行なうADODB.Connectionオブジェクト
        MyConnection = New ADODB.Connection
        MyConnection.Open(strCon)

        Dim rs As ADODB.Recordset 'レコード検索するADODB.Recordsetオブジェクト
        rs = New ADODB.Recordset
        rs.Open("SELECT * FROM Te区分 ORDER BY 区分ID", MyConnection, ADODB.CursorTypeEnum.adOpenDynamic)

        Dim sKubunID As Byte
        Dim sKubun As String
        If rs.EOF Then ' 開けなかったときも、ここで抜けます
        Else
            rs.MoveFirst() 'レコードの先頭へ
            While rs.EOF = False 'すべての

                If Not IsDBNull(rs.Fields("区分").Value) Then
                    sKubunID = rs.Fields("区分ID").Value
                    sKubun = rs.Fields("区分").Value
                    dtable.Rows.Add(New Object() {sKubunID, sKubun})
                End If
                rs.MoveNext()
            End While
        End If
        rs.Close()
        MyConnection.Close()
        rs = Nothing
        MyConnection = Nothing

        'コントロールのレイアウト
        DataGrid4.SetDataBinding(ds, "Te区分")
    End Sub
    '-------------------------------------------------------------------------------------------------------------------
    '２２．　「作者」をセットする
    'Ｃｒｅａｔｅｄ:99/11/01
    '-------------------------------------------------------------------------------------------------------------------
    Private Sub DtGridSakusya()

        ' Same steps for Te作者 on DataGrid5. Here the connection and recordset are declared at the
        ' top, but they are still opened only after the DataTable exists.
        On Error Resume Next

        Dim MyConnection As ADODB.Connection   'データベースへの接続を行なうADODB.Connectionオブジェクト
        Dim rs As ADODB.Recordset              'レコード検索するADODB.Recordsetオブジェクト
        'テーブルスタイルを変更し、編集不可にする
        Dim tsGrid As DataGridTableStyle = New DataGridTableStyle()
        Dim tblBox As DataGridTextBoxColumn
        Dim tblBox2 As DataGridTextBoxColumn

        Dim sSakusyaID As Byte
        Dim sSakusya As String

        '連想配列データセットを作る「ＬａＨｙｏ」
        Dim ds As New DataSet("SaHyoj")
        Dim dtable As DataTable = ds.Tables.Add("Te作者")
        dtable.Columns.Add("ID", Type.GetType("System.Int32"))
        dtable.Columns.Add("作者", Type.GetType("System.String"))

        MyConnection = New ADODB.Connection
        MyConnection.Open(strCon)

        rs = New ADODB.Recordset
        rs.Open("SELECT * FROM Te作者 ORDER BY 作者ID", MyConnection, ADODB.CursorTypeEnum.adOpenDynamic)

        If rs.EOF Then ' 開けなかったときも、ここで抜けます
        Else
            rs.MoveFirst() 'レコードの先頭へ
            While rs.EOF = False 'すべての
                If Not IsDBNull(rs.Fields("作者").Value) Then

                    ' 作者ID is held in a Byte, so it must lie between 0 and 255.
                    sSakusyaID = rs.Fields("作者ID").Value
                    sSakusya = rs.Fields("作者").Value

                    dtable.Rows.Add(New Object() {sSakusyaID, sSakusya})
                End If
                rs.MoveNext()
            End While
        End If
        rs.Close()
        MyConnection.Close()
        rs = Nothing
        MyConnection = Nothing

        'テーブル・スタイルの設定
        tsGrid.MappingName = "Te作者"        'データテーブル名
        tsGrid.AlternatingBackColor = Color.Beige  '代替カラーを設定
        tsGrid.BackColor = Color.Beige    'バックカラーを設定
        tsGrid.HeaderBackColor = Color.CadetBlue   'ヘッダ背景をCadetBlueに
        tsGrid.HeaderForeColor = Color.Ivory
        tsGrid.HeaderFont = New Font("ＭＳ Ｐゴシック", 11.25!, FontStyle.Regular)
        tsGrid.GridLineColor = Color.Tan       '枠線の色を設定
        tsGrid.GridLineStyle = DataGridLineStyle.Solid '枠線は実線
        tsGrid.PreferredRowHeight = 20
        tsGrid.AllowSorting = False   'ソートを禁止
        DataGrid5.BackgroundColor = Color.Beige        'コントロール背景色
        DataGrid5.Font = New Font("ＭＳ Ｐ明朝", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte)) 'コントロールフォント
        DataGrid5.CaptionVisible = False '非表示にする
        DataGrid5.DataMember = ""        'DataTable名が設定されていない
        DataGrid5.FlatMode = True        '平面モード表示
        DataGrid5.TableStyles.Add(tsGrid)  'テーブル・スタイルの追加

        'フィールドの定義

        'フィールドID
        tblBox = New DataGridTextBoxColumn
        tblBox.MappingName = "ID"
        tblBox.HeaderText = "ID"
        tblBox.Width = 35
        tblBox.Alignment = HorizontalAlignment.Center
        tsGrid.GridColumnStyles.Add(tblBox)

        '作者
        tblBox2 = New DataGridTextBoxColumn
        tblBox2.MappingName = "作者"
        tblBox2.HeaderText = "　作者"
        ' The author column is 130 pixels wide, so a row is 12 + 35 + 130 = 177 pixels including
        ' the record selector.
        tblBox2.Width = 130
        tblBox2.Alignment = HorizontalAlignment.Left
        tsGrid.GridColumnStyles.Add(tblBox2)

        'レコードセレクタを表示
        DataGrid5.RowHeaderWidth = 12

        'コントロールのレイアウト
        DataGrid5.SetDataBinding(ds, "Te作者")

    End Sub
    '------------------------------------------------------------------------------------------------------------
    '２３．　「作者」をセットする　2
    'Ｃｒｅａｔｅｄ:99/11/01
    '------------------------------------------------------------------------------------------------------------
    Private Sub DtGridSakusyaBB()
        ' Reloads Te作者 and rebinds DataGrid5, relying on the style that DtGridSakusya added under
        ' the mapping name Te作者.
        On Error Resume Next


        'データセットの再検索
        '連想配列データセットを作る「ＬａＨｙｏ」
        Dim ds As New DataSet("SaHyoj")
        Dim dtable As DataTable = ds.Tables.Add("Te作者")
        dtable.Columns.Add("ID", Type.GetType("System.Int32"))
        dtable.Columns.Add("作者", Type.GetType("System.String"))

        Dim MyConnection As ADODB.Connection 'データベースへの接続を行なうADODB.Connectionオブジェクト
        MyConnection = New ADODB.Connection
        MyConnection.Open(strCon)

        Dim rs As ADODB.Recordset 'レコード検索するADODB.Recordsetオブジェクト
        rs = New ADODB.Recordset
        rs.Open("SELECT * FROM Te作者 ORDER BY 作者ID", MyConnection, ADODB.CursorTypeEnum.adOpenDynamic)

        Dim sSakusyaID As Byte
        Dim sSakusya As String
        If rs.EOF Then ' 開けなかったときも、ここで抜けます
        Else
            rs.MoveFirst() 'レコードの先頭へ
            While rs.EOF = False 'すべての
                ' Rows whose 作者 is Null are left out of the reload, the same rule DtGridSakusya
                ' applies.
                If Not IsDBNull(rs.Fields("作者").Value) Then

                    sSakusyaID = rs.Fields("作者ID").Value
                    sSakusya = rs.Fields("作者").Value

                    dtable.Rows.Add(New Object() {sSakusyaID, sSakusya})
                End If
                rs.MoveNext()
            End While
        End If
        rs.Close()
        MyConnection.Close()
        rs = Nothing
        MyConnection = Nothing

        'コントロールのレイアウト
        DataGrid5.SetDataBinding(ds, "Te作者")

    End Sub
End Class
