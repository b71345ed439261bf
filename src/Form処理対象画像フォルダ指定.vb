' Lets the user set a folder path by typing, dropping onto the text box or browsing, and shows the
' open button only while that text names an existing directory, rechecked on every text change.
Imports System.IO

Public Class Form処理対象画像フォルダ指定


    Private Sub Form処理対象画像フォルダ指定_Load(sender As Object, e As EventArgs) Handles Me.Load


    End Sub


    '■フォルダ 手入力・ドラッグドロップ対応

    Private Sub TextBox対象フォルダ_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles TextBox対象フォルダ.DragEnter
        DragEnterSub(sender, e)
    End Sub

    Private Sub TextBox対象フォルダ_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles TextBox対象フォルダ.DragDrop
        ' Assigning the text raises TextChanged, so a dropped path updates the open button's
        ' visibility at once.
        TextBox対象フォルダ.Text = DragDropSub(sender, e)
    End Sub



    Private Sub Button参照_Click(sender As System.Object, e As System.EventArgs) Handles Button参照.Click
        With FolderBrowserDialog1
            ' Starts the dialog at the current text; the box is overwritten only when the user
            ' confirms with OK.
            .SelectedPath = TextBox対象フォルダ.Text
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                TextBox対象フォルダ.Text = .SelectedPath
            End If
        End With
    End Sub



    Private Sub Buttonエクスプローラで開く_Click(sender As System.Object, e As System.EventArgs) Handles Buttonエクスプローラで開く.Click
        ' Checks again at click time, since the folder may have been removed after the button
        ' became visible.
        If Directory.Exists(TextBox対象フォルダ.Text) Then
            ProcessStart(TextBox対象フォルダ.Text)
        End If
    End Sub

    Private Sub visibleSet()
        ' An empty or nonexistent path makes Directory.Exists return False, which hides the
        ' button.
        Buttonエクスプローラで開く.Visible = Directory.Exists(TextBox対象フォルダ.Text)
    End Sub

    Private Sub TextBox対象フォルダ_TextChanged(sender As Object, e As EventArgs) Handles TextBox対象フォルダ.TextChanged
        visibleSet()
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click

    End Sub
End Class
