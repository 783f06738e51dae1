' Keeps shared state for the program in module-level variables (the connection string, display
' font names and sizes, date bounds, search text and switches) and offers procedures that each
' open their own ADODB connection to an Access database through strCon. moStartAA must run first,
' because every other database procedure opens strCon. A search fills Te俳句Copy, moInsatuKiroku
' appends the copy's Ch-marked rows to Te俳句印刷, and moSyuseiKiroku copies the copy's 選択 marks back
' onto Te俳句. Each database procedure runs under On Error Resume Next, so a failing step is passed
' over and the next one runs.
Option Strict Off
Option Explicit On

Imports ADODB
Imports System.Drawing
Imports System.Drawing.Imaging

Module Module1

    Public myFoHyo As New Form12
    Public myFoHyoB As New Form13


    ''' <summary>
    ''' Checked for 0 by moStartBB and set to 2 there once 30 or more days have passed since the
    ''' recorded start day.
    ''' </summary>
    Public KyCh As Byte
    ''' <summary>
    ''' Set by moHelpKakunin to 0 when the TeHelpCh row's HelpCh is 0 and to 10 otherwise.
    ''' </summary>
    Public HeCh As Byte
    Public intNo, intHo, intBa As Integer

    Public HelpNo As Byte

    ''' <summary>
    ''' Font names and sizes filled by moStartBB from the chosen Te文字 row; foSaE is a size with no
    ''' matching name.
    ''' </summary>
    Public foNamA, foNamB, foNamC, foNamD, foNamN As String
    Public foSaA, foSaB, foSaC, foSaD, foSaE, foSaN As Single

    Public moPath, moPrinter, strCon, moMoj As String
    ''' <summary>
    ''' Lower and upper bounds on 作日, used by moHaikuKensakuAA only when moSW is 10, 11 or 12.
    ''' </summary>
    Public moDyA, moDyB As Date
    Public moSW, moP, moFo As Byte
    Public memoryImage As Bitmap
    Public Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr,
                    ByVal nXDest As Integer, ByVal nYDest As Integer,
                    ByVal nWidth As Integer, ByVal nHeight As Integer,
                    ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer,
                    ByVal nYSrc As Integer, ByVal dwRop As Integer) As Long

    ''' <summary>
    ''' The image is copied into a new Bitmap because an image read by Image.FromStream still needs
    ''' its stream, and the Using block closes that stream before the return.
    ''' </summary>
    Public Function FromFile(ByVal filename As String) As Image
        Dim image_ As Image
        ' ストリームから読むので、\ で繋いだパスも MONO_IOMAP で開けます。
        Using st As New IO.FileStream(filename, IO.FileMode.Open, IO.FileAccess.Read)
            image_ = New Bitmap(Image.FromStream(st))
        End Using
        Return image_
    End Function

    ''' <summary>
    ''' Puts the database file HaDB.mdb in the application's startup folder; call this before any
    ''' procedure that opens strCon.
    ''' </summary>
    Public Sub moStartAA()
        moPath = Application.StartupPath
        strCon = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + moPath + "\HaDB.mdb;"
    End Sub


    ''' <summary>
    ''' 表示の文字を HyCh = True の Te文字 の行から fo* に読み込みます。評価版 (KyCh = 0) では、最初の
    ''' 起動日を TeSettei に記録し、３０日を過ぎると知らせて KyCh = 2 にします。
    ''' </summary>
    Public Sub moStartBB()

        On Error Resume Next

        Dim MyCn As ADODB.Connection
        Dim MyRe As ADODB.Recordset

        MyCn = New ADODB.Connection
        MyCn.Open(strCon)
        MyRe = New ADODB.Recordset

        ' In ADO, 2 is a dynamic cursor and -1 is an unspecified lock, so this recordset is only
        ' read.
        MyRe.Open("SELECT * FROM Te文字 ORDER BY SeNo", MyCn, 2, -1)

        ' Rows are read in SeNo order and only the first one with HyCh True is used; if no row has
        ' it, the fo* variables keep their previous values.
        While Not MyRe.EOF()
            If MyRe.Fields("HyCh").Value = True Then
                foNamA = MyRe.Fields("NamA").Value
                foSaA = MyRe.Fields("SizA").Value
                foNamB = MyRe.Fields("NamB").Value
                foSaB = MyRe.Fields("SizB").Value
                foNamC = MyRe.Fields("NamC").Value
                foSaC = MyRe.Fields("SizC").Value
                foNamD = MyRe.Fields("NamD").Value
                foSaD = MyRe.Fields("SizD").Value
                foSaE = MyRe.Fields("SizE").Value
                foNamN = MyRe.Fields("NamN").Value
                foSaN = MyRe.Fields("SizN").Value
                Exit While
            End If
            MyRe.MoveNext()
        End While

        MyRe.Close()

        ' 評価版は、最初の起動日から３０日まで
        If KyCh = 0 Then

            ' Lock type 3 is optimistic locking, which the KaisiBi write below needs in order to
            ' save.
            MyRe.Open("SELECT * FROM TeSettei", MyCn, 2, 3)

            ' Only the first TeSettei row is looked at.
            If Not MyRe.EOF() Then
                MyRe.MoveFirst()

                If IsDBNull(MyRe.Fields("KaisiBi").Value) Then
                    MyRe.Fields("KaisiBi").Value = Today
                    MyRe.Update()
                ElseIf DateDiff(DateInterval.Day, CDate(MyRe.Fields("KaisiBi").Value), Today) >= 30 Then
                    MsgBox("　評価版の期間（３０日）が過ぎました。 製品版起動は、キーを購入して下さい。　", , " 楽し句")
                    KyCh = 2
                End If

            End If

            MyRe.Close()

        End If

        MyCn.Close()
        MyRe = Nothing
        MyCn = Nothing

    End Sub


    ''' <summary>
    ''' A zero argument adds no condition. Co records whether WHERE has been written yet, so later
    ''' conditions join with And. For example, KS=0, KO=3, KU=0, SA=5 gives "SELECT * FROM Te俳句
    ''' WHERE 項目ID = 3 And 作者ID = 5".
    ''' </summary>
    Public Sub moHaikuKensakuAA(ByVal KS As Byte, ByVal KO As Byte, ByVal KU As Byte, ByVal SA As Byte)

        'KS-季節ID ,KO-項目ID,KU-区分ID,SA-作者ID
        'moSWによるユーザー設定

        On Error Resume Next

        Dim MyCn As ADODB.Connection
        Dim MyRe, rs As ADODB.Recordset
        Dim moSQL1, moSQL2, sql2F As String

        Dim icolumn As Integer
        Dim Co As Integer

        moSQL1 = "SELECT * FROM Te俳句"

        Co = 0

        If KS > 0 Then
            moSQL1 = moSQL1 & " WHERE 季節ID = " & KS

            Co = 1
        End If

        If KO > 0 Then

            If Co = 0 Then
                moSQL1 = moSQL1 & " WHERE 項目ID = " & KO
            Else
                moSQL1 = moSQL1 & " And 項目ID = " & KO
            End If

            Co = 1
        End If

        If KU > 0 Then

            If Co = 0 Then
                moSQL1 = moSQL1 & " WHERE 区分ID = " & KU
            Else
                moSQL1 = moSQL1 & " And 区分ID = " & KU
            End If

            Co = 1
        End If

        If SA > 0 Then

            If Co = 0 Then
                moSQL1 = moSQL1 & " WHERE 作者ID = " & SA
            Else
                moSQL1 = moSQL1 & " And 作者ID = " & SA
            End If

            Co = 1
        End If


        ' moSW 10 adds only the lower date bound, 11 adds only the upper bound, and 12 adds both.
        ' The Date values are turned into text between # signs for Jet.
        If moSW = 10 Or moSW = 12 Then

            If Co = 0 Then
                moSQL1 = moSQL1 & " WHERE 作日 >= #" & moDyA & "#"
            Else
                moSQL1 = moSQL1 & " And 作日 >= #" & moDyA & "#"
            End If

            Co = 1
        End If

        If moSW = 11 Or moSW = 12 Then

            If Co = 0 Then
                moSQL1 = moSQL1 & " WHERE 作日 <= #" & moDyB & "#"
            Else
                moSQL1 = moSQL1 & " And 作日 <= #" & moDyB & "#"
            End If

            Co = 1
        End If


        moSQL2 = moSQL1 & " ORDER BY 俳句ID"

        MyCn = New ADODB.Connection
        MyCn.Open(strCon)
        MyRe = New ADODB.Recordset
        rs = New ADODB.Recordset

        ' The copy table is emptied first, so afterwards it holds only this search's result.
        MyCn.Execute("DELETE * FROM Te俳句Copy;")

        sql2F = "SELECT * FROM Te俳句Copy"

        ' rs needs the optimistic lock for AddNew and Update.
        MyRe.Open(moSQL2, MyCn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockUnspecified)
        rs.Open(sql2F, MyCn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)


        If MyRe.EOF() Then ' 開けなかったときも、ここで抜けます
        Else
            MyRe.MoveFirst()
            ' Co is reused as the last field index, because the loops below copy fields by
            ' position into the matching positions of Te俳句Copy.
            Co = MyRe.Fields.Count - 1

            While Not MyRe.EOF()

                ' With search text, a row is kept only if 俳句 contains moMoj anywhere, for example
                ' "*月*" for 月. With empty text, every row the query returned is copied.
                If moMoj.Length > 0 Then

                    If MyRe.Fields("俳句").Value Like ("*" & moMoj & "*") Then

                        rs.AddNew()

                        For icolumn = 0 To Co

                            rs.Fields(icolumn).Value = MyRe.Fields(icolumn).Value

                        Next

                        ' Ch is set on every copied row; moInsatuKiroku later picks up only rows
                        ' with Ch True.
                        rs.Fields("Ch").Value = True

                        rs.Update()

                    End If

                Else


                    rs.AddNew()

                    For icolumn = 0 To Co

                        rs.Fields(icolumn).Value = MyRe.Fields(icolumn).Value

                    Next

                    rs.Fields("Ch").Value = True

                    rs.Update()

                End If

                MyRe.MoveNext()

            End While

            rs.Requery()

        End If


        rs.Close()

        rs = Nothing

        MyRe.Close()
        MyRe = Nothing
        MyCn.Close()
        MyCn = Nothing

    End Sub


    Public Sub moInsatuKiroku()

        On Error Resume Next

        Dim MyCn As ADODB.Connection
        Dim rs, rs2 As ADODB.Recordset
        Dim moSQL1, sql2 As String

        Dim icolumn As Integer
        Dim Co As Integer
        Dim myJuNo As Integer

        ' Concatenating True writes the word True into the SQL, which Jet reads as a Boolean.
        moSQL1 = "SELECT * FROM Te俳句Copy WHERE Ch = " & True & " ORDER BY 俳句ID"
        sql2 = "SELECT * FROM Te俳句印刷 ORDER BY JuNo"

        MyCn = New ADODB.Connection
        MyCn.Open(strCon)
        rs = New ADODB.Recordset
        rs2 = New ADODB.Recordset

        rs.Open(moSQL1, MyCn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockUnspecified)
        rs2.Open(sql2, MyCn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        If Not rs2.EOF() Then
            ' Because rs2 is ordered by JuNo, the last row holds the largest number, and new rows
            ' continue from it. For example, with a last JuNo of 7, three copied rows get 8, 9 and
            ' 10.
            rs2.MoveLast()

            myJuNo = rs2.Fields("JuNo").Value
        Else
            myJuNo = 0
        End If

        If rs.EOF() Then ' 開けなかったときも、ここで抜けます
        Else
            rs.MoveFirst()
            Co = rs.Fields.Count - 1

            While Not rs.EOF()

                rs2.AddNew()
                myJuNo = myJuNo + 1

                For icolumn = 0 To Co

                    ' Fields are copied by position, after which JuNo and Ch are overwritten with
                    ' this procedure's own values.
                    rs2.Fields(icolumn).Value = rs.Fields(icolumn).Value

                Next

                rs2.Fields("JuNo").Value = myJuNo
                rs2.Fields("Ch").Value = True

                rs2.Update()

                rs.MoveNext()

            End While

            rs2.Requery()

        End If


        rs2.Close()
        rs.Close()
        MyCn.Close()

        rs2 = Nothing
        rs = Nothing
        MyCn = Nothing

    End Sub


    ''' <summary>
    ''' For each row of Te俳句Copy with 選択 True, Te俳句 is scanned from its start for the row with the
    ''' same 俳句ID, and that row gets 選択 True. A copy row with no match changes nothing.
    ''' </summary>
    Public Sub moSyuseiKiroku()

        On Error Resume Next

        Dim MyCn As ADODB.Connection
        Dim MyRe, rs As ADODB.Recordset
        Dim moSQL1, sql2 As String

        moSQL1 = "SELECT * FROM Te俳句Copy WHERE 選択 = " & True & " ORDER BY 俳句ID"
        sql2 = "SELECT * FROM Te俳句"

        MyCn = New ADODB.Connection
        MyCn.Open(strCon)
        MyRe = New ADODB.Recordset
        rs = New ADODB.Recordset

        MyRe.Open(moSQL1, MyCn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockUnspecified)
        rs.Open(sql2, MyCn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)


        If MyRe.EOF() Then ' 開けなかったときも、ここで抜けます
        Else
            MyRe.MoveFirst()

            Dim HuNo1 As Integer

            While Not MyRe.EOF()
                HuNo1 = CInt(MyRe.Fields("俳句ID").Value)

                ' The scan restarts at the first row for each selected copy row; the Exit While
                ' below leaves only this inner loop.
                rs.MoveFirst()

                While Not rs.EOF()
                    If rs.Fields("俳句ID").Value = HuNo1 Then

                        rs.Fields("選択").Value = True
                        rs.Update()

                        Exit While
                    End If

                    rs.MoveNext()

                End While

                MyRe.MoveNext()

            End While

            rs.Requery()

        End If


        rs.Close()
        MyRe.Close()
        MyCn.Close()

        rs = Nothing
        MyRe = Nothing
        MyCn = Nothing

    End Sub


    ''' <summary>
    ''' Any Z other than 1 or 2 does nothing.
    ''' </summary>
    Public Sub moKirokuSakujo(ByVal Z As Byte)

        'Z=1:印刷記録の削除、2:選択の解除

        On Error Resume Next

        Dim MyCn As ADODB.Connection
        Dim MyRe As ADODB.Recordset
        Dim moSQL1 As String
        Dim Msg1 As Integer


        If Z = 2 Then

            Msg1 = MsgBox("修正又は表示の為にした選択を、解除します。いいですか ！", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Exclamation, " 選択の解除")

            ' DefaultButton2 makes No the default, so pressing Enter cancels.
            If Msg1 = MsgBoxResult.Yes Then

                MyCn = New ADODB.Connection
                MyCn.Open(strCon)
                MyRe = New ADODB.Recordset

                ' Only rows already selected are opened, and each one is set back to False and
                ' saved.
                moSQL1 = "SELECT * FROM Te俳句 WHERE 選択 = " & True

                MyRe.Open(moSQL1, MyCn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)


                If MyRe.EOF() Then ' 開けなかったときも、ここで抜けます
                Else
                    MyRe.MoveFirst()

                    While Not MyRe.EOF()

                        MyRe.Fields("選択").Value = False
                        MyRe.Update()

                        MyRe.MoveNext()

                    End While

                    MyRe.Requery()

                End If


                MyRe.Close()
                MyCn.Close()
                MyRe = Nothing
                MyCn = Nothing

            End If

        ElseIf Z = 1 Then

            Msg1 = MsgBox("印刷の為にした記録を削除します。いいですか ！", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Exclamation, " 印刷記録の削除")

            If Msg1 = MsgBoxResult.Yes Then
                MyCn = New ADODB.Connection
                MyCn.Open(strCon)


                ' Every print row is removed, so the next moInsatuKiroku starts numbering JuNo at
                ' 1.
                MyCn.Execute("DELETE * FROM Te俳句印刷;")

                MyCn.Close()
                MyCn = Nothing

            End If

        End If

    End Sub

    ''' <summary>
    ''' Fo picks the TeHelpCh row by SeNo. With Z = 0, HeCh only mirrors HelpCh; any other Z flips
    ''' HelpCh between 0 and 1, saves it and sets HeCh to match. If no row matches, HeCh keeps its
    ''' value.
    ''' </summary>
    Public Sub moHelpKakunin(ByVal Fo As Byte, ByVal Z As Byte)

        On Error Resume Next

        Dim MyCn As ADODB.Connection
        Dim MyRe As ADODB.Recordset
        Dim moSQL1 As String


        MyCn = New ADODB.Connection
        MyCn.Open(strCon)
        MyRe = New ADODB.Recordset

        moSQL1 = "SELECT * FROM TeHelpCh WHERE SeNo = " & Fo

        MyRe.Open(moSQL1, MyCn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)


        If Not MyRe.EOF() Then
            MyRe.MoveFirst()

            If Z = 0 Then

                ' Any nonzero HelpCh, not only 1, gives HeCh = 10.
                If MyRe.Fields("HelpCh").Value = 0 Then

                    HeCh = 0
                Else

                    HeCh = 10


                End If

            Else

                If MyRe.Fields("HelpCh").Value = 0 Then

                    MyRe.Fields("HelpCh").Value = 1

                    HeCh = 10
                Else
                    MyRe.Fields("HelpCh").Value = 0

                    HeCh = 0


                End If


                MyRe.Update()


            End If

            MyRe.MoveNext()

        End If


        MyRe.Close()
        MyRe = Nothing
        MyCn.Close()
        MyCn = Nothing



    End Sub





End Module
