' Backs up and restores the form's database file HaDB.mdb, which sits in the folder held by
' moPath. The backup button copies that file to a path the user picks in a save dialog. The
' restore button first asks for confirmation and then copies a chosen .mdb file over HaDB.mdb. The
' radio button handlers only forward a fixed index to myRadioButtonClick.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Friend WithEvents TextA As System.Windows.Forms.TextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
#End Region


    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        ' Each handler passes one less than its control's number, so RadioButton3 passes 2 and
        ' RadioButton5 passes 4.
        Call myRadioButtonClick(2)
    End Sub

    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Call myRadioButtonClick(3)
    End Sub

    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        Call myRadioButtonClick(4)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        ''バックアップ

        With SaveFileDialog1
            .RestoreDirectory = True
            .OverwritePrompt = True
            .Filter = "すべてのファイル(*.*)|*.*"
            ' FilterIndex is 1-based, so 1 selects the only filter, all files.
            .FilterIndex = 1
            If .ShowDialog() = DialogResult.OK Then

                ' The extension test ignores case: "save.MDB" is used as typed, while "save" or
                ' "save.txt" gets ".mdb" appended, giving "save.txt.mdb".
                If LCase(System.IO.Path.GetExtension(.FileName)) = ".mdb" Then

                    FileCopy(moPath + "\HaDB.mdb", .FileName)

                Else

                    If .FileName.Length > 0 Then

                        FileCopy(moPath + "\HaDB.mdb", .FileName + ".mdb")


                    Else

                        MessageBox.Show("　ファイル名を入力してください。 ", _
                        " 保存されませんでした")

                    End If
                End If

            End If

        End With
        ' Focus returns to TextA whether the copy ran, was cancelled or was refused.
        TextA.Focus()
    End Sub


    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        Dim a As Integer

        ' DefaultButton2 makes No the default, so pressing Enter cancels the restore.
        a = MsgBox(" 現在のデータは全て、以前に保存したデータに、置き換えられます。　" & vbCrLf & vbCrLf & _
         " 実行しますか　？", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2, " データの復元")

        If a = MsgBoxResult.No Then ' 実行しない
            TextA.Focus()
            Exit Sub

        End If

        ''復元
        With OpenFileDialog1

            .CheckFileExists = True
            .RestoreDirectory = True
            .ReadOnlyChecked = True
            .ShowReadOnly = True
            .Filter = "すべてのファイル(*.*)|*.*|データベース(*.mdb)|*.mdb"
            ' Index 2 opens the dialog on the database filter rather than all files.
            .FilterIndex = 2

            If .ShowDialog() = DialogResult.OK Then

                ' Only names ending in ".mdb" (in any case) are accepted.
                If LCase(System.IO.Path.GetExtension(.FileName)) = ".mdb" Then

                    ' This replaces the working database with the chosen backup file.
                    FileCopy(.FileName, moPath + "\HaDB.mdb")

                Else

                    MessageBox.Show("　バックウップファイルを指定してください。　", _
                    " エラー")
                    ' This path leaves without moving focus back to TextA, unlike the others.
                    Exit Sub

                End If
            End If

        End With
        TextA.Focus()

    End Sub


End Class
