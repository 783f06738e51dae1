''' <summary>
''' ヘルプの小窓。表示、又は前面に出る度に、intNo の説明を TeHelp から読んで表示します。
''' </summary>
Public Class Form12
    Inherits System.Windows.Forms.Form

    Private Sub Form12_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        mySetumeiYomikomi()
    End Sub

    Private Sub Form12_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then mySetumeiYomikomi()
    End Sub

    Private Sub mySetumeiYomikomi()
        On Error Resume Next
        LaSetumei.Text = ""
        Dim Cn As New ADODB.Connection
        Cn.Open(strCon)
        Dim Rs As New ADODB.Recordset
        Rs.Open("SELECT * FROM TeHelp ORDER BY HelpNo", Cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockUnspecified)
        ' 説明は HelpNo が intNo の行
        Do Until Rs.EOF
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
