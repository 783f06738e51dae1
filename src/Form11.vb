Imports System.Drawing.Printing

''' <summary>
''' 印刷表示。呼んだ画面が決めた moSW の頁を作って表示し、moPrinter に印刷します。
''' 1: 句の印刷 (Te俳句印刷), 2: 表紙 袋綴じ用, 3: 表紙 一覧用, 4: 短冊 (Form14)。
''' </summary>
Public Class Form11

    ' moSW, intHo, intBa, intNo, moP は他の画面でも使われるので、開いた時の値を持っておきます。
    Dim myS, myP As Byte
    ''' <summary>
    ''' Read only in mode 4. In that mode myHo and myBa shift each haiku inside its strip, and the
    ''' author is drawn only when myNoS is 1.
    ''' </summary>
    Dim myHo, myBa, myNoS As Integer
    ''' <summary>
    ''' myKu and mySa are parallel lists that are filled together, so the same index gives a haiku
    ''' and its author. A null column is stored as "", which draws nothing.
    ''' </summary>
    Dim myKu As New ArrayList
    Dim mySa As New ArrayList
    ''' <summary>
    ''' There are five strip images, one per slot. A slot whose ImNam is null stays Nothing, and
    ''' PrintPage skips drawing it.
    ''' </summary>
    Dim myIm(4) As Image
    ''' <summary>
    ''' These hold the font family names and sizes taken from the first Te文字 row with InCh set. Only
    ''' mode 1 uses them.
    ''' </summary>
    Dim myHaiku, myNam As String
    Dim myHaSiz, myNaSiz As Single
    ' 次に印刷する句と頁 (BeginPrint で 0 に戻るので、表示と印刷で同じ頁になります)
    Dim myNo, myPa As Integer

    ''' <summary>
    ''' 縦書き。一文字ずつ前の文字の下に書き (DirectionVertical を使わない)、最後の文字の下の y を返します。
    ''' 文字の送りは MeasureString の高さ (Mono の印刷では文字が GetHeight より大きく出るので)。
    ''' </summary>
    Private Function DrawVerticalString(ByVal g As Graphics, ByVal strNam As String, ByVal myFont As Font, ByVal intX As Single, ByVal intY As Single) As Single
        Dim myBrush As New SolidBrush(System.Drawing.Color.Black)
        Dim i As Integer
        For i = 0 To strNam.Length - 1
            g.DrawString(strNam.Substring(i, 1), myFont, myBrush, intX, intY)
            intY = intY + g.MeasureString(strNam.Substring(i, 1), myFont).Height
        Next
        myBrush.Dispose()
        Return intY
    End Function

    Private Sub Form11_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cnX As ADODB.Connection
        Dim rsX As ADODB.Recordset
        Dim intW As Integer

        ' Any step that fails is skipped and loading carries on. A table that cannot be read
        ' leaves the lists empty, which gives a page with no haiku.
        On Error Resume Next

        myS = moSW
        myHo = intHo
        myBa = intBa
        myNoS = intNo
        myP = moP
        PrintDocument1.PrinterSettings.PrinterName = moPrinter

        cnX = New ADODB.Connection()
        cnX.Open(strCon)
        rsX = New ADODB.Recordset

        ' Modes 2 and 3 read nothing here. They draw memoryImage as it stands when PrintPage runs.
        If myS = 1 Then
            ' 印刷の文字は InCh = True の Te文字 の行
            rsX.Open("SELECT * FROM Te文字 ORDER BY SeNo", cnX, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)
            Do Until rsX.EOF
                If rsX.Fields("InCh").Value = True Then
                    myHaiku = rsX.Fields("InHaiku").Value
                    myHaSiz = rsX.Fields("InHaSiz").Value
                    myNam = rsX.Fields("InNam").Value
                    myNaSiz = rsX.Fields("InNaSiz").Value
                    Exit Do
                End If
                rsX.MoveNext()
            Loop
            rsX.Close()

            ' 印刷するのは Ch の付いた句、JuNo の順
            rsX.Open("SELECT * FROM Te俳句印刷 ORDER BY JuNo", cnX, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)
            If rsX.EOF Then ' 開けなかったときも、ここで抜けます
            Else
                Do Until rsX.EOF
                    If rsX.Fields("Ch").Value = True Then
                        myKu.Add(IIf(IsDBNull(rsX.Fields("俳句").Value), "", rsX.Fields("俳句").Value))
                        mySa.Add(IIf(IsDBNull(rsX.Fields("作者").Value), "", rsX.Fields("作者").Value))
                    End If
                    rsX.MoveNext()
                Loop
            End If
            rsX.Close()

        ElseIf myS = 4 Then
            ' 短冊の画像は Form14 が TeMemo に書いた五つ
            rsX.Open("SELECT * FROM TeMemo ORDER BY SeNo", cnX, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)
            ' Slot intW takes the intW-th TeMemo row in SeNo order, so the row order sets the
            ' strip order from right to left.
            For intW = 0 To 4
                If IsDBNull(rsX.Fields("ImNam").Value) = False Then
                    myIm(intW) = FromFile(rsX.Fields("ImNam").Value)
                End If
                rsX.MoveNext()
            Next
            rsX.Close()

            rsX.Open("SELECT * FROM Te俳句 WHERE 選択 = True ORDER BY 俳句ID", cnX, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)
            If rsX.EOF Then ' 開けなかったときも、ここで抜けます
            Else
                Do Until rsX.EOF
                    myKu.Add(IIf(IsDBNull(rsX.Fields("俳句").Value), "", rsX.Fields("俳句").Value))
                    mySa.Add(IIf(IsDBNull(rsX.Fields("作者").Value), "", rsX.Fields("作者").Value))
                    rsX.MoveNext()
                Loop
            End If
            rsX.Close()
        End If

        cnX.Close()
        rsX = Nothing
        cnX = Nothing

        ' 袋綴じ用の表紙と短冊は横の用紙
        If myS = 2 Or myS = 4 Then PrintDocument1.DefaultPageSettings.Landscape = True

        ' Assigning the document makes the preview render pages through the same BeginPrint and
        ' PrintPage handlers that a real print later runs.
        PrintPreviewControl1.Document = PrintDocument1
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Preview and print each start from the first haiku and page, so both passes lay out the
        ' same pages.
        myNo = 0
        myPa = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim g As Graphics = e.Graphics
        Dim myFont, myFontN As Font
        Dim intX, intY, myH As Single
        Dim intW As Integer
        ' The scale stays 1 in preview, where the units are hundredths of an inch. For printing it
        ' becomes 0.72 to convert to points.
        Dim myK As Single = 1
        Dim myMa As RectangleF
        Dim myCx, myCy As Single

        On Error Resume Next

        ' 用紙と余白は 1/100 インチ (Display)。画面の 1 ピクセルも 1/100 インチに。Mono (libgdiplus) は文字の位置だけを
        ' PageUnit によらず装置の単位で書くので、印刷は装置 (PostScript) と同じポイント (1/72 インチ) で書きます
        If Not PrintDocument1.PrintController.IsPreview Then
            g.PageUnit = GraphicsUnit.Point
            myK = 0.72
        End If
        ' A margin of 100 (one inch) becomes 72 points, and a margin width of 650 becomes 468.
        myMa = New RectangleF(e.MarginBounds.X * myK, e.MarginBounds.Y * myK, e.MarginBounds.Width * myK, e.MarginBounds.Height * myK)
        ' 用紙の中心 (余白は上下左右同じ)。Mono の PageBounds は横の用紙でも縦のままなので、MarginBounds から
        myCx = myMa.X + myMa.Width / 2
        myCy = myMa.Y + myMa.Height / 2

        If myS = 1 Then
            ' 一句を縦の一列に、右から左へ。作者は句の下に一文字あけて。用紙が一杯なら次の頁
            myFont = New Font(myHaiku, myHaSiz)
            myFontN = New Font(myNam, myNaSiz)
            ' myH is the height of one full-width space. It serves as the column width, as the gap
            ' between a haiku and its author, and as half the step between columns.
            myH = g.MeasureString("　", myFont).Height
            intX = myMa.Right - myH
            ' Columns are placed at Right - myH - 2·myH·k while they stay at or right of the left
            ' margin. With a width of 468 and myH 20, k runs from 0 to 11, giving 12 haiku on the
            ' page.
            Do While myNo < myKu.Count And intX >= myMa.Left
                intY = DrawVerticalString(g, myKu(myNo), myFont, intX, myMa.Top)
                DrawVerticalString(g, mySa(myNo), myFontN, intX, intY + myH)
                myNo = myNo + 1
                intX = intX - myH * 2
            Loop
            myFont.Dispose()
            myFontN.Dispose()
            ' If haiku remain, the next page carries on from myNo, which is kept across calls.
            e.HasMorePages = myNo < myKu.Count

        ElseIf myS = 2 Then
            ' 袋綴じ用: 横の用紙の右半分の中ほど
            intX = myCx + (myCx - memoryImage.Width * myK) / 2
            intY = myCy - memoryImage.Height * myK / 2
            ' The size is multiplied by myK so the image keeps the same physical size in preview
            ' and in points.
            g.DrawImage(memoryImage, intX, intY, memoryImage.Width * myK, memoryImage.Height * myK)

        ElseIf myS = 3 Then
            ' 一覧用: 縦の用紙の上
            intX = myCx - memoryImage.Width * myK / 2
            g.DrawImage(memoryImage, intX, myMa.Top, memoryImage.Width * myK, memoryImage.Height * myK)

        ElseIf myS = 4 Then
            ' Form14 の Panel1 (760 x 574、中心 380, 287 を用紙の中心に) と同じ並び: PictureBox1 から 5 を右から左へ、一枚に五句
            myFont = New Font(foNamA, foSaA)
            myFontN = New Font(foNamD, foSaE)
            For intW = 0 To 4
                ' Slots sit 142 panel units apart. Slot 0 is 244 right of centre, and slot 4 (624
                ' − 568 − 380) is 324 left of centre.
                intX = myCx + (624 - 380 - intW * 142) * myK
                intY = myCy + (30 - 287) * myK
                If Not myIm(intW) Is Nothing Then
                    g.DrawImage(myIm(intW), intX, intY, 86 * myK, 514 * myK)
                End If
                ' When fewer than five haiku are left, the later slots keep their image but get no
                ' text.
                If myNo < myKu.Count Then
                    DrawVerticalString(g, myKu(myNo), myFont, intX + myHo * myK, intY + myBa * myK)
                    If myNoS = 1 Then
                        DrawVerticalString(g, mySa(myNo), myFontN, intX + 4 * myK, intY + 400 * myK)
                    End If
                    myNo = myNo + 1
                End If
            Next
            myFont.Dispose()
            myFontN.Dispose()
            ' Mode 4 stops by page count, not by haiku count. With myP 2, two pages hold up to ten
            ' haiku. If myP is 0 or 1, one page is printed. Modes 2 and 3 never set HasMorePages,
            ' so they print one page.
            myPa = myPa + 1
            e.HasMorePages = myPa < myP
        End If
    End Sub

    Private Sub PrintButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        On Error Resume Next
        ' 表示 (PrintPreviewControl) が PrintController を表示用に替えたままにするので (Mono)、印刷用に戻します
        PrintDocument1.PrintController = New StandardPrintController
        ' Print raises BeginPrint again, so the counters left over from the preview are reset
        ' first.
        PrintDocument1.Print()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' The spin box counts from 1, while StartPage counts from 0.
        PrintPreviewControl1.StartPage = NumericUpDown1.Value - 1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
