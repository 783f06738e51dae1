Imports ADODB

''' <summary>
''' 句の印刷準備画面。Te俳句印刷 に記録した句を JuNo の順に一覧し、印刷表示 (Form11, moSW = 1) を開きます。
''' </summary>
Public Class Form3

    ' 作者の列は文字 N で書きます (DataGrid1 の文字は、句の C)。
    Private Class myNamColumn
        Inherits DataGridTextBoxColumn
        ''' <summary>
        ''' Draws only the text, in the shared foNamN/foSaN font, 2 pixels below the top of the
        ''' filled cell. The font is made and disposed on every paint. A Null author comes through
        ''' as DBNull, whose ToString is empty, so the cell is left blank.
        ''' </summary>
        Protected Overloads Overrides Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As Brush, ByVal foreBrush As Brush, ByVal alignToRight As Boolean)
            Dim f As New Font(foNamN, foSaN)
            g.FillRectangle(backBrush, bounds)
            g.DrawString(GetColumnValueAtRow(source, rowNum).ToString(), f, foreBrush, bounds.X, bounds.Y + 2)
            f.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Each call builds a new DataSet and rebinds DataGrid1 to it, so a reload replaces every row
    ''' rather than adding to them. The column names must match the MappingName values of the column
    ''' styles made in Form3_Load.
    ''' </summary>
    Private Sub DtGridInsatu()
        On Error Resume Next
        Dim aCONNECTION As Connection
        Dim aDSET1 As New DataSet("InHyoj")
        Dim aDTBLE1 As DataTable = aDSET1.Tables.Add("Te俳句印刷")
        aDTBLE1.Columns.Add("No", Type.GetType("System.Int32"))
        aDTBLE1.Columns.Add("俳句", Type.GetType("System.String"))
        aDTBLE1.Columns.Add("作者", Type.GetType("System.String"))
        aDTBLE1.Columns.Add("印刷", Type.GetType("System.String"))

        aCONNECTION = New Connection
        aCONNECTION.Open(strCon)
        Dim adoRST As New Recordset()
        Dim sqlRST As String = "SELECT * FROM Te俳句印刷 ORDER BY JuNo"
        adoRST.Open(sqlRST, aCONNECTION, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockUnspecified)
        Dim i As Integer = 0
        If adoRST.EOF Then ' 開けなかったときも、ここで抜けます
        Else
            Do Until adoRST.EOF
                ' 印刷 (Ch) は ○ で
                aDTBLE1.Rows.Add(New Object() {adoRST.Fields("JuNo").Value, adoRST.Fields("俳句").Value, adoRST.Fields("作者").Value, IIf(adoRST.Fields("Ch").Value = True, "○", "")})
                ' i counts the rows added and becomes the total shown in LaKusu. For example,
                ' three records with JuNo 1, 2 and 3 give three grid rows in that order, and
                ' LaKusu shows 3. An empty table leaves i at 0.
                i = i + 1
                adoRST.MoveNext()
            Loop
        End If
        adoRST.Close()
        aCONNECTION.Close()
        adoRST = Nothing
        aCONNECTION = Nothing

        'データセットをセットする
        DataGrid1.SetDataBinding(aDSET1, "Te俳句印刷")
        ' 一覧なので新しい行は作らせません (Mono の DataGrid は、空の一覧に入ると新しい行を編集しようとして落ちます)
        CType(CType(DataGrid1.BindingContext(aDSET1, "Te俳句印刷"), CurrencyManager).List, DataView).AllowNew = False
        LaKusu.Text = i
    End Sub

    ''' <summary>
    ''' The table style is added to DataGrid1 before its columns are filled in, and the data is
    ''' bound last, so all four column styles are in place when the first rows appear.
    ''' </summary>
    Private Sub Form3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        'DATAGRIDの環境設定をする
        Dim Gtbl As New System.Windows.Forms.DataGridTableStyle
        Dim Gcol As System.Windows.Forms.DataGridColumnStyle

        ' This must equal the DataTable name set in DtGridInsatu, or the grid ignores the style
        ' and shows default columns.
        Gtbl.MappingName = "Te俳句印刷"
        Gtbl.AlternatingBackColor = System.Drawing.Color.Ivory
        Gtbl.BackColor = System.Drawing.Color.Ivory
        Gtbl.HeaderBackColor = System.Drawing.Color.CadetBlue
        Gtbl.HeaderForeColor = System.Drawing.Color.Ivory
        Gtbl.HeaderFont = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular)
        Gtbl.GridLineColor = System.Drawing.Color.Wheat
        Gtbl.GridLineStyle = DataGridLineStyle.Solid
        Gtbl.AllowSorting = False

        DataGrid1.BackgroundColor = System.Drawing.Color.Ivory
        ' 句は印刷編集画面の文字 C
        DataGrid1.Font = New System.Drawing.Font(foNamC, foSaC)
        DataGrid1.CaptionVisible = False
        DataGrid1.FlatMode = True
        DataGrid1.RowHeaderWidth = 12
        DataGrid1.TableStyles.Add(Gtbl)

        Gcol = New System.Windows.Forms.DataGridTextBoxColumn
        Gcol.MappingName = "No"
        Gcol.HeaderText = "No"
        Gcol.Width = 48
        Gcol.Alignment = HorizontalAlignment.Center
        Gtbl.GridColumnStyles.Add(Gcol)

        Gcol = New System.Windows.Forms.DataGridTextBoxColumn
        Gcol.MappingName = "俳句"
        Gcol.HeaderText = "　俳　句"
        Gcol.Width = 380
        Gtbl.GridColumnStyles.Add(Gcol)

        ' The author column uses myNamColumn, so it is painted in the N font while the rest of the
        ' grid uses the C font set above.
        Gcol = New myNamColumn
        Gcol.MappingName = "作者"
        Gcol.HeaderText = "　作者"
        Gcol.Width = 120
        Gtbl.GridColumnStyles.Add(Gcol)

        Gcol = New System.Windows.Forms.DataGridTextBoxColumn
        Gcol.MappingName = "印刷"
        Gcol.HeaderText = "印刷"
        Gcol.Width = 48
        Gcol.Alignment = HorizontalAlignment.Center
        Gtbl.GridColumnStyles.Add(Gcol)

        Call DtGridInsatu()
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        On Error Resume Next
        ' A stored printer name shorter than three characters counts as no printer, the same rule
        ' Form7 applies when it loads the printer list.
        If moPrinter.Length < 3 Then
            MsgBox("　基本登録で プリンターを指定して下さい　", MsgBoxStyle.OKOnly, " 楽し句")
        Else
            ' moSW is shared state, so it is set before Form11 is created and shown.
            moSW = 1
            Dim f11 As New Form11
            f11.Show()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call moKirokuSakujo(1)
        ' The list is reloaded after moKirokuSakujo(1), so the grid and LaKusu show Te俳句印刷 as it
        ' is after that call.
        Call DtGridInsatu()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
