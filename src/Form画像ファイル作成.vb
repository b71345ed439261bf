' A dialog where the user picks an output folder and image type, then closes with a command code
' left in the public field 命令: "1" from Button生成, "A" from Button一括作成, empty on cancel. Both
' command buttons go through 検査終了, which accepts only an existing folder outside
' My.Settings.処理対象フォルダ. The folder can be typed, browsed or dropped. Each change re-runs the
' visibility helpers for the explorer button and the jpg quality controls.
Option Strict On
Public Class Form画像ファイル作成
    Public 命令 As String

    Private Sub Form画像ファイル作成_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        マウスカーソル位置指定(Button生成)
        命令 = ""
        ' Run both visibility helpers once here so the controls match the initial values before
        ' any change event fires.
        visibleSet()
        JpgVisibleSet()
    End Sub

    Private Sub Button参照_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button参照.Click
        With FolderBrowserDialog1
            .SelectedPath = TextBox生成フォルダ.Text
            If (.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                TextBox生成フォルダ.Text = .SelectedPath
            End If
        End With
    End Sub

    Private Sub Button_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Cancel.Click
        命令 = ""
        Me.Close()
    End Sub

    Private Sub Button生成_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button生成.Click
        検査終了("1")
    End Sub

    Private Sub Button一括作成_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button一括作成.Click
        検査終了("A")
    End Sub

    ''' <summary>
    ''' The command is stored and the form closed only after both checks pass; on failure the form
    ''' stays open and 命令 keeps its previous value.
    ''' </summary>
    Private Sub 検査終了(ByVal cmd As String)
        If Not (IO.Directory.Exists(TextBox生成フォルダ.Text)) Then
            MessageBox.Show("指定の生成フォルダがありません", "フォルダ不在警告", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        Dim c As String = My.Settings.処理対象フォルダ
        Dim f As String = TextBox生成フォルダ.Text
        ' Prefix test on whole folder names: with 処理対象フォルダ "D:\photos", "D:\photos\out" is
        ' rejected and "D:\photos2" is not.
        Dim c区切 As String = c.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        ' Appending the separator to f also rejects the target folder itself, e.g. "D:\photos"
        ' becomes "D:\photos\" and matches; a shorter f makes Mid return fewer characters, so it
        ' cannot match.
        If (Mid(f & IO.Path.DirectorySeparatorChar, 1, Len(c区切)) = c区切) Then
            MessageBox.Show("生成フォルダは処理対象フォルダの外に指定して下さい" & vbCrLf & "処理対象フォルダ=" & c, "フォルダ場所警告", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox生成フォルダ.Select()
            Return
        End If
        命令 = cmd
        Me.Close()
    End Sub

    Private Sub TextBox生成フォルダ_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox生成フォルダ.DragEnter
        DragEnterSub(sender, e)
    End Sub

    Private Sub TextBox生成フォルダ_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox生成フォルダ.DragDrop
        ' Replacing the text raises TextChanged, which updates the explorer button.
        TextBox生成フォルダ.Text = Module1.DragDropSub(sender, e)
    End Sub

    Private Sub Button_生成フォルダ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_生成フォルダ.Click
        ProcessStart(TextBox生成フォルダ.Text)
    End Sub

    Private Sub TextBox生成フォルダ_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox生成フォルダ.TextChanged
        visibleSet()
    End Sub

    Private Sub visibleSet()
        Buttonエクスプローラを開く.Visible = IO.Directory.Exists(TextBox生成フォルダ.Text)
    End Sub

    Private Sub JpgVisibleSet()
        ' Lowercasing makes ".JPG" count as jpg too.
        Dim vis As Boolean = (ComboBox出力画像種別.Text.ToLower = ".jpg")
        Labeljpg画像品質.Visible = vis
        jpg画像品質.Visible = vis
    End Sub

    Private Sub ComboBox出力画像種別_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox出力画像種別.SelectedIndexChanged
        JpgVisibleSet()
    End Sub

    Private Sub Buttonエクスプローラを開く_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonエクスプローラを開く.Click
        ProcessStart(TextBox生成フォルダ.Text)
    End Sub
End Class
