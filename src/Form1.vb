''' <summary>
''' Main menu window of the program: on load it claims a single-instance mutex, checks a key stored
''' in two registry locations, reads a title, user name and printer from the first row of a database
''' table, and sets up help mode. Six picture boxes act as buttons: MouseDown gives a sunken border
''' and hides the shared help form myFoHyo, and MouseUp opens another form and restores the border;
''' a seventh closes this form. Hovering over a picture box or the form passes a number to myAnHouj,
''' which sets intNo and shows or activates myFoHyo. On closing, only the copy holding the mutex
''' compacts the database file. KyCh, HeCh, intNo, moPrinter and moFo are shared state declared
''' elsewhere.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Accepts the typed key only on an exact match and writes it under both HKCU and HKU\.DEFAULT,
    ''' because myKyKakunin requires both values to match. If the second write throws, the first
    ''' value may already be stored, KyCh keeps its earlier value and the key box stays visible.
    ''' </summary>
    Private Sub myKyToroku()
        If TextBoxKy.Text = "HAIKU&3125&BN" Then
            Try
                Dim rgK As Microsoft.Win32.RegistryKey
                rgK = Microsoft.Win32.Registry.CurrentUser
                rgK = rgK.CreateSubKey("Software\HAoksv\app settings")
                rgK.SetValue("VBHAset", "HAIKU&3125&BN")
                rgK.Close()
                rgK = Microsoft.Win32.Registry.Users
                rgK = rgK.CreateSubKey(".DEFAULT\Software\HAoksv\app settings")
                rgK.SetValue("VBHAset", "HAIKU&3125&BN")
                rgK.Close()
                ' Same value myKyKakunin sets for a valid key.
                KyCh = 1
                Me.TextBoxKy.Visible = False
                Me.LabelAn.Visible = False
            Catch ex As Exception
                MsgBox("　もし、このエラーが表示されましたらご連絡下さい。　", , )
                Me.TextBoxKy.Visible = True
                Me.LabelAn.Visible = True
            End Try
        Else
            MsgBox("　キィーワードがちがいます。　", , )
            Me.TextBoxKy.Visible = True
            Me.LabelAn.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Reads the stored value from both locations. A missing key makes OpenSubKey return Nothing,
    ''' so GetValue throws and the Catch turns that into an empty string that cannot match. The
    ''' pattern contains none of Like's wildcard characters, so each test works as a plain
    ''' comparison, and And requires both to pass.
    ''' </summary>
    Private Sub myKyKakunin()
        Dim rgK As Microsoft.Win32.RegistryKey
        Dim strWS, strWS1 As String
        Try
            rgK = Microsoft.Win32.Registry.CurrentUser
            rgK = rgK.OpenSubKey("Software\HAoksv\app settings")
            strWS = rgK.GetValue("VBHAset")
            rgK.Close()
        Catch ex As Exception
            strWS = ""
        End Try
        Try
            rgK = Microsoft.Win32.Registry.Users
            rgK = rgK.OpenSubKey(".DEFAULT\Software\HAoksv\app settings")
            strWS1 = rgK.GetValue("VBHAset")
            rgK.Close()
        Catch ex As Exception
            strWS1 = ""
        End Try
        If strWS Like "HAIKU&3125&BN" And strWS1 Like "HAIKU&3125&BN" Then
            KyCh = 1
            Me.TextBoxKy.Visible = False
            Me.LabelAn.Visible = False
        Else
            KyCh = 0
            Me.TextBoxKy.Visible = True
            Me.LabelAn.Visible = True
        End If
        Exit Sub

    End Sub
    ''' <summary>
    ''' Draws text top to bottom straight onto the label's surface through CreateGraphics, in font
    ''' foNamA at 20.25 points. Such drawing is not kept: the next repaint of the label erases it,
    ''' which is why Timer1 redraws it after each activation. On Error Resume Next suppresses any
    ''' drawing failure.
    ''' </summary>
    Private Sub DrawVerticalStringHa(ByVal myLa As Label, ByVal strNam As String)
        On Error Resume Next
        Dim g As Graphics = myLa.CreateGraphics
        Dim font As New Font(foNamA, 20.25!)
        Dim brush As New SolidBrush(Color.Black)
        Dim x As Single = 0.0F
        Dim y As Single = 0.0F
        Dim myFormat As New StringFormat
        myFormat.FormatFlags = StringFormatFlags.DirectionVertical
        g.DrawString(strNam, font, brush, x, y, myFormat)
        myFormat.Dispose()
        font.Dispose()
        brush.Dispose()
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Stays Nothing in a second running copy, which tells Form1_Closing to skip the database
    ''' compaction.
    ''' </summary>
    Dim objMutex As System.Threading.Mutex

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' Refresh repaints the border at once, before MouseUp opens the next form.
        Me.PictureBox1.BorderStyle = BorderStyle.Fixed3D
        Me.PictureBox1.Refresh()
        myFoHyo.Visible = False
    End Sub
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        ' A new modeless Form3 is created on each release, so repeated clicks open more copies.
        Dim oChild As New Form3
        oChild.Show()
        Me.PictureBox1.BorderStyle = BorderStyle.None
    End Sub
    Private Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown
        Me.PictureBox2.BorderStyle = BorderStyle.Fixed3D
        Me.PictureBox2.Refresh()
        myFoHyo.Visible = False
    End Sub
    Private Sub PictureBox2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseUp
        Dim oChild As New Form2
        oChild.Show()
        Me.PictureBox2.BorderStyle = BorderStyle.None
    End Sub
    Private Sub PictureBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseDown
        Me.PictureBox3.BorderStyle = BorderStyle.Fixed3D
        Me.PictureBox3.Refresh()
        myFoHyo.Visible = False
    End Sub
    Private Sub PictureBox3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseUp
        Dim oChild As New Form4
        oChild.Show()
        Me.PictureBox3.BorderStyle = BorderStyle.None
    End Sub
    Private Sub PictureBox4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseDown
        Me.PictureBox4.BorderStyle = BorderStyle.Fixed3D
        Me.PictureBox4.Refresh()
        myFoHyo.Visible = False
    End Sub
    Private Sub PictureBox4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseUp
        Dim oChild As New Form7
        oChild.Show()
        Me.PictureBox4.BorderStyle = BorderStyle.None
    End Sub
    Private Sub PictureBox5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseDown
        Me.PictureBox5.BorderStyle = BorderStyle.Fixed3D
        Me.PictureBox5.Refresh()
        myFoHyo.Visible = False
    End Sub
    Private Sub PictureBox5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseUp
        Dim oChild As New Form10
        oChild.Show()
        Me.PictureBox5.BorderStyle = BorderStyle.None
    End Sub
    Private Sub PictureBox6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox6.MouseDown
        Me.PictureBox6.BorderStyle = BorderStyle.Fixed3D
        Me.PictureBox6.Refresh()
        myFoHyo.Visible = False
    End Sub
    Private Sub PictureBox6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox6.MouseUp
        Dim oChild As New Form14
        oChild.Show()
        Me.PictureBox6.BorderStyle = BorderStyle.None
    End Sub
    Private Sub PictureBox7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseDown
        Me.PictureBox7.BorderStyle = BorderStyle.Fixed3D
        Me.PictureBox7.Refresh()
        myFoHyo.Visible = False
    End Sub
    Private Sub PictureBox7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseUp
        ' Close raises Form1_Closing, which compacts the database, before the following lines run.
        Me.Close()
        Me.PictureBox7.BorderStyle = BorderStyle.None
        Me.Refresh()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' WaitOne with a zero timeout tests the named mutex without waiting; False means another
        ' process already owns it.
        objMutex = New System.Threading.Mutex(False, "app431")
        If objMutex.WaitOne(0, False) = False Then
            objMutex = Nothing ' Form1_Closing then leaves the other copy's database alone
            Me.Close()
            Exit Sub
        End If
        ' Only warns; the program continues at any screen size.
        If Not (SystemInformation.PrimaryMonitorSize.Width = 1024) Or Not (SystemInformation.PrimaryMonitorSize.Height = 768) Then
            MsgBox(" 画面(モニター)の解像度　Pixel : 1024 x 768 用に作成してあります、 変えて下さい。", , " 楽し句")
        End If
        ' From here on errors are ignored, so a failed database open leaves the labels with their
        ' designer text.
        On Error Resume Next
        Me.Width = 792
        Me.Height = 504
        moStartAA()
        ' myKyKakunin replaces this with 1 or 0 before moStartBB runs.
        KyCh = 10
        Me.myKyKakunin()
        moStartBB()
        On Error Resume Next
        Dim moCon As New ADODB.Connection
        moCon.Open(strCon)
        Dim moRe As New ADODB.Recordset
        Dim moSQL As String
        moSQL = "SELECT * FROM Te文字"
        ' Only the first row is read.
        moRe.Open(moSQL, moCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)
        ' Only the first row supplies the title, the user name and the printer.
        If Not moRe.EOF Then
            moRe.MoveFirst()
            If Not IsDBNull(moRe.Fields("Hyoudai").Value) And Not moRe.Fields("Hyoudai").Value = "" Then
                Me.Label1.Text = moRe.Fields("Hyoudai").Value
            End If
            If Not IsDBNull(moRe.Fields("UzerNam").Value) And Not moRe.Fields("UzerNam").Value = "" Then
                Me.Label2.Text = moRe.Fields("UzerNam").Value
            End If
            ' An empty or null printer field becomes a single space.
            If Not IsDBNull(moRe.Fields("MyPrinter").Value) AndAlso Not moRe.Fields("MyPrinter").Value = "" Then
                moPrinter = moRe.Fields("MyPrinter").Value
            Else
                moPrinter = " "
            End If
        End If
        moRe.Close()
        moCon.Close()
        moRe = Nothing
        moCon = Nothing

        Dim font1 As Font
        ' When foNamA is not installed, the Font is created with a fallback family, so its Name
        ' differs; moFo records 1 for that case and 0 otherwise.
        font1 = New System.Drawing.Font(foNamA, 9)
        Me.Label1.Font = font1
        If Not Me.Label1.Font.Name = foNamA Then
            MsgBox(" システム設定のフォントが有りません。代替文字で表示されます。 " & vbCrLf & vbCrLf & " 基本登録で文字を設定して下さい。", , " 楽し句")
            moFo = 1
        Else
            moFo = 0
        End If
        ' KyCh 0 means no valid key: an evaluation notice is shown and moStartBB runs again.
        If KyCh = 0 Then
            Me.LaSiraseA.Text = "評価版として起動します。 製品版起動は、キーを購入して下さい。"
            Me.LaSiraseA.Visible = True
            moStartBB()
        End If
        ' KyCh 2 ends the whole application.
        If KyCh = 2 Then
            Application.Exit()
            Exit Sub
        End If
        intHo = 0
        intBa = 0
        intNo = 0
        ' HeCh 10 means help is switched off; any other value turns on help mode, with the Help
        ' cursor, Label3 visible and myFoHyo shown at a fixed spot with intNo 101, the same number
        ' a hover over the form gives.
        moHelpKakunin(1, 0)
        If HeCh = 10 Then
            Me.RadioHelp.Checked = True
            Me.Cursor = Cursors.Default
            Me.Label3.Visible = False
        Else
            Me.RadioHelp.Checked = False
            Me.Label3.Visible = True
            Me.Cursor = Cursors.Help
            intNo = 101
            myFoHyo.Visible = True
            myFoHyo.Left = 353
            myFoHyo.Top = 430
            HeCh = 1
        End If
        ' Drawing during Load would be erased by the form's first paint, so the vertical text is
        ' drawn 10 ms later from Timer1.
        Me.Timer1.Interval = 10
        Me.Timer1.Enabled = True
    End Sub
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabled at once so the timer fires only once per arming.
        Me.Timer1.Enabled = False
        If Me.Label1.Text.Length > 0 Then
            DrawVerticalStringHa(LabelA, Me.Label1.Text)
        End If
        If Me.Label2.Text.Length > 0 Then
            DrawVerticalStringHa(LabelB, Me.Label2.Text)
        End If
    End Sub
    ''' <summary>
    ''' Re-arms the timer so the vertical labels are redrawn each time the form is reactivated, for
    ''' example after a child form is closed.
    ''' </summary>
    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        On Error Resume Next
        Timer1.Interval = 10
        Timer1.Enabled = True
    End Sub
    Private Sub LaHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaHelp.Click
        ' Mirrors the help settings of Form1_Load but does not show myFoHyo in the Else branch;
        ' the next hover shows it through myAnHouj when HeCh is below 2.
        moHelpKakunin(1, 1)
        If HeCh = 10 Then
            Me.RadioHelp.Checked = True
            myFoHyo.Visible = False
            Me.Cursor = Cursors.Default
            Me.Label3.Visible = False
        Else
            Me.RadioHelp.Checked = False
            Me.Label3.Visible = True
            Activate()
            Me.Cursor = Cursors.Help
        End If
    End Sub
    Private Sub myAnClos()
        On Error Resume Next
        ' Both statements after Then belong to the single-line If, so the help form is hidden only
        ' when the radio button is unchecked.
        If Not Me.RadioHelp.Checked Then HeCh = 0 : myFoHyo.Visible = False
    End Sub
    ''' <summary>
    ''' Z names the hover source and intNo becomes Z + 100; for example, PictureBox3 passes 4 and
    ''' gives 104, and the form itself passes 1 and gives 101. It acts only when the help radio is
    ''' unchecked and HeCh is 0 or 1: HeCh 1 means myFoHyo is already showing and only needs
    ''' activating, and otherwise it is shown and HeCh set to 1.
    ''' </summary>
    Private Sub myAnHouj(ByVal Z As Byte)
        On Error Resume Next
        If Not Me.RadioHelp.Checked And HeCh < 2 Then
            intNo = Z + 100
            myFoHyo.Left = 353
            myFoHyo.Top = 430
            If HeCh = 1 Then
                myFoHyo.Activate()
            Else
                HeCh = 1
                myFoHyo.Visible = True
            End If
            ' Gives focus back to the main form after the help form is shown or activated.
            Me.Activate()
        End If
    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        myAnHouj(2)
    End Sub
    Private Sub PictureBox2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseEnter
        myAnHouj(3)
    End Sub
    Private Sub PictureBox3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseEnter
        myAnHouj(4)
    End Sub
    Private Sub PictureBox4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseEnter
        myAnHouj(5)
    End Sub
    Private Sub PictureBox5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.MouseEnter
        myAnHouj(6)
    End Sub
    Private Sub PictureBox6_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.MouseEnter
        myAnHouj(7)
    End Sub
    Private Sub Form1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
        myAnHouj(1)
    End Sub

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' A second copy that failed to get the mutex leaves the database alone.
        If objMutex Is Nothing Then Exit Sub
        Dim Jet As New JRO.JetEngine
        Cursor = Cursors.WaitCursor
        Dim newFile As String = moPath & "\NewHaDB.mdb"
        Dim oldFile As String = moPath & "\HaDB.mdb"
        Try
            ' JRO compacts HaDB.mdb into NewHaDB.mdb, which must not already exist, then copies
            ' the result over the original and deletes it. If compaction fails, the original stays
            ' as it was and the message is shown.
            Jet.CompactDatabase("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & moPath & "\HaDB.mdb", _
              "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & moPath & "\NewHaDB.mdb")
            FileCopy(newFile, oldFile)
            Kill(newFile)
        Catch Err As Exception
            MsgBox(Err.Message)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub TextBoxKy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxKy.KeyDown
        ' Enter submits the typed key.
        If e.KeyCode = Keys.Enter Then
            myKyToroku()
        End If
        Exit Sub
    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        ' Opens the page in the default browser through the shell.
        System.Diagnostics.Process.Start("http://www.haikumaker.example/")
    End Sub
End Class
