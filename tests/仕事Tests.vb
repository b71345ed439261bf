''' <summary>The jobs of the main window and its dialogs, on a shown Form1 as the program makes it.</summary>
Public Class 仕事Tests
    Implements IDisposable

    ''' <summary>
    ''' A new set of images is made for each test instance and deleted in Dispose.
    ''' </summary>
    Private ReadOnly 素 As New 素材
    Private ReadOnly 主 As 額縁合成.Form1

    ''' <summary>
    ''' Settings are reset before the default Form1 instance is taken, so the form starts from
    ''' defaults and the 200x100 window at (50,50); Show makes it a live window so that clicks and
    ''' dialogs run.
    ''' </summary>
    Sub New()
        設定初期化()
        主 = 額縁合成.My.MyProject.Forms.Form1
        主.Show()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        ' ToArray copies the list first, because closing a form removes it from OpenForms during
        ' the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            f.Close()
        Next
        ' After cleanup, 応答確認 rethrows any assertion that failed inside a dialog answer, which
        ' would otherwise be lost when that dialog was closed.
        Directory.Delete(素.根, True)
        応答確認()
    End Sub

    Private Function 一覧() As String()
        ' The list is sorted so that the assertions don't depend on the order the program lists
        ' files in.
        Return 主.ListBox対象ファイル.Items.Cast(Of String).OrderBy(Function(s) s).ToArray
    End Function

    Private Sub 表示(ByVal 名前 As String)
        主.ListBox対象ファイル.SelectedItem = 名前
    End Sub

    ''' <summary>Whether the preview's pixel at (x, y) is c, within what JPEG changes.</summary>
    Private Sub 画素(ByVal c As Color, ByVal x As Integer, ByVal y As Integer)
        Dim p As Color = CType(主.PictureBox1.Image, Bitmap).GetPixel(x, y)
        ' The summed channel difference must stay under 40, which absorbs JPEG noise while still
        ' telling red, blue, lime, white and black apart.
        Assert.True(Math.Abs(CInt(p.R) - c.R) + Math.Abs(CInt(p.G) - c.G) + Math.Abs(CInt(p.B) - c.B) < 40, p.ToString & " at " & x & "," & y)
    End Sub

    ''' <summary>
    ''' Each helper queues its answer before clicking, because the click opens a modal dialog and
    ''' does not return until the timer-driven answer closes it.
    ''' </summary>
    Private Sub 背景選択()
        ファイル応答(主.OpenFileDialog1, 素.枠)
        主.Button背景画像選択.PerformClick()
    End Sub

    Private Sub 設定指令(ByVal 押す As Func(Of 額縁合成.Form設定, Button))
        応答(Of 額縁合成.Form設定)(Sub(d) 押す(d).PerformClick())
        主.Button設定.PerformClick()
    End Sub

    Private Sub 作成(ByVal 動作 As Action(Of 額縁合成.Form画像ファイル作成))
        応答(Of 額縁合成.Form画像ファイル作成)(動作)
        主.画像ファイル作成.PerformClick()
    End Sub

    <Fact>
    Sub 処理対象フォルダを選ぶと一覧と件数が出て取消では変わらない()
        ' An explorer launched by the program from here on appends its folder argument to this
        ' log.
        Dim explorer記録 As String = 記録explorer(素.根)
        応答(Of 額縁合成.Form処理対象画像フォルダ指定)(
            Sub(d)
                ドロップ(d.TextBox対象フォルダ, Path.Combine(素.写真, "sub", "c.png"))
                ' Dropping a file puts its containing folder in the box, as DragDropSub does.
                Assert.Equal(Path.Combine(素.写真, "sub"), d.TextBox対象フォルダ.Text)
                d.TextBox対象フォルダ.Text = 素.写真
                d.Buttonエクスプローラで開く.PerformClick()
                フォルダ応答(d.FolderBrowserDialog1)
                d.Button参照.PerformClick()
                d.ButtonOK.PerformClick()
            End Sub)
        主.Button処理対象画像フォルダ選択.PerformClick()
        ' Only top-level images are listed: memo.txt and sub/c.png are left out.
        Assert.Equal({"a.png", "b.jpg"}, 一覧())
        Assert.Equal("2件", 主.Label件数.Text)
        待つ(1500)
        ' The wait gives the shell script time to write; Trim removes the newline added by echo.
        Assert.Equal(素.写真, File.ReadAllText(explorer記録).Trim)

        応答(Of 額縁合成.Form処理対象画像フォルダ指定)(
            Sub(d)
                d.TextBox対象フォルダ.Text = Path.Combine(素.写真, "sub")
                ' Cancel discards the edited folder, so the list is unchanged.
                d.ButtonCancel.PerformClick()
            End Sub)
        主.Button処理対象画像フォルダ選択.PerformClick()
        Assert.Equal({"a.png", "b.jpg"}, 一覧())

        応答(Of 額縁合成.Form処理対象画像フォルダ指定)(
            Sub(d)
                ' A trailing separator names the same folder, giving the same two files.
                d.TextBox対象フォルダ.Text = 素.写真 & Path.DirectorySeparatorChar
                d.ButtonOK.PerformClick()
            End Sub)
        主.Button処理対象画像フォルダ選択.PerformClick()
        Assert.Equal({"a.png", "b.jpg"}, 一覧())

        応答(Of 額縁合成.Form処理対象画像フォルダ指定)(
            Sub(d)
                ' A folder that does not exist empties the list and sets the count to 0.
                d.TextBox対象フォルダ.Text = Path.Combine(素.根, "無い")
                d.ButtonOK.PerformClick()
            End Sub)
        主.Button処理対象画像フォルダ選択.PerformClick()
        Assert.Empty(一覧())
        Assert.Equal("0件", 主.Label件数.Text)
    End Sub

    <Fact>
    Sub サブフォルダもにすると下の画像も並ぶ()
        ドロップ(主.ListBox対象ファイル, 素.写真)
        主.CheckBoxサブフォルダも.Focus()
        主.CheckBoxサブフォルダも.Checked = True
        ' Subfolder images are listed relative to the photo folder, as "sub/c.png".
        Assert.Equal({"a.png", "b.jpg", Path.Combine("sub", "c.png")}, 一覧())
    End Sub

    <Fact>
    Sub 一覧に画像fileを落とすとそのフォルダが並びその画像が選ばれる()
        ドロップ(主.ListBox対象ファイル, Path.Combine(素.写真, "b.jpg"))
        Assert.Equal({"a.png", "b.jpg"}, 一覧())
        ' The dropped file is also selected in the list.
        Assert.Equal("b.jpg", 主.ListBox対象ファイル.SelectedItem)
    End Sub

    <Fact>
    Sub 背景画像を選ぶと大きさが残りプレビューが描き直される()
        ドロップ(主.ListBox対象ファイル, 素.写真)
        表示("a.png")
        ' With no background chosen yet, selecting a photo draws no preview.
        Assert.Null(主.PictureBox1.Image)
        背景選択()
        ' The chosen frame's size, 300x200, is stored in the settings.
        Assert.Equal(300, 額縁合成.My.MySettings.Default.背景幅)
        Assert.Equal(200, 額縁合成.My.MySettings.Default.背景高)
        画素(Color.Black, 10, 10)
    End Sub

    <Fact>
    Sub プレビューは写真を窓に収めて中央に置く()
        背景選択()
        ドロップ(主.ListBox対象ファイル, 素.写真)
        表示("b.jpg")
        ' 100x200 in the 200x100 window at (50,50): halved to 50x100, at x 125 to 175.
        Assert.Equal("画像縮小率=50.0%", 主.Label縮小率.Text)
        ' The preview has the frame's size, not the photo's. Blue is the photo at x 125..175,
        ' white is the empty part of the window, and black is the frame.
        Assert.Equal(New Size(300, 200), 主.PictureBox1.Image.Size)
        画素(Color.Blue, 150, 100)
        画素(Color.White, 100, 100)
        画素(Color.Black, 20, 100)

        ' The photo and the preview that the next one replaces are released.
        Dim 前の写真 As Image = CType(内部(主, "処理対象Image"), Image)
        Dim 前の絵 As Image = 主.PictureBox1.Image
        表示("a.png")
        ' Reading Width from a disposed Image throws ArgumentException, which is how the release
        ' shows here.
        Assert.Throws(Of ArgumentException)(Function() 前の写真.Width)
        Assert.Throws(Of ArgumentException)(Function() 前の絵.Width)
    End Sub

    <Fact>
    Sub 窓枠設定を変えるとプレビューが描き直され窓枠設定は主画面の右に付いて行く()
        背景選択()
        ドロップ(主.ListBox対象ファイル, 素.写真)
        表示("b.jpg")
        設定指令(Function(d) d.Button窓枠設定)
        ' Exactly one frame-settings window must be open.
        Dim 窓 As 額縁合成.Form窓枠設定 = Application.OpenForms.OfType(Of 額縁合成.Form窓枠設定).Single
        ' It opens against the main window's right edge, as 新Formを右横に配置 places it.
        Assert.Equal(New Point(主.Right, 主.Top), 窓.Location)
        主.Width += 40
        ' Widening the main window moves the settings window with it.
        Assert.Equal(主.Right, 窓.Left)

        画素(Color.White, 100, 100)
        窓.N_x.Value = 0
        待つ(400)
        画素(Color.Blue, 100, 100)

        窓.CheckBox窓塗り.Checked = True
        応答(Of 額縁合成.FormColor)(Sub(c)
                                     ' The colour dialog opens with the current window colour,
                                     ' white by default.
                                     Assert.Equal("255,255,255", c.TextBox_RGB.Text)
                                     ' The spaces are accepted, because FromRGB reads each part
                                     ' with Val.
                                     c.TextBox_RGB.Text = "0, 255, 0"
                                     c.ButtonOK.PerformClick()
                                 End Sub)
        窓.Button窓色変更.PerformClick()
        待つ(400)
        ' Moving the window to x 0..200 centred the 50-wide photo at 75..125, which turned
        ' (100,100) blue. With 窓塗り on, the rest of the window, such as x 180, is filled with the
        ' chosen green.
        Assert.Equal(Color.FromArgb(0, 255, 0), 額縁合成.My.MySettings.Default.窓色)
        Assert.Equal(Color.FromArgb(0, 255, 0), 窓.Panel1.BackColor)
        画素(Color.Lime, 180, 100)
    End Sub

    <Fact>
    Sub 設定保存は16行をプログラムフォルダからの相対pathで書く()
        背景選択()
        ドロップ(主.ListBox対象ファイル, 素.写真)
        Dim 保存先 As String = Path.Combine(素.根, "保存.txt")
        ファイル応答(主.SaveFileDialog1, 保存先)
        設定指令(Function(d) d.Button設定保存)
        Dim 行() As String = File.ReadAllText(保存先).Split({vbCrLf}, StringSplitOptions.None)
        ' Paths are written relative to the program folder, so they begin with the 素材 folder's own
        ' name.
        Dim 素材名 As String = Path.GetFileName(素.根)
        ' The first seven lines are the photo folder, the subfolder flag, the frame path, then the
        ' window's x, y, width and height.
        Assert.Equal({Path.Combine(素材名, "写真"), "False", Path.Combine(素材名, "枠.png"), "50", "50", "200", "100"}, 行.Take(7))
        Assert.Equal({"300", "200", "False", "False", ""}, 行.Skip(12))
    End Sub

    <Fact>
    Sub 設定呼出は値を当てて一覧と背景を読み直す()
        Dim 設定file As String = Path.Combine(素.根, "呼出.txt")
        設定file作成(設定file, 素, True)
        ファイル応答(主.OpenFileDialog1, 設定file)
        設定指令(Function(d) d.Button設定呼出)
        ' Loading applies the subfolder flag, which re-lists the folder with sub/c.png included.
        Assert.True(主.CheckBoxサブフォルダも.Checked)
        Assert.Equal({"a.png", "b.jpg", Path.Combine("sub", "c.png")}, 一覧())
        ' The path of the loaded settings file is itself remembered, relative to the program
        ' folder.
        Assert.Equal(Path.Combine(Path.GetFileName(素.根), "呼出.txt"), 額縁合成.My.MySettings.Default.設定file)
        表示("a.png")
        画素(Color.Black, 10, 10)
        画素(Color.Red, 150, 100)
    End Sub

    ''' <summary>
    ''' a.png is 200x100 and fills the 200x100 window exactly, so the centre pixel is red.
    ''' </summary>
    <Fact>
    Sub 一個作成は今のプレビューを生成フォルダに選んだ種別で保存する()
        背景選択()
        ドロップ(主.ListBox対象ファイル, 素.写真)
        表示("a.png")
        作成(Sub(d)
               d.TextBox生成フォルダ.Text = 素.出力
               d.ComboBox出力画像種別.Text = ".png"
               d.Button生成.PerformClick()
           End Sub)
        ' Exactly one file is written, named after the photo, with the chosen extension.
        Assert.Equal({Path.Combine(素.出力, "a.png")}, Directory.GetFiles(素.出力, "*", SearchOption.AllDirectories))
        Using b As New Bitmap(Path.Combine(素.出力, "a.png"))
            Assert.Equal(New Size(300, 200), b.Size)
            ' PNG is lossless, so the colour can be compared exactly.
            Assert.Equal(Color.Red.ToArgb, b.GetPixel(150, 100).ToArgb)
        End Using
    End Sub

    <Fact>
    Sub 一括作成は一覧の全部をサブフォルダごと保存し壊れた画像は知らせて飛ばす()
        Dim 壊れた As String = Path.Combine(素.写真, "壊.jpg")
        ' A text file with a .jpg name is listed but can't be loaded as an image.
        File.WriteAllText(壊れた, "x")
        Dim 警告 As New List(Of String)
        背景選択()
        ドロップ(主.ListBox対象ファイル, 素.写真)
        主.CheckBoxサブフォルダも.Focus()
        主.CheckBoxサブフォルダも.Checked = True
        メッセージ応答(警告)
        作成(Sub(d)
               d.TextBox生成フォルダ.Text = 素.出力
               d.ComboBox出力画像種別.Text = ".jpg"
               d.Button一括作成.PerformClick()
           End Sub)
        ' The unreadable file raises one message box captioned with its path, and the batch goes
        ' on.
        Assert.Equal({"画像読込エラー:" & 壊れた}, 警告)
        ' Outputs keep the subfolder layout and take the .jpg extension.
        Assert.Equal({"a.jpg", "b.jpg", Path.Combine("sub", "c.jpg")},
                     Directory.GetFiles(素.出力, "*", SearchOption.AllDirectories).Select(Function(f) f.Substring(素.出力.Length + 1)).OrderBy(Function(f) f))

        ' After the batch, choosing an item only shows it.
        Directory.Delete(素.出力, True)
        ' With the output folder empty again, the selection is first cleared so that choosing
        ' a.png is a real change.
        Directory.CreateDirectory(素.出力)
        主.ListBox対象ファイル.SelectedIndex = -1
        表示("a.png")
        ' A plain selection after the batch writes nothing.
        Assert.Empty(Directory.GetFiles(素.出力, "*", SearchOption.AllDirectories))
    End Sub

    <Fact>
    Sub 生成フォルダが無いか写真フォルダの中なら警告して作らない()
        Dim explorer記録 As String = 記録explorer(素.根)
        Dim 警告 As New List(Of String)
        背景選択()
        ドロップ(主.ListBox対象ファイル, 素.写真)
        表示("a.png")
        作成(Sub(d)
               d.ComboBox出力画像種別.Text = ".png"
               ' The quality box shows only for JPEG, and the type is matched regardless of case.
               Assert.False(d.jpg画像品質.Visible)
               d.ComboBox出力画像種別.Text = ".JPG"
               Assert.True(d.jpg画像品質.Visible)
               ドロップ(d.TextBox生成フォルダ, 素.枠)
               ' Dropping the frame file gives its folder, 素.根.
               Assert.Equal(素.根, d.TextBox生成フォルダ.Text)
               d.Buttonエクスプローラを開く.PerformClick()
               d.TextBox生成フォルダ.Text = Path.Combine(素.出力, "無い")
               ' The explorer button hides while the folder does not exist.
               Assert.False(d.Buttonエクスプローラを開く.Visible)
               メッセージ応答(警告)
               ' Creating into a missing folder is refused with the フォルダ不在警告 box.
               d.Button生成.PerformClick()
               d.TextBox生成フォルダ.Text = Path.Combine(素.写真, "sub")
               d.Button_生成フォルダ.PerformClick()
               フォルダ応答(d.FolderBrowserDialog1)
               d.Button参照.PerformClick()
               メッセージ応答(警告)
               ' A batch into a folder inside the photo folder is refused with フォルダ場所警告.
               d.Button一括作成.PerformClick()
               d.Button_Cancel.PerformClick()
           End Sub)
        Assert.Equal({"フォルダ不在警告", "フォルダ場所警告"}, 警告)
        Assert.Empty(Directory.GetFiles(素.出力, "*", SearchOption.AllDirectories))
        ' Nothing was written into sub, which still holds only c.png.
        Assert.Single(Directory.GetFiles(Path.Combine(素.写真, "sub")))
        待つ(1500)
        ' Explorer received both folders; the log is sorted because the order of the two launches
        ' is not fixed.
        Assert.Equal({素.根, Path.Combine(素.写真, "sub")}, File.ReadAllLines(explorer記録).OrderBy(Function(s) s))

        ' A photo folder that ends with a separator is the same folder.
        警告.Clear()
        ドロップ(主.ListBox対象ファイル, 素.写真 & Path.DirectorySeparatorChar)
        作成(Sub(d)
               d.TextBox生成フォルダ.Text = 素.写真
               メッセージ応答(警告)
               d.Button生成.PerformClick()
               d.Button_Cancel.PerformClick()
           End Sub)
        ' The output folder equals the photo folder once the trailing separator is ignored, so the
        ' write is refused.
        Assert.Equal({"フォルダ場所警告"}, 警告)
        ' The photo folder still has its three files: a.png, b.jpg and memo.txt.
        Assert.Equal(3, Directory.GetFiles(素.写真).Length)
    End Sub

    ''' <summary>
    ''' With the window at x 0..200, a.png covers x 20 in red until 背景が前 draws the black frame over
    ''' it. With 額縁密着, the 300-wide frame scales by 50/200, giving 75 wide.
    ''' </summary>
    <Fact>
    Sub 背景が前なら枠が写真を覆い額縁密着なら枠が窓に合わせて伸びる()
        背景選択()
        ドロップ(主.ListBox対象ファイル, 素.写真)
        額縁合成.My.MySettings.Default.位置x = 0
        表示("a.png")
        画素(Color.Red, 20, 100)
        額縁合成.My.MySettings.Default.背景が前 = True
        主.窓枠変更時()
        画素(Color.Black, 20, 100)
        画素(Color.Red, 150, 100)

        額縁合成.My.MySettings.Default.背景が前 = False
        額縁合成.My.MySettings.Default.位置x = 50
        額縁合成.My.MySettings.Default.額縁密着 = True
        表示("b.jpg")
        ' The 100x200 photo fits the window as 50x100, so the frame is squeezed to a quarter of its width.
        Assert.Equal(New Size(75, 200), 主.PictureBox1.Image.Size)
        画素(Color.Blue, 37, 100)
        画素(Color.Black, 5, 100)
    End Sub

    <Fact>
    Sub 画像保存はjpgを品質どおりに書き知らない種別では何も書かない()
        背景選択()
        ドロップ(主.ListBox対象ファイル, 素.写真)
        表示("a.png")
        Dim 大きさ As New List(Of Long)
        ' Each pass first measures and deletes the previous pass's output, so after the loop the
        ' two .jpg sizes are recorded.
        For Each 種別品質 As String() In {({".jpg", "100"}), ({".jpg", "5"}), ({".jpeg", "100"})}
            For Each f As String In Directory.GetFiles(素.出力)
                大きさ.Add(New FileInfo(f).Length)
                File.Delete(f)
            Next
            作成(Sub(d)
                   d.TextBox生成フォルダ.Text = 素.出力
                   d.ComboBox出力画像種別.Text = 種別品質(0)
                   d.jpg画像品質.Text = 種別品質(1)
                   d.Button生成.PerformClick()
               End Sub)
        Next
        ' The ".jpeg" pass wrote nothing, so the folder ends empty.
        Assert.Empty(Directory.GetFiles(素.出力))
        Assert.Equal(2, 大きさ.Count)
        ' Quality 5 must give a smaller file than quality 100.
        Assert.True(大きさ(1) < 大きさ(0), String.Join(",", 大きさ))
    End Sub
End Class
