''' <summary>
''' ヘルプの小窓。表示、又は前面に出る度に、intNo の説明を TeHelp から読んで表示します。
''' X11 では Activate の後に Activated が来ないことがあるので、表示中は intNo の変化も見ています。
''' </summary>
Public Class Form12
    Inherits System.Windows.Forms.Form

    Private Sub Form12_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        mySetumeiYomikomi()
    End Sub

    Private Sub Form12_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then mySetumeiYomikomi()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer reloads only when intNo differs from the topic already shown, so an unchanged
        ' topic does not open the database on every tick.
        If Me.Visible And intNo <> myNo Then mySetumeiYomikomi()
    End Sub

    Private myNo As Integer

    Private Sub mySetumeiYomikomi()
        On Error Resume Next
        ' myNo is recorded before the read, so a read that fails is not retried on every tick.
        myNo = intNo
        ' Clearing the text first leaves the label empty when no row matches.
        LaSetumei.Text = ""
        Dim Cn As New ADODB.Connection
        Cn.Open(strCon)
        Dim Rs As New ADODB.Recordset
        Rs.Open("SELECT * FROM TeHelp ORDER BY HelpNo", Cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)
        ' 説明は HelpNo が intNo の行
        Do Until Rs.EOF
            ' Rows are scanned in HelpNo order, and the first matching row supplies the text.
            If Rs.Fields("HelpNo").Value = intNo Then
                LaSetumei.Text = Rs.Fields("Setumei").Value
                Exit Do
            End If
            Rs.MoveNext()
        Loop
        Rs.Close()
        Cn.Close()
        Rs = Nothing
        Cn = Nothing
    End Sub

End Class
