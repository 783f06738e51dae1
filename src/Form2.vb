' Loads haiku rows and four lookup tables from a database through ADODB and shows them in
' DataGrids, and draws vertical text on labels and a button. Each loader opens a connection with
' strCon from Module1 and reads a recordset. It copies the non-null rows into a fresh in-memory
' DataSet, closes the connection, then binds the grid. DtGridHaiku builds DataGrid1's table style
' for the table name "Te俳句", and DtGridHaikuBB and DtGridHaikuCC only rebind under that same name,
' so they get that look only after DtGridHaiku has run once. Every haiku loader writes its row
' count into LaKusu.
Imports haikuPK.Module1
Imports System.Drawing.Graphics
Imports ADODB
Imports System.Data.OleDb

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DataGrid1 holds the haiku list and is rebound by DtGridHaiku, DtGridHaikuBB and
    ''' DtGridHaikuCC, each with a new DataSet.
    ''' </summary>
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' DataGrid5 shows Te作者, DataGrid4 shows Te区分, DataGrid2 shows Te季節 and DataGrid3 shows Te項目,
    ''' each loaded by its own DtGrid method.
    ''' </summary>
    Friend WithEvents DataGrid5 As System.Windows.Forms.DataGrid
    Friend WithEvents DataGrid4 As System.Windows.Forms.DataGrid
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGrid
    Friend WithEvents DataGrid3 As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' Label1 to Label4 are the drawing surfaces that DrawVerticalStringID picks with Z values 1 to
    ''' 4.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' ButtonBa is painted by DrawVerticalStringHa, which clears its caption and draws TeMoji's
    ''' text on it.
    ''' </summary>
    Friend WithEvents ButtonBa As System.Windows.Forms.Button
    ''' <summary>
    ''' LaKusu receives the number of haiku rows copied into the grid by the last haiku loader that
    ''' ran.
    ''' </summary>
    Friend WithEvents LaKusu As System.Windows.Forms.Label
    Friend WithEvents TeMoji As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Z selects Label1 to Label4. Any other value leaves g as Nothing. DrawString then fails,
    ''' the error is skipped, and nothing is drawn.
    ''' </summary>
    Private Sub DrawVerticalStringID(ByVal Z As Byte, ByVal strNam As String)
        ' Any failing step, such as g being Nothing for an unknown Z, is skipped and the next line
        ' runs, so the method never raises to its caller.
        On Error Resume Next
        Dim g As Graphics
        Dim f As Font
        Dim b As SolidBrush
        Dim myFormat As StringFormat
        Select Case Z
            Case 1
                g = Label1.CreateGraphics
                ' The label repaints here, before DrawString, so the repaint wipes earlier text
                ' and not the text drawn below.
                Label1.Refresh()
            Case 2
                g = Label2.CreateGraphics
                Label2.Refresh()
            Case 3
                g = Label3.CreateGraphics
                Label3.Refresh()
            Case 4
                ' Label4 refreshes before CreateGraphics, unlike the other cases, but the drawing
                ' still follows the repaint.
                Label4.Refresh()
                g = Label4.CreateGraphics
        End Select
        '文字列を描画するときに使うフォントオブジェクトを作成する
        f = New Font(foNamD, foSaD)
        '文字列を作成するときに使うブラシオブジェクトを作成する
        b = New SolidBrush(Color.Black)

        ' Drawing starts at the label's top-left corner.
        Dim x As Single = 0.0F
        Dim y As Single = 0.0F
        myFormat = New StringFormat
        ' DirectionVertical lays the string out top to bottom, with columns running right to left.
        myFormat.FormatFlags = StringFormatFlags.DirectionVertical
        ' This text is drawn outside any Paint handler, so it lasts only until the label next
        ' repaints.
        g.DrawString(strNam, f, b, x, y, myFormat)
        'リソースを解放する
        f.Dispose()
        b.Dispose()
        ' g came from CreateGraphics here, so this method owns it and must dispose it.
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Draws TeMoji's current text vertically on ButtonBa, using the font name foNamA and size
    ''' foSaA. Errors are skipped in the same way as in DrawVerticalStringID.
    ''' </summary>
    Private Sub DrawVerticalStringHa()
        On Error Resume Next
        Dim g As Graphics
        Dim f As Font
        Dim b As SolidBrush
        Dim myFormat As StringFormat
        'ButtonBaのCreateGraphicsメソッドを呼び出し、
        ' Graphicsオブジェクトを取得する
        g = ButtonBa.CreateGraphics()
        '文字列を描画するときに使うフォントオブジェクトを作成する
        f = New Font(foNamA, foSaA)
        '文字列を作成するときに使うブラシオブジェクトを作成する
        b = New SolidBrush(Color.Black)
        ' Clearing Text and repainting at once leaves a blank button face, so the normal caption
        ' does not show under the vertical text.
        ButtonBa.Text = ""
        ButtonBa.Refresh()
        ' The text starts 25 pixels right and 19 down from the button's top-left corner.
        Dim x As Single = 25
        Dim y As Single = 19
        '縦書きの形式にフォーマット
        myFormat = New StringFormat
        myFormat.FormatFlags = StringFormatFlags.DirectionVertical
        g.DrawString(TeMoji.Text, f, b, x, y, myFormat)
        'リソースを解放する
        f.Dispose()
        b.Dispose()
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Loads every haiku row, newest ID first, into DataGrid1, sets up DataGrid1's look, and shows
    ''' the count in LaKusu. It must run before DtGridHaikuBB or DtGridHaikuCC if those are to get
    ''' the same column layout.
    ''' </summary>
    Private Sub DtGridHaiku()
        On Error Resume Next
        Dim aCONNECTION As Connection
        Dim aDSET1 As New DataSet("HaHyoj")
        ' "Te俳句" must match Gtbl.MappingName and the SetDataBinding member below, or the table
        ' style is not applied.
        Dim aDTBLE1 As DataTable = aDSET1.Tables.Add("Te俳句")
        Dim aiHaS As Long
        Dim asHaK As String
        ' The No column is Int32 even though IDs are read into a Long, and DataTable converts each
        ' value when the row is added.
        aDTBLE1.Columns.Add("No", Type.GetType("System.Int32"))
        aDTBLE1.Columns.Add("俳句", Type.GetType("System.String"))

        aCONNECTION = New Connection
        aCONNECTION.Open(strCon)
        Dim adoRST As New Recordset()
        ' Descending 俳句ID puts the most recent entries at the top of the grid.
        Dim sqlRST As String = "SELECT * FROM Te俳句 ORDER BY 俳句ID DESC"
        adoRST.Open(sqlRST, aCONNECTION, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockUnspecified)
        Dim i As Integer = 0
        ' An empty result leaves the table with no rows and i at 0, so LaKusu shows 0.
        If adoRST.EOF Then
        Else
            adoRST.MoveFirst()
            While Not adoRST.EOF
                ' A row whose 俳句 is null is left out, neither listed nor counted.
                If Not IsDBNull(adoRST.Fields("俳句").Value) Then
                    aiHaS = adoRST.Fields("俳句ID").Value
                    asHaK = adoRST.Fields("俳句").Value
                    ' The grid shows only No and 俳句, although SELECT * reads every column.
                    aDTBLE1.Rows.Add(New Object() {aiHaS, asHaK})
                    i = i + 1
                End If
                adoRST.MoveNext()
            End While
        End If
        ' The connection is closed before binding because the grid reads from the DataSet copy,
        ' not from the recordset.
        adoRST.Close()
        aCONNECTION.Close()
        adoRST = Nothing
        aCONNECTION = Nothing
        'DATAGRIDの環境設定をする
        Dim Gtbl As System.Windows.Forms.DataGridTableStyle
        Gtbl = New System.Windows.Forms.DataGridTableStyle
        Dim Gcol As System.Windows.Forms.DataGridColumnStyle

        '列の色と行色の設定
        Gtbl.MappingName = "Te俳句"
        ' AlternatingBackColor equals BackColor, so rows show no striping.
        Gtbl.AlternatingBackColor = System.Drawing.Color.Ivory
        Gtbl.BackColor = System.Drawing.Color.Ivory
        Gtbl.HeaderBackColor = System.Drawing.Color.CadetBlue
        Gtbl.HeaderForeColor = System.Drawing.Color.Ivory

        Gtbl.HeaderFont = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular)
        Gtbl.GridLineColor = System.Drawing.Color.Wheat
        Gtbl.GridLineStyle = DataGridLineStyle.Solid
        Gtbl.PreferredRowHeight = 20
        ' With sorting off, clicking a header cannot reorder the rows, so the descending ID order
        ' stays.
        Gtbl.AllowSorting = False

        '全体の環境設定
        DataGrid1.BackgroundColor = System.Drawing.Color.Ivory
        '背景色
        DataGrid1.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGrid1.CaptionVisible = False
        ' SetDataBinding below sets the real member, so this blank value only holds until then.
        DataGrid1.DataMember = ""
        DataGrid1.FlatMode = True
        DataGrid1.RowHeaderWidth = 12
        ' The style is added before its columns, but it is the same object, so the column styles
        ' added later still take effect. A second call adds another style with the same
        ' MappingName, which the collection rejects, and that error is skipped.
        DataGrid1.TableStyles.Add(Gtbl)

        'DataGrid1の環境設定
        Gcol = New System.Windows.Forms.DataGridTextBoxColumn
        Gcol.MappingName = "No"
        Gcol.HeaderText = "No"
        Gcol.Width = 48
        Gcol.Alignment = HorizontalAlignment.Center
        Gtbl.GridColumnStyles.Add(Gcol)

        Gcol = New System.Windows.Forms.DataGridTextBoxColumn
        Gcol.MappingName = "俳句"
        ' The header text tells the user to click a row to show and edit it. The handling for that
        ' is not in this method.
        Gcol.HeaderText = "　俳　句　　 クリック表示修正"
        Gcol.Width = 250
        Gcol.Alignment = HorizontalAlignment.Left
        Gtbl.GridColumnStyles.Add(Gcol)

        'データセットをセットする
        DataGrid1.SetDataBinding(aDSET1, "Te俳句")
        ' The Integer count is converted to text on assignment, so for example 12 rows shows "12".
        LaKusu.Text = i
    End Sub
    ''' <summary>
    ''' Same as DtGridHaiku, but reads only rows whose 選択 is True. It leaves the grid style alone
    ''' and relies on the style DtGridHaiku registered for "Te俳句".
    ''' </summary>
    Private Sub DtGridHaikuBB()
        On Error Resume Next
        Dim aCONNECTION As Connection
        Dim aDSET1 As New DataSet("HaHyoj")
        Dim aDTBLE1 As DataTable = aDSET1.Tables.Add("Te俳句")
        Dim aiHaS As Long
        Dim asHaK As String
        aDTBLE1.Columns.Add("No", Type.GetType("System.Int32"))
        aDTBLE1.Columns.Add("俳句", Type.GetType("System.String"))

        aCONNECTION = New Connection
        aCONNECTION.Open(strCon)
        Dim adoRST As New Recordset()
        ' Only flagged rows match. Rows with 選択 False or null are left out.
        Dim sqlRST As String = "SELECT * FROM Te俳句 WHERE 選択 = True ORDER BY 俳句ID DESC"
        adoRST.Open(sqlRST, aCONNECTION, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockUnspecified)
        Dim i As Integer = 0
        If adoRST.EOF Then
        Else
            adoRST.MoveFirst()
            While Not adoRST.EOF
                If Not IsDBNull(adoRST.Fields("俳句").Value) Then
                    aiHaS = adoRST.Fields("俳句ID").Value
                    asHaK = adoRST.Fields("俳句").Value
                    aDTBLE1.Rows.Add(New Object() {aiHaS, asHaK})
                    i = i + 1
                End If
                adoRST.MoveNext()
            End While
        End If
        adoRST.Close()
        aCONNECTION.Close()
        adoRST = Nothing
        aCONNECTION = Nothing

        'データセットをセットする
        DataGrid1.SetDataBinding(aDSET1, "Te俳句")
        ' The count covers only selected rows whose 俳句 is not null.
        LaKusu.Text = i
    End Sub
    ''' <summary>
    ''' Filters haiku by up to four IDs, where 0 means no filter. For example KS=2, KO=0, KU=3, SA=0
    ''' gives "SELECT * FROM Te俳句 WHERE 季節ID = 2 And 区分ID = 3 ORDER BY 俳句ID DESC". With all four at
    ''' 0 it lists every row. It does not filter on 選択.
    ''' </summary>
    Private Sub DtGridHaikuCC(ByVal KS As Byte, ByVal KO As Byte, ByVal KU As Byte, ByVal SA As Byte)
        '検索する
        On Error Resume Next
        Dim aConn As Connection
        Dim aRst As Recordset
        Dim aDSet1 As DataSet
        Dim aDTBle1 As DataTable
        Dim aiHaS As Long
        Dim asHaK As String
        'SQL文の分けて書くこと前半文は一つのSQL変数に入れ、条件項目は変数をSQL
        '文の中に入れ、そして直ちにSQLを実行してしまう
        Dim sqlSt1 As String = "SELECT * FROM Te俳句"
        Dim sqlPa2 As String
        ' iFc records whether WHERE has already been written, so that later conditions are joined
        ' with And instead.
        Dim iFc As Integer = 0
        If KS > 0 Then
            sqlSt1 = sqlSt1 & " WHERE 季節ID = " & KS
            iFc = 1
        End If
        If KO > 0 Then
            If iFc = 0 Then
                sqlSt1 = sqlSt1 & " WHERE 項目ID = " & KO
            Else
                sqlSt1 = sqlSt1 & " And 項目ID = " & KO
            End If
            iFc = 1
        End If
        If KU > 0 Then
            If iFc = 0 Then
                sqlSt1 = sqlSt1 & " WHERE 区分ID = " & KU
            Else
                sqlSt1 = sqlSt1 & " And 区分ID = " & KU
            End If
            iFc = 1
        End If
        ' SA is the last condition, so iFc does not need updating after it.
        If SA > 0 Then
            If iFc = 0 Then
                sqlSt1 = sqlSt1 & " WHERE 作者ID = " & SA
            Else
                sqlSt1 = sqlSt1 & " And 作者ID = " & SA
            End If
        End If
        ' The ORDER BY goes after all WHERE parts, keeping the newest-first order of the other
        ' haiku loaders.
        sqlPa2 = sqlSt1 & " ORDER BY 俳句ID DESC"

        aDSet1 = New DataSet("HaHyoj")
        aDTBle1 = aDSet1.Tables.Add("Te俳句")
        aDTBle1.Columns.Add("No", Type.GetType("System.Int32"))
        aDTBle1.Columns.Add("俳句", Type.GetType("System.String"))
        aConn = New Connection
        aConn.Open(strCon)
        aRst = New Recordset
        aRst.Open(sqlPa2, aConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockUnspecified)
        ' iFc is reused from here on as the count of rows copied.
        iFc = 0
        If aRst.EOF Then
        Else
            aRst.MoveFirst()
            While Not aRst.EOF
                If Not IsDBNull(aRst.Fields("俳句").Value) Then
                    aiHaS = aRst.Fields("俳句ID").Value
                    asHaK = aRst.Fields("俳句").Value
                    aDTBle1.Rows.Add(New Object() {aiHaS, asHaK})
                    iFc = iFc + 1
                End If
                aRst.MoveNext()
            End While
        End If
        aRst.Close()
        aConn.Close()
        aRst = Nothing
        aConn = Nothing
        ' This binds under "Te俳句" only, so the look comes from whatever table style DataGrid1
        ' already has for that name.
        DataGrid1.SetDataBinding(aDSet1, "Te俳句")
        LaKusu.Text = iFc

    End Sub
    ''' <summary>
    ''' Loads Te季節 ordered by 季節ID into DataGrid2 and builds its Beige style with an ID column and a
    ''' 季節 column. Rows with a null 季節 are skipped.
    ''' </summary>
    Private Sub DtGridKisetu()
        On Error Resume Next
        Dim aConnection As Connection
        Dim aDSET1 As New DataSet("KiHyoj")
        Dim aDTBLE1 As DataTable = aDSET1.Tables.Add("Te季節")
        ' Byte limits the IDs this loop can hold to 0 to 255.
        Dim aiKiS As Byte
        Dim asKiS As String
        aDTBLE1.Columns.Add("ID", Type.GetType("System.Int32"))
        aDTBLE1.Columns.Add("季節", Type.GetType("System.String"))

        aConnection = New Connection
        aConnection.Open(strCon)
        Dim adoRST As New Recordset()
        Dim sqlRST As String = "SELECT * FROM Te季節 ORDER BY 季節ID"
        adoRST.Open(sqlRST, aConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockUnspecified)

        ' No rows leaves DataGrid2 bound to an empty table.
        If adoRST.EOF Then
        Else
            adoRST.MoveFirst()
            While Not adoRST.EOF
                If Not IsDBNull(adoRST.Fields("季節").Value) Then
                    aiKiS = adoRST.Fields("季節ID").Value
                    asKiS = adoRST.Fields("季節").Value
                    aDTBLE1.Rows.Add(New Object() {aiKiS, asKiS})
                End If
                adoRST.MoveNext()
            End While
        End If
        adoRST.Close()
        aConnection.Close()
        adoRST = Nothing
        aConnection = Nothing
        'DATAGRIDの環境設定をする
        Dim Gvartbl As System.Windows.Forms.DataGridTableStyle
        Gvartbl = New System.Windows.Forms.DataGridTableStyle
        Dim Gvarcol As System.Windows.Forms.DataGridColumnStyle
        '中央DataGridの環境設定
        Gvartbl.MappingName = "Te季節"
        Gvartbl.AlternatingBackColor = System.Drawing.Color.Beige
        Gvartbl.BackColor = System.Drawing.Color.Beige
        Gvartbl.HeaderBackColor = System.Drawing.Color.CadetBlue
        Gvartbl.HeaderForeColor = System.Drawing.Color.Ivory
        Gvartbl.HeaderFont = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular)
        Gvartbl.GridLineColor = System.Drawing.Color.Tan
        Gvartbl.GridLineStyle = DataGridLineStyle.Solid
        Gvartbl.PreferredRowHeight = 20
        Gvartbl.AllowSorting = False
        DataGrid2.BackgroundColor = System.Drawing.Color.Beige
        DataGrid2.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGrid2.CaptionVisible = False
        DataGrid2.DataMember = ""
        DataGrid2.FlatMode = True
        ' The style is registered before its columns, in the same way as in DtGridHaiku, and
        ' calling this method twice causes the same duplicate-name problem.
        DataGrid2.TableStyles.Add(Gvartbl)
        Gvarcol = New System.Windows.Forms.DataGridTextBoxColumn
        Gvarcol.MappingName = "ID"
        Gvarcol.HeaderText = "ID"
        Gvarcol.Width = 35
        Gvarcol.Alignment = HorizontalAlignment.Center
        Gvartbl.GridColumnStyles.Add(Gvarcol)
        Gvarcol = New System.Windows.Forms.DataGridTextBoxColumn
        Gvarcol.MappingName = "季節"
        Gvarcol.HeaderText = "　季節"
        Gvarcol.Width = 75
        Gvarcol.Alignment = HorizontalAlignment.Left
        Gvartbl.GridColumnStyles.Add(Gvarcol)
        ' RowHeaderWidth is set on the grid itself, so it does not depend on the table style.
        DataGrid2.RowHeaderWidth = 12

        'データセットをセットする
        DataGrid2.SetDataBinding(aDSET1, "Te季節")
    End Sub
    ''' <summary>
    ''' Fills DataGrid3 with Te項目 sorted by 項目ID, following the same read, copy, close, style and
    ''' bind steps as DtGridKisetu. Rows with a null 項目 are left out.
    ''' </summary>
    Private Sub DtGridKomoku()
        On Error Resume Next
        Dim aConnection As Connection
        Dim aDSET1 As New DataSet("KoHyoj")
        Dim aDTBLE1 As DataTable = aDSET1.Tables.Add("Te項目")
        ' IDs are stored as Byte, so 0 to 255.
        Dim aiKoM As Byte
        Dim asKoM As String
        aDTBLE1.Columns.Add("ID", Type.GetType("System.Int32"))
        aDTBLE1.Columns.Add("項目", Type.GetType("System.String"))

        aConnection = New Connection
        aConnection.Open(strCon)
        Dim adoRST As New Recordset()
        Dim sqlRST As String = "SELECT * FROM Te項目 ORDER BY 項目ID"
        adoRST.Open(sqlRST, aConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockUnspecified)

        If adoRST.EOF Then
        Else
            adoRST.MoveFirst()
            While Not adoRST.EOF
                If Not IsDBNull(adoRST.Fields("項目").Value) Then
                    aiKoM = adoRST.Fields("項目ID").Value
                    asKoM = adoRST.Fields("項目").Value
                    aDTBLE1.Rows.Add(New Object() {aiKoM, asKoM})
                End If
                adoRST.MoveNext()
            End While
        End If
        adoRST.Close()
        aConnection.Close()
        adoRST = Nothing
        aConnection = Nothing
        'DATAGRIDの環境設定をする
        Dim Gtbl As System.Windows.Forms.DataGridTableStyle
        Gtbl = New System.Windows.Forms.DataGridTableStyle
        Dim Gcol As System.Windows.Forms.DataGridColumnStyle
        '中央DataGridの環境設定
        Gtbl.MappingName = "Te項目"
        Gtbl.AlternatingBackColor = System.Drawing.Color.Beige
        Gtbl.BackColor = System.Drawing.Color.Beige
        Gtbl.HeaderBackColor = System.Drawing.Color.CadetBlue
        Gtbl.HeaderForeColor = System.Drawing.Color.Ivory
        Gtbl.HeaderFont = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular)
        Gtbl.GridLineColor = System.Drawing.Color.Tan
        Gtbl.GridLineStyle = DataGridLineStyle.Solid
        Gtbl.PreferredRowHeight = 20
        Gtbl.AllowSorting = False
        DataGrid3.BackgroundColor = System.Drawing.Color.Beige
        DataGrid3.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGrid3.CaptionVisible = False
        DataGrid3.DataMember = ""
        DataGrid3.FlatMode = True
        DataGrid3.TableStyles.Add(Gtbl)
        Gcol = New System.Windows.Forms.DataGridTextBoxColumn
        Gcol.MappingName = "ID"
        Gcol.HeaderText = "ID"
        Gcol.Width = 35
        Gcol.Alignment = HorizontalAlignment.Center
        Gtbl.GridColumnStyles.Add(Gcol)
        Gcol = New System.Windows.Forms.DataGridTextBoxColumn
        Gcol.MappingName = "項目"
        Gcol.HeaderText = "　項目"
        Gcol.Width = 75
        Gcol.Alignment = HorizontalAlignment.Left
        Gtbl.GridColumnStyles.Add(Gcol)
        DataGrid3.RowHeaderWidth = 12

        'データセットをセットする
        DataGrid3.SetDataBinding(aDSET1, "Te項目")
    End Sub

    ''' <summary>
    ''' Fills DataGrid4 with Te区分 sorted by 区分ID, using the same steps as DtGridKisetu. Rows with a
    ''' null 区分 are left out.
    ''' </summary>
    Private Sub DtGridKubun()
        On Error Resume Next
        Dim aConnection As Connection
        Dim aDSET1 As New DataSet("KuHyoj")
        Dim aDTBLE1 As DataTable = aDSET1.Tables.Add("Te区分")
        Dim aiKuB As Byte
        Dim asKuB As String
        aDTBLE1.Columns.Add("ID", Type.GetType("System.Int32"))
        aDTBLE1.Columns.Add("区分", Type.GetType("System.String"))

        aConnection = New Connection
        aConnection.Open(strCon)
        Dim adoRST As New Recordset()
        Dim sqlRST As String = "SELECT * FROM Te区分 ORDER BY 区分ID"
        adoRST.Open(sqlRST, aConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockUnspecified)

        If adoRST.EOF Then
        Else
            adoRST.MoveFirst()
            While Not adoRST.EOF
                If Not IsDBNull(adoRST.Fields("区分").Value) Then
                    aiKuB = adoRST.Fields("区分ID").Value
                    asKuB = adoRST.Fields("区分").Value
                    aDTBLE1.Rows.Add(New Object() {aiKuB, asKuB})
                End If
                adoRST.MoveNext()
            End While
        End If
        adoRST.Close()
        aConnection.Close()
        adoRST = Nothing
        aConnection = Nothing
        'DATAGRIDの環境設定をする
        Dim Gtbl As System.Windows.Forms.DataGridTableStyle
        Gtbl = New System.Windows.Forms.DataGridTableStyle
        Dim Gcol As System.Windows.Forms.DataGridColumnStyle
        '中央DataGridの環境設定
        Gtbl.MappingName = "Te区分"
        Gtbl.AlternatingBackColor = System.Drawing.Color.Beige
        Gtbl.BackColor = System.Drawing.Color.Beige
        Gtbl.HeaderBackColor = System.Drawing.Color.CadetBlue
        Gtbl.HeaderForeColor = System.Drawing.Color.Ivory
        Gtbl.HeaderFont = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular)
        Gtbl.GridLineColor = System.Drawing.Color.Tan
        Gtbl.GridLineStyle = DataGridLineStyle.Solid
        Gtbl.PreferredRowHeight = 20
        Gtbl.AllowSorting = False
        DataGrid4.BackgroundColor = System.Drawing.Color.Beige
        DataGrid4.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGrid4.CaptionVisible = False
        DataGrid4.DataMember = ""
        DataGrid4.FlatMode = True
        DataGrid4.TableStyles.Add(Gtbl)
        Gcol = New System.Windows.Forms.DataGridTextBoxColumn
        Gcol.MappingName = "ID"
        Gcol.HeaderText = "ID"
        Gcol.Width = 35
        Gcol.Alignment = HorizontalAlignment.Center
        Gtbl.GridColumnStyles.Add(Gcol)
        Gcol = New System.Windows.Forms.DataGridTextBoxColumn
        Gcol.MappingName = "区分"
        Gcol.HeaderText = "　区分"
        ' The 区分 column is wider than the season and item columns, at 140 against 75.
        Gcol.Width = 140
        Gcol.Alignment = HorizontalAlignment.Left
        Gtbl.GridColumnStyles.Add(Gcol)
        DataGrid4.RowHeaderWidth = 12

        'データセットをセットする
        DataGrid4.SetDataBinding(aDSET1, "Te区分")
    End Sub
    ''' <summary>
    ''' Fills DataGrid5 with Te作者 sorted by 作者ID, using the same steps as the other lookup loaders.
    ''' Rows with a null 作者 are left out.
    ''' </summary>
    Private Sub DtGridSakusya()
        On Error Resume Next

        Dim aConnection As Connection
        Dim aDSET1 As New DataSet("SaHyoj")
        Dim aDTBLE1 As DataTable = aDSET1.Tables.Add("Te作者")
        ' Author IDs go through a Byte, so the values that can be held are 0 to 255.
        Dim aiSaK As Byte
        Dim asSaK As String
        aDTBLE1.Columns.Add("ID", Type.GetType("System.Int32"))
        aDTBLE1.Columns.Add("作者", Type.GetType("System.String"))

        aConnection = New Connection
        aConnection.Open(strCon)
        Dim adoRST As New Recordset()
        Dim sqlRST As String = "SELECT * FROM Te作者 ORDER BY 作者ID"
        adoRST.Open(sqlRST, aConnection, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockUnspecified)

        If adoRST.EOF Then
        Else
            adoRST.MoveFirst()
            While Not adoRST.EOF
                If Not IsDBNull(adoRST.Fields("作者").Value) Then
                    aiSaK = adoRST.Fields("作者ID").Value
                    asSaK = adoRST.Fields("作者").Value
                    aDTBLE1.Rows.Add(New Object() {aiSaK, asSaK})
                End If
                adoRST.MoveNext()
            End While
        End If
        adoRST.Close()
        aConnection.Close()
        adoRST = Nothing
        aConnection = Nothing
        'DATAGRIDの環境設定をする
        Dim Gtbl As System.Windows.Forms.DataGridTableStyle
        Gtbl = New System.Windows.Forms.DataGridTableStyle
        Dim Gcol As System.Windows.Forms.DataGridColumnStyle
        '上DataGrid5の設定
        Gtbl.MappingName = "Te作者"
        Gtbl.AlternatingBackColor = System.Drawing.Color.Beige
        Gtbl.BackColor = System.Drawing.Color.Beige
        Gtbl.HeaderBackColor = System.Drawing.Color.CadetBlue
        Gtbl.HeaderForeColor = System.Drawing.Color.Ivory
        Gtbl.HeaderFont = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular)
        Gtbl.GridLineColor = System.Drawing.Color.Tan
        Gtbl.GridLineStyle = DataGridLineStyle.Solid
        Gtbl.PreferredRowHeight = 20
        Gtbl.AllowSorting = False
        DataGrid5.BackgroundColor = System.Drawing.Color.Beige
        DataGrid5.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGrid5.CaptionVisible = False
        DataGrid5.DataMember = ""
        DataGrid5.FlatMode = True
        DataGrid5.TableStyles.Add(Gtbl)
        Gcol = New System.Windows.Forms.DataGridTextBoxColumn
        Gcol.MappingName = "ID"
        Gcol.HeaderText = "ID"
        Gcol.Width = 35
        Gcol.Alignment = HorizontalAlignment.Center
        Gtbl.GridColumnStyles.Add(Gcol)
        Gcol = New System.Windows.Forms.DataGridTextBoxColumn
        Gcol.MappingName = "作者"
        Gcol.HeaderText = "　作者"
        ' The author name column is 130 wide, against 75 for 季節 and 項目.
        Gcol.Width = 130
        Gcol.Alignment = HorizontalAlignment.Left
        Gtbl.GridColumnStyles.Add(Gcol)
        DataGrid5.RowHeaderWidth = 12
        'DataGrid5の環境設定

        'データセットをセットする
        DataGrid5.SetDataBinding(aDSET1, "Te作者")
    End Sub

End Class
