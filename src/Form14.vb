' Shows the selected haiku from the Te俳句 table five at a time, drawn vertically over the five
' picture boxes in Panel1, with optional author names. The user can page through them, swap each
' box's background image, and start printing. TanzakuHaikuHyouji is the only drawing path: the
' paging buttons, Button1, RadioButton1 and the Activated event each set ScrSW, refresh Panel1 and
' then call it. Page state is kept in the labels LaKaisu (current page), LaKasuZ (page count) and
' LaKensu (record count). The five image paths are read from the first five TeMemo rows on load,
' held in the Panel3 labels, and written back to those rows before Form11 is opened.
Imports System.Drawing.Printing
Imports ADODB
Imports System.IO
Imports System.Drawing.Text

Partial Class Form14

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Chooses the page move TanzakuHaikuHyouji makes: 0 recounts the records and shows page 1, 1
    ''' moves to the next page and 2 moves to the previous page.
    ''' </summary>
    Dim ScrSW As Byte
    ''' <summary>
    ''' Draws the author name vertically in slot Z at a fixed position (4, 400). It does not refresh
    ''' the box, so it must run after DrawVerticalStringHa, whose Refresh would otherwise erase it.
    ''' </summary>
    Private Sub DrawVerticalStringID(ByVal Z As Byte, ByVal strNam As String)
        On Error Resume Next
        Dim intX As Single
        Dim intY As Single
        Dim myGraphics As Graphics
        myGraphics = Panel1.Controls(Z).CreateGraphics()
        Dim myFont As New Font(foNamD, foSaE)
        Dim myBrush As New SolidBrush(System.Drawing.Color.Black)
        intX = 4
        intY = 400
        Dim format As New StringFormat
        format.FormatFlags = StringFormatFlags.DirectionVertical
        myGraphics.DrawString(strNam, myFont, myBrush, intX, intY, format)
        myFont.Dispose()
        myBrush.Dispose()
        myGraphics.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the haiku vertically in slot Z, using NumericUpDown1 as x and NumericUpDown2 as y.
    ''' </summary>
    Private Sub DrawVerticalStringHa(ByVal Z As Byte, ByVal strNam As String)
        On Error Resume Next
        Dim intX As Single
        Dim intY As Single
        Dim myGraphics As Graphics
        myGraphics = Panel1.Controls(Z).CreateGraphics()
        Dim myFont As New Font(foNamA, foSaA)
        Dim myBrush As New SolidBrush(System.Drawing.Color.Black)
        ' Repaints the box first so the previous page's text is wiped and only the background
        ' image remains under the new haiku.
        Panel1.Controls(Z).Refresh()

        intX = NumericUpDown1.Text
        intY = NumericUpDown2.Text

        Dim format As New StringFormat
        format.FormatFlags = StringFormatFlags.DirectionVertical

        myGraphics.DrawString(strNam, myFont, myBrush, intX, intY, format)
        myFont.Dispose()
        myBrush.Dispose()
        myGraphics.Dispose()
    End Sub


    ''' <summary>
    ''' Works out which page to show from ScrSW, skips the records before it, and draws up to five
    ''' haiku into slots 0-4. When ScrSW is 0 it also recounts the pages.
    ''' </summary>
    Private Sub TanzakuHaikuHyouji()
        Dim intCnt As Integer
        Dim intZ As Integer
        Dim cnX As ADODB.Connection
        Dim rsX As ADODB.Recordset
        Dim strX As String
        Dim sqlX As String
        Dim inS As Integer
        On Error Resume Next

        If ScrSW = 0 Then
            inS = 0
        ElseIf ScrSW = 1 Then
            If LaKaisu.Text = LaKasuZ.Text Then
                LaKaisu.Text = 1
                inS = 0
            Else
                ' Next page: inS is the number of records before the new page, so page 2 of 3
                ' gives inS = 2*5 = 10 and becomes page 3. From the last page it wraps to page 1
                ' with no skip.
                inS = LaKaisu.Text * 5
                LaKaisu.Text = LaKaisu.Text + 1
            End If
        ElseIf ScrSW = 2 Then
            ' Previous page: from page 1 it wraps to the last page, so 3 pages gives inS = 3*5-5 =
            ' 10. Otherwise page 3 becomes 2 and inS = 2*5-5 = 5.
            If LaKaisu.Text = 1 Then
                LaKaisu.Text = LaKasuZ.Text
                inS = LaKasuZ.Text * 5 - 5
            Else
                LaKaisu.Text = LaKaisu.Text - 1
                inS = LaKaisu.Text * 5 - 5
            End If
        End If

        cnX = New ADODB.Connection()
        cnX.Open(strCon)
        rsX = New ADODB.Recordset

        ' Ordering by ID keeps the skip offsets pointing at the same records on every call.
        sqlX = "SELECT * FROM Te俳句 WHERE 選択 = True ORDER BY 俳句ID"
        rsX.Open(sqlX, cnX, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockUnspecified)

        Dim i As Integer
        i = 0
        intZ = 0

        If rsX.EOF Then ' 開けなかったときも、ここで抜けます
        Else
            rsX.MoveFirst()

            If inS > 0 Then
                For intCnt = 1 To inS
                    rsX.MoveNext()
                Next
            End If

            ' The loop keeps running after five slots are filled, so i ends as the number of
            ' records from the offset onward. With offset 0 that is the total count.
            Do Until rsX.EOF
                If intZ < 5 Then
                    If IsDBNull(rsX.Fields("俳句").Value) = False Then
                        strX = rsX.Fields("俳句").Value
                        DrawVerticalStringHa(intZ, strX)
                    End If

                    If RadioButton1.Checked = True Then
                        If IsDBNull(rsX.Fields("作者").Value) = False Then
                            strX = rsX.Fields("作者").Value
                            DrawVerticalStringID(intZ, strX)
                        End If
                    End If

                    intZ = intZ + 1
                End If

                i = i + 1
                rsX.MoveNext()
            Loop
        End If

        rsX.Close()
        cnX.Close()
        rsX = Nothing
        cnX = Nothing

        If ScrSW = 0 Then
            LaKensu.Text = i
            ' The page count is rounded up: 12 records give 12/5 = 2.4 against 12\5 = 2, so 3
            ' pages, while 10 records give exactly 2. With no records the count is 0 while the
            ' page is still set to 1.
            If i / 5 = i \ 5 Then
                LaKasuZ.Text = i \ 5
            Else
                LaKasuZ.Text = i \ 5 + 1
            End If
            LaKaisu.Text = 1
            ' The paging buttons are enabled only when there is more than one page.
            If LaKasuZ.Text > 1 Then
                Button2.Enabled = True
                Button3.Enabled = True
            Else
                Button2.Enabled = False
                Button3.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Redraws the current page by adding one and then using ScrSW 2, whose previous-page branch
    ''' subtracts it again. For example, page 2 goes to 3 and back to 2 with offset 5. When the page
    ''' is not above zero, it does a full recount instead.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If LaKaisu.Text > 0 Then
            ScrSW = 2
            LaKaisu.Text = LaKaisu.Text + 1
        Else
            ScrSW = 0
        End If

        Panel1.Refresh()
        Call TanzakuHaikuHyouji()
        TextA.Focus()
    End Sub


    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        Dim cnX As ADODB.Connection
        Dim rsX As ADODB.Recordset
        Dim sqlX As String
        Dim intW As Integer

        On Error Resume Next

        ' A printer setting shorter than three characters counts as not set, and nothing is saved
        ' or opened.
        If moPrinter.Length < 3 Then
            MsgBox("　基本登録で プリンターを指定して下さい　", , " 楽し句")
        Else
            cnX = New ADODB.Connection()
            cnX.Open(strCon)
            rsX = New ADODB.Recordset
            sqlX = "SELECT * FROM TeMemo ORDER BY SeNo"
            rsX.Open(sqlX, cnX, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rsX.MoveFirst()

            ' Saves the five image paths into the first five TeMemo rows in SeNo order, the same
            ' rows and order that Form14_Load reads them from.
            For intW = 0 To 4
                rsX.Fields("ImNam").Value = Panel3.Controls(intW).Text
                rsX.Update()
                rsX.MoveNext()
            Next

            rsX.Close()
            cnX.Close()
            rsX = Nothing
            cnX = Nothing

            ' Hands the page count, moSW, the author flag (1 when RadioButton1 is checked) and the
            ' two drawing offsets to Form11 through shared variables, so they are set before it is
            ' shown.
            moP = LaKasuZ.Text
            moSW = 4
            If RadioButton1.Checked = True Then intNo = 1 Else intNo = 0
            intHo = NumericUpDown1.Text
            intBa = NumericUpDown2.Text

            Dim f11 As New Form11
            f11.Show()
        End If

        TextA.Focus()
    End Sub

    ''' <summary>
    ''' Sets the default offsets, loads each slot's background image from the TeMemo row in the same
    ''' position, and counts the files in the Tanzaku folder.
    ''' </summary>
    Private Sub Form14_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cnX As ADODB.Connection
        Dim rsX As ADODB.Recordset
        Dim sqlX As String
        Dim imX As PictureBox
        Dim myNam As String
        Dim intW As Integer

        On Error Resume Next

        Me.Top = 20

        NumericUpDown1.Text = 28
        NumericUpDown2.Text = 20
        cnX = New ADODB.Connection()
        cnX.Open(strCon)
        rsX = New ADODB.Recordset
        sqlX = "SELECT * FROM TeMemo ORDER BY SeNo"
        rsX.Open(sqlX, cnX, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockUnspecified)
        rsX.MoveFirst()

        For intW = 0 To 4
            ' A null ImNam leaves that slot as it is, but the cursor still moves so that rows stay
            ' paired with slots 0-4.
            If IsDBNull(rsX.Fields("ImNam").Value) = False Then
                imX = Panel1.Controls(intW)
                imX.Image = FromFile(rsX.Fields("ImNam").Value)
                Panel3.Controls(intW).Text = rsX.Fields("ImNam").Value
            End If

            rsX.MoveNext()
        Next

        rsX.Close()
        cnX.Close()
        rsX = Nothing
        cnX = Nothing

        intW = 0
        ' Counts the files in the Tanzaku folder whose full path does not match the Like pattern,
        ' for display in Label4.
        For Each myNam In System.IO.Directory.GetFiles(moPath & "\Tanzaku\")
            If myNam Like "'*'.png" = False Then
                intW = intW + 1
            End If
        Next

        Label4.Text = intW
        Label5.Text = "短冊画像交換 ： 短冊をクリック、ダイアログ(表示を縮小版)から選択、開く。"

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Moves one page forward, wrapping from the last page to the first.
        ScrSW = 1
        Panel1.Refresh()
        Call TanzakuHaikuHyouji()
        TextA.Focus()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Moves one page back, wrapping from the first page to the last.
        ScrSW = 2
        Panel1.Refresh()
        Call TanzakuHaikuHyouji()
        TextA.Focus()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        TextA.Focus()
        ' Inverts the checked state it finds so author display can be toggled, then redraws from
        ' page 1 with a fresh count.
        If RadioButton1.Checked = True Then
            RadioButton1.Checked = False
        Else
            RadioButton1.Checked = True
        End If
        ScrSW = 0
        Panel1.Refresh()
        Call TanzakuHaikuHyouji()
    End Sub

    ''' <summary>
    ''' Lets the user pick a new background image for slot Z and stores its path in the matching
    ''' Panel3 label, which PrintButton_Click later saves. Cancelling, or choosing a file with
    ''' another extension, changes nothing.
    ''' </summary>
    Private Sub myPictureBoxClick(ByVal Z As Byte)
        Dim imX As PictureBox
        Dim laX As Label
        With OpenFileDialog1
            .CheckFileExists = True
            .InitialDirectory = moPath & "\Tanzaku\"
            .Filter =
            "すべてのファイル(*.*)|*.*|" _
            & "イメージファイル(*.png)|*.png|" _
            & "イメージファイル(*.jpg)|*.jpg|" _
            & "イメージファイル(*.jpeg)|*.jpeg|" _
            & "イメージファイル(*.jif)|*.jif"
            .FilterIndex = 1
            .RestoreDirectory = True
            If .ShowDialog() = DialogResult.OK Then
                ' ".bmp" is accepted even though no filter lists it.
                If LCase(System.IO.Path.GetExtension(.FileName)) = ".bmp" _
                Or LCase(System.IO.Path.GetExtension(.FileName)) = ".png" _
                Or LCase(System.IO.Path.GetExtension(.FileName)) = ".jpg" _
                Or LCase(System.IO.Path.GetExtension(.FileName)) = ".jpeg" _
                Or LCase(System.IO.Path.GetExtension(.FileName)) = ".jif" Then
                    imX = Panel1.Controls(Z)
                    ' The old image is disposed before it is replaced so that its resources are
                    ' released.
                    If imX.Image IsNot Nothing Then imX.Image.Dispose()
                    imX.Image = FromFile(.FileName)
                    laX = Panel3.Controls(Z)
                    laX.Text = .FileName
                Else
                    MessageBox.Show("有効なイメージファイルを指定してください", "エラー")
                    Exit Sub
                End If
            End If
        End With
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' The index passed here is the slot this box is taken to occupy in both Panel1.Controls
        ' and Panel3.Controls.
        Call myPictureBoxClick(0)
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Call myPictureBoxClick(1)
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Call myPictureBoxClick(2)
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Call myPictureBoxClick(3)
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Call myPictureBoxClick(4)
    End Sub

    ''' <summary>
    ''' Runs each time the form becomes active again, such as after the file dialog or Form11
    ''' closes. It redraws the current page the same way Button1 does, because text drawn earlier is
    ''' lost when the boxes repaint.
    ''' </summary>
    Private Sub Form14_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If LaKaisu.Text > 0 Then
            ScrSW = 2
            LaKaisu.Text = LaKaisu.Text + 1
        Else
            ScrSW = 0
        End If

        Panel1.Refresh()
        Call TanzakuHaikuHyouji()
        TextA.Focus()
    End Sub
End Class
