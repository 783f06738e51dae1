' Copies the printer name chosen in ComboBox2 into every row of the Te文字 table, and writes
' TextBox1's text into the GrID field of the first TeSettei row. Each write opens its own ADO
' connection from Module1.strCon. Both run under On Error Resume Next, so a failed open or update
' falls through silently to the close lines.
Imports System.Drawing.Printing
Imports System.Drawing
Partial Public Class Form7
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

#End Region

    Private Sub myPrinterSetei()
        On Error Resume Next
        Dim cn As New ADODB.Connection
        cn.Open(Module1.strCon)
        Dim rs As ADODB.Recordset
        Dim strSQL As String
        strSQL = "SELECT * FROM Te文字 ORDER BY SeNo"
        rs = New ADODB.Recordset
        rs.Open(strSQL, cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF Then ' 開けなかったときも、ここで抜けます
        Else
            rs.MoveFirst()
            ' The name is stored in moPrinter once before the loop, so every row receives the same
            ' value.
            moPrinter = ComboBox2.Text
            Do Until rs.EOF
                rs.Fields("myPrinter").Value = moPrinter
                rs.Update()
                rs.MoveNext()
            Loop
        End If
        rs.Close()
        rs = Nothing
        cn.Close()
        cn = Nothing
    End Sub
   
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, so clearing the list writes no empty
        ' printer name; focus returns to TextA either way.
        If ComboBox2.SelectedIndex <> -1 Then myPrinterSetei()
        TextA.Focus()
    End Sub

    Private Sub ComboBox2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.MouseLeave
        TextA.Focus()
    End Sub

   
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        myFoHyo.Visible = False
        Me.Close()
    End Sub

    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        On Error Resume Next
        Dim cn As New ADODB.Connection
        Dim strSQL As String
        Dim rs As ADODB.Recordset
        cn.Open(Module1.strCon)
        strSQL = "SELECT * FROM TeSettei"
        rs = New ADODB.Recordset
        rs.Open(strSQL, cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        If Not rs.EOF Then
            rs.MoveFirst()
            ' Only the first row is updated; an empty table saves nothing.
            rs.Fields("GrID").Value = TextBox1.Text
            rs.Update()
            rs.Requery()
        End If
        rs.Close()
        rs = Nothing
        cn.Close()
        cn = Nothing
    End Sub
End Class
