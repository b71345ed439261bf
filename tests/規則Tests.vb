''' <summary>The rules the jobs rest on: Module1's helpers, 枠内接率 and the settings file.</summary>
Public Class 規則Tests

    ''' <summary>
    ''' The program's own folder, which Path相対化 and Path絶対化 work against.
    ''' </summary>
    Private ReadOnly 基準 As String = Path.GetDirectoryName(GetType(額縁合成.Form1).Assembly.Location)

    <Fact>
    Sub Pathはプログラムフォルダの下なら相対になり外なら絶対のまま()
        Assert.Equal(Path.Combine("a", "b.txt"), 額縁合成.Path相対化(Path.Combine(基準, "a", "b.txt")))
        Assert.Equal(Path.Combine(基準, "a", "b.txt"), 額縁合成.Path絶対化(Path.Combine("a", "b.txt")))
        ' A path outside the folder stays absolute both ways.
        Assert.Equal("/tmp/x", 額縁合成.Path相対化("/tmp/x"))
        Assert.Equal("/tmp/x", 額縁合成.Path絶対化("/tmp/x"))
        ' A sibling folder that shares the prefix is not treated as inside.
        Assert.Equal(基準 & "2/x", 額縁合成.Path相対化(基準 & "2/x"))
        ' "" and the program folder map to each other.
        Assert.Equal(基準, 額縁合成.Path絶対化(""))
        Assert.Equal("", 額縁合成.Path相対化(基準))
    End Sub

    <Fact>
    Sub 画像拡張子は背景画像選択の六種を大小文字を問わず認める()
        For Each ext As String In {".bmp", ".GIF", ".jpg", ".JPEG", ".png", ".Tif"}
            Assert.True(額縁合成.is画像拡張子(ext), ext)
        Next
        ' ".tiff" is not one of the six extensions.
        For Each ext As String In {".tiff", ".txt", ""}
            Assert.False(額縁合成.is画像拡張子(ext), ext)
        Next
    End Sub

    <Fact>
    Sub ToBoolはBooleanのToStringを読み戻しほかはFalse()
        Assert.True(額縁合成.ToBool("True"))
        Assert.True(額縁合成.ToBool("true"))
        Assert.False(額縁合成.ToBool("False"))
        Assert.False(額縁合成.ToBool(""))
        ' Only Boolean text parses; "1" gives False.
        Assert.False(額縁合成.ToBool("1"))
    End Sub

    <Fact>
    Sub FromRGBはRGBの数を0から255に収め足りない数は0()
        Assert.Equal(Color.FromArgb(1, 2, 3), 額縁合成.FromRGB("1, 2, 3"))
        ' 300 clamps to 255, -5 clamps to 0, and the missing blue stays 0.
        Assert.Equal(Color.FromArgb(255, 0, 0), 額縁合成.FromRGB("300,-5"))
        Assert.Equal(Color.FromArgb(0, 0, 0), 額縁合成.FromRGB(""))
    End Sub

    <Fact>
    Sub 枠内接率は画像を枠に収める最大の率で中央に置く()
        ' min(200/400, 200/100) = 0.5 gives 200x50, centred at y (200-50)/2 = 75.
        Dim 横長 As New 額縁合成.Form1.枠内接率(New Size(200, 200), New Size(400, 100))
        Assert.Equal(0.5, 横長.縮小率)
        Assert.Equal(New Size(200, 50), 横長.内接size)
        Assert.Equal(New Point(0, 75), 横長.内接point)
        ' min(400/600, 300/600) = 0.5 gives 300x300, centred at x (400-300)/2 = 50.
        Dim 縦長 As New 額縁合成.Form1.枠内接率(New Size(400, 300), New Size(600, 600))
        Assert.Equal(New Size(300, 300), 縦長.内接size)
        Assert.Equal(New Point(50, 0), 縦長.内接point)
        Dim 拡大 As New 額縁合成.Form1.枠内接率(New Size(200, 100), New Size(20, 20))
        ' min(200/20, 100/20) = 5: a small image is enlarged to fit.
        Assert.Equal(5.0, 拡大.縮小率)
        ' An empty image gives rate 0 and an empty size.
        Dim 空 As New 額縁合成.Form1.枠内接率(New Size(386, 302), New Size(0, 0))
        Assert.Equal(0.0, 空.縮小率)
        Assert.Equal(Size.Empty, 空.内接size)
    End Sub

    <Fact>
    Sub 設定saveしたfileを設定loadで戻し行が足りないfileは断る()
        Dim 素 As New 素材
        Try
            設定初期化()
            Using f As New 額縁合成.Form1
                Dim 元 As String = Path.Combine(素.根, "元.txt")
                設定file作成(元, 素)
                ' A complete file is accepted and its values are applied to the settings.
                Assert.True(f.設定load(元))
                With 額縁合成.My.MySettings.Default
                    .窓塗り = True
                    .窓色 = Color.FromArgb(1, 2, 3)
                    .画像種別 = ".png"
                    .生成フォルダ = 素.出力
                End With
                Dim 保存 As String = Path.Combine(素.根, "保存.txt")
                f.設定save(保存)
                設定初期化()
                Assert.True(f.設定load(保存))
                With 額縁合成.My.MySettings.Default
                    Assert.Equal(素.写真, .処理対象フォルダ)
                    Assert.Equal(素.出力, .生成フォルダ)
                    Assert.True(.窓塗り)
                    ' ToArgb compares only the colour value, whatever form the colour was read
                    ' back in.
                    Assert.Equal(Color.FromArgb(1, 2, 3).ToArgb, .窓色.ToArgb)
                    Assert.Equal(".png", .画像種別)
                    Assert.Equal(300, .背景幅)
                End With

                Dim 短 As String = Path.Combine(素.根, "短.txt")
                ' The saved file is cut to its first 15 lines.
                File.WriteAllText(短, String.Join(vbCrLf, File.ReadAllText(保存).Split({vbCrLf}, StringSplitOptions.None).Take(15)))
                設定初期化()
                ' A short file is refused, and nothing in it is applied: the photo folder keeps
                ' its default "".
                Assert.False(f.設定load(短))
                Assert.Equal("", 額縁合成.My.MySettings.Default.処理対象フォルダ)
            End Using
        Finally
            ' Finally removes the images even when an assertion fails.
            Directory.Delete(素.根, True)
        End Try
    End Sub
End Class
