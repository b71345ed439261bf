''' <summary>The program started and ended as its Main does, through My.MyApplication.</summary>
Public Class 起動Tests
    Implements IDisposable

    Private ReadOnly 素 As New 素材

    Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(素.根, True)
        応答確認()
    End Sub

    <Fact>
    Sub 起動すると前回の大きさと設定fileが戻る()
        設定初期化()
        Dim 設定file As String = Path.Combine(素.根, "前回.txt")
        設定file作成(設定file, 素)
        With 額縁合成.My.MySettings.Default
            ' The window size and the settings file are restored at start.
            .WinSize = New Size(700, 500)
            .設定file = 設定file
        End With
        起動(Sub(f)
               Assert.Equal(New Size(700, 500), f.Size)
               ' A "settings" folder exists under the program folder once the program has started.
               Assert.True(Directory.Exists(額縁合成.Path絶対化("settings")))
               Assert.Equal({"a.png", "b.jpg"}, f.ListBox対象ファイル.Items.Cast(Of String).OrderBy(Function(s) s))
               ' The display rate is how much the 300x200 frame shrinks to fit the PictureBox,
               ' shown to one decimal.
               Dim 率 As Double = Math.Min(f.PictureBox1.Width / 300, f.PictureBox1.Height / 200)
               Assert.Equal("表示率=" & (率 * 100).ToString("0.0") & "%", f.Label表示率.Text)
           End Sub)
    End Sub

    <Fact>
    Sub 閉じると設定が残り次の起動で戻る()
        設定初期化()
        ' A first start: the test host's user.config gone, every value at its default.
        For Each f As String In Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", SearchOption.AllDirectories)
            ' Only this test host's config is deleted.
            If f.Contains("額縁合成.Tests") Then File.Delete(f)
        Next
        額縁合成.My.MySettings.Default.Reload()
        起動(Sub(f)
               ドロップ(f.ListBox対象ファイル, 素.写真)
               ファイル応答(f.OpenFileDialog1, 素.枠)
               f.Button背景画像選択.PerformClick()
               f.Size = New Size(720, 520)
           End Sub)
        With 額縁合成.My.MySettings.Default
            ' Reload reads back what closing the program saved.
            .Reload()
            Assert.Equal(素.写真, .処理対象フォルダ)
            Assert.Equal(素.枠, .背景画像path)
            Assert.Equal(300, .背景幅)
            Assert.Equal(".jpg", .画像種別)
            ' Values left at their defaults read back as those values, not as empty ones.
            Assert.Equal(Color.White, .窓色)
        End With
        起動(Sub(f)
               ' The size set in the first run returns on the second.
               Assert.Equal(New Size(720, 520), f.Size)
               応答(Of 額縁合成.Form処理対象画像フォルダ指定)(Sub(d)
                                                     ' The folder dialog opens on the folder saved by the
                                                     ' first run.
                                                     Assert.Equal(素.写真, d.TextBox対象フォルダ.Text)
                                                     d.ButtonCancel.PerformClick()
                                                 End Sub)
               f.Button処理対象画像フォルダ選択.PerformClick()
           End Sub)
    End Sub
End Class
