' Form4 (選択印刷準備画面), opened as Form1's PictureBox3 opens it, on a HaDB holding several haiku.
Public Class Form4Tests

    ' Fresh HaDB with five haiku, Form1 shown as at program start, Form4 opened from its menu.
    Private Function Open4() As Form4
        ' The season IDs (third argument) are 1, 1, 2, 1 and 4, and haiku 4 starts marked 選択. The
        ' dates are out of ID order, so range searches pick IDs that are not adjacent.
        FreshDb()
        AddHaiku(1, "2024-03-01", 1, 1, 1, 1, "春の海")
        AddHaiku(2, "2024-04-10", 1, 2, 1, 2, "春の山")
        AddHaiku(3, "2024-07-20", 2, 1, 1, 1, "夏の海")
        AddHaiku(4, "2024-05-05", 1, 1, 2, 1, "春の川", True)
        AddHaiku(5, "2024-12-01", 4, 1, 1, 2, "冬の海")
        Dim f1 As New Form1
        f1.Show()
        Pump(100)
        ' Form4 opens as a user opens it, through a MouseUp on Form1's PictureBox3. Last takes the
        ' Form4 most recently added to OpenForms.
        Fire(f1.PictureBox3, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        Pump(100)
        Return Application.OpenForms.OfType(Of Form4)().Last()
    End Function

    Private Sub CloseAll()
        ' OpenForms is copied first, because disposing a form removes it from that collection
        ' during the loop. Form1 is disposed too, so the next test starts it anew.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If TypeOf f Is Form1 OrElse TypeOf f Is Form4 Then f.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' ks goes into the season box, dyA and dyB are the two ends of the date range, and moji is the
    ''' text to find. Blank ends and a season of "0" set no limit.
    ''' </summary>
    Private Function Search(ByVal f4 As Form4, ByVal ks As String, ByVal dyA As String, ByVal dyB As String, ByVal moji As String) As String
        f4.TextBox1.Text = ks
        f4.TextDyA.Text = dyA
        f4.TextDyB.Text = dyB
        f4.TeMoji.Text = moji
        Click(f4.Button1)
        Pump(50)
        ' Search results are written to Te俳句Copy. The count label and the grid's table must both
        ' match that table, and the IDs come back joined as "1,2,4".
        Dim ids = Rows("SELECT 俳句ID FROM Te俳句Copy ORDER BY 俳句ID").Select(Function(r) r(0).ToString())
        Assert.Equal(ids.Count().ToString(), f4.LaKusu.Text)
        Assert.Equal(ids.Count(), CType(f4.DataGrid1.DataSource, DataSet).Tables("Te俳句Copy").Rows.Count)
        Return String.Join(",", ids)
    End Function

    ' Clicks on a check box cell of the grid, as the user makes them: DataGrid's first click makes
    ' the cell current, the second turns the mark over (left in the cell until the edit ends).
    Private Sub Tick(ByVal f4 As Form4, ByVal row As Integer, ByVal col As Integer)
        Dim b As Rectangle = f4.DataGrid1.GetCellBounds(row, col)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, b.X + b.Width \ 2, b.Y + b.Height \ 2, 0)
        For i As Integer = 1 To 2
            Fire(f4.DataGrid1, "MouseDown", e)
            Fire(f4.DataGrid1, "MouseUp", e)
        Next
        Pump(50)
    End Sub

    <Fact>
    Public Sub SearchBySeasonFindsExactlyThoseHaikuInFontB()
        Ui.Run(Sub()
                   Dim f4 = Open4()
                   Try
                       ' A non-numeric season box is reset to 0 by the search, and the results are
                       ' shown in font B.
                       f4.TextBox2.Text = "abc"
                       Assert.Equal("1,2,4", Search(f4, "1", "", "", ""))
                       Assert.Equal("0", f4.TextBox2.Text)
                       Assert.Equal(foNamB, f4.DataGrid1.Font.Name)
                       Assert.Equal(foSaB, f4.DataGrid1.Font.Size)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
        ' Read after the forms are closed: every row the search wrote starts ticked, with Ch true.
        Assert.All(Rows("SELECT Ch FROM Te俳句Copy"), Sub(r) Assert.Equal(True, r(0)))
    End Sub

    <Fact>
    Public Sub DateRangeAndTextEachNarrowTheSearch()
        Ui.Run(Sub()
                   Dim f4 = Open4()
                   Try
                       ' Haiku 1 to 5 are dated 03-01, 04-10, 07-20, 05-05 and 12-01. From 05/01
                       ' gives 3, 4 and 5. Up to 05/05 still includes 4, and 04/10 to 05/05 gives
                       ' 2 and 4, so both ends are inclusive.
                       Assert.Equal("3,4,5", Search(f4, "0", "2024/05/01", "", ""))
                       Assert.Equal("1,2,4", Search(f4, "0", "", "2024/05/05", ""))
                       Assert.Equal("2,4", Search(f4, "0", "2024/04/10", "2024/05/05", ""))
                       Assert.Equal("1,3,5", Search(f4, "0", "", "", "海"))
                       ' The conditions combine: season 1, up to 04/30 and 海 together leave only
                       ' haiku 1.
                       Assert.Equal("1", Search(f4, "1", "", "2024/04/30", "海"))
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SearchFindingNothingLeavesAnEmptyListAndZero()
        Ui.Run(Sub()
                   Dim f4 = Open4()
                   Try
                       Assert.Equal("1,2,4", Search(f4, "1", "", "", ""))
                       ' No haiku has season 3, so the table, the grid and the count are all empty
                       ' or 0.
                       Assert.Equal("", Search(f4, "3", "", "", ""))
                       Assert.Equal("0", f4.LaKusu.Text)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub QueuingAppendsTheTickedRowsAfterTheLastJuNo()
        Ui.Run(Sub()
                   Dim f4 = Open4()
                   Try
                       ' A row already queued with JuNo 5 fixes where the numbering continues.
                       Exec("INSERT INTO Te俳句印刷 (俳句ID, 俳句, Ch, JuNo) VALUES (9, '前の句', 1, 5)")
                       Assert.Equal("1,2,4", Search(f4, "1", "", "", ""))
                       ' Row 1, column 4 is haiku 2's tick. Unticking it leaves haiku 1 and 4 to
                       ' queue.
                       Tick(f4, 1, 4)
                       Click(f4.Button2)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
        Assert.Contains("2 句", Said.Single())
        Dim got = Rows("SELECT JuNo, 俳句ID, 俳句, Ch FROM Te俳句印刷 ORDER BY JuNo")
        ' The two ticked haiku get JuNo 6 and 7, after the existing 5, in ID order, and their text
        ' is copied. The untick itself stays recorded in Te俳句Copy.
        Assert.Equal({"5:9", "6:1", "7:4"}, got.Select(Function(r) r(0) & ":" & r(1)))
        Assert.Equal("春の川", got(2)(2))
        Assert.Equal(False, Rows("SELECT Ch FROM Te俳句Copy WHERE 俳句ID = 2")(0)(0))
    End Sub

    <Fact>
    Public Sub MarkingSelectionMakesTheSelectedScreensShowThoseHaiku()
        Ui.Run(Sub()
                   Dim f4 = Open4()
                   Try
                       Assert.Equal("1,3,5", Search(f4, "0", "", "", "海"))
                       ' Column 5 marks rows for 選択. Rows 0 and 2 of the 1, 3, 5 result are haiku
                       ' 1 and 5.
                       Tick(f4, 0, 5)
                       Tick(f4, 2, 5)
                       Click(f4.Button3)
                       ' The query Form2's Button5 and Form14 list the 選択 haiku with.
                       Dim cn As New ADODB.Connection, rs As New ADODB.Recordset, ids As New List(Of Integer)
                       cn.Open(strCon)
                       rs.Open("SELECT * FROM Te俳句 WHERE 選択 = True ORDER BY 俳句ID", cn, 2, -1)
                       While Not rs.EOF
                           ids.Add(rs.Fields("俳句ID").Value)
                           rs.MoveNext()
                       End While
                       rs.Close()
                       cn.Close()
                       ' Haiku 4 keeps its earlier mark, so marking adds to the selection rather
                       ' than replacing it, giving 1, 4, 5.
                       Assert.Equal({1, 4, 5}, ids)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
        ' Marking raises no message.
        Assert.Empty(Said)
    End Sub

    <Fact>
    Public Sub ClearingRemovesTheMarksOnlyWhenAnsweredYes()
        Ui.Run(Sub()
                   Dim f4 = Open4()
                   Try
                       ' With haiku 4 already marked by Open4, two haiku are marked before Button4
                       ' is clicked.
                       Exec("UPDATE Te俳句 SET 選択 = 1 WHERE 俳句ID = 2")
                       Answers.Enqueue(DialogResult.No)
                       ' Answering No leaves both marks. The Yes that follows clears every mark,
                       ' and each message raised mentions 解除.
                       Click(f4.Button4)
                       Assert.Equal(2, Rows("SELECT 俳句ID FROM Te俳句 WHERE 選択 = 1").Count)
                       Answers.Enqueue(DialogResult.Yes)
                       Click(f4.Button4)
                       Assert.Empty(Rows("SELECT 俳句ID FROM Te俳句 WHERE 選択 = 1"))
                       Assert.All(Said, Sub(s) Assert.Contains("解除", s))
                       ' Button5 closes Form4.
                       Click(f4.Button5)
                       Assert.True(f4.IsDisposed)
                   Finally
                       CloseAll()
                   End Try
               End Sub)
    End Sub

End Class
