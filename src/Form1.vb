' Composites a chosen image into a rectangular window placed on a background image, previews the
' result in PictureBox1, and writes it to an output folder for one file or for every listed file.
' Settings live in My.Settings, and 設定save/設定load mirror them to a text file with one value per
' line, in the order fixed by enum N. Paths are stored relative and restored absolute. A folder
' chosen by dialog, drag-drop or a loaded settings file goes through リスト表示, which fills the
' ListBox and 処理対象sps in parallel. Selecting an item loads the image and calls 画像表示, and while
' 連続処理中 is set it also calls 画像保存.
Imports System.IO

Public Class Form1

    Private Enum N
        処理対象フォルダ
        サブフォルダも
        背景画像path
        位置x
        位置y
        窓幅
        窓高
        生成フォルダ
        jpg画像品質
        画像種別
        窓塗り
        窓色
        背景幅
        背景高
        背景が前
        額縁密着
        max
    End Enum
    ''' <summary>
    ''' Fits an image inside a frame while keeping its aspect ratio, and centres it. Example: frame
    ''' 400x300 and image 800x400 give ratios 0.5 and 0.75; the smaller, 0.5, is used, so the size
    ''' is 400x200 and the point is (0,50).
    ''' </summary>
    Public Class 枠内接率
        Public 縮小率 As Double
        Public 内接size As Size
        Public 内接point As Point
        Public Sub New(ByVal 枠 As Size, ByVal 画像 As Size)
            ' A zero image dimension leaves 縮小率 at 0 and the size and point empty, so callers end
            ' up drawing nothing.
            If 画像.Width = 0 Or 画像.Height = 0 Then Exit Sub
            縮小率 = Math.Min(枠.Width / 画像.Width, 枠.Height / 画像.Height)
            内接size = New Size(CInt(画像.Width * 縮小率), CInt(画像.Height * 縮小率))
            内接point = New Point((枠.Width - 内接size.Width) \ 2, (枠.Height - 内接size.Height) \ 2)
        End Sub
    End Class

    Private 背景画像path As String
    Private 背景image As Image
    ''' <summary>
    ''' Set to True only after a successful load and never reset; every background draw checks it,
    ''' so 背景image is never used before one has loaded.
    ''' </summary>
    Private 背景ok As Boolean = False
    Private 処理対象フォルダ As String
    ''' <summary>
    ''' Holds paths relative to 処理対象フォルダ, in the same order as the ListBox items, so SelectedIndex
    ''' indexes both lists.
    ''' </summary>
    Private 処理対象sps As New List(Of String)
    Private 処理対象path As String
    ''' <summary>
    ''' Relative path of the current image; 画像保存 reuses it so that output files mirror the source
    ''' subfolder layout.
    ''' </summary>
    Private 処理対象省略Path As String
    Private 処理対象Image As Image
    ''' <summary>
    ''' True only inside 一括生成's loop, so that each selection change also saves.
    ''' </summary>
    Private 連続処理中 As Boolean = False
    Private Const settingFolderName As String = "settings"
    Private 設定フォルダ As String
    Public 設定画面isOpen As Boolean = False
    Private Fm窓枠設定 As Form窓枠設定
    ''' <summary>
    ''' Last output folder this form created, so consecutive files in the same subfolder skip the
    ''' Directory.Exists check.
    ''' </summary>
    Private 生成済フォルダ As String = ""

    ''' <summary>
    ''' Restores the window size, makes sure the settings folder exists, restores the folder and
    ''' background paths, and loads the last settings file when it exists; that load also rebuilds
    ''' the list and reads the background.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '設定復元
        Size = My.Settings.WinSize

        '設定呼出本体
        設定フォルダ = Path絶対化(settingFolderName)
        If Not Directory.Exists(設定フォルダ) Then
            Directory.CreateDirectory(設定フォルダ)
        End If
        '起動時呼出し
        処理対象フォルダ = Path絶対化(My.Settings.処理対象フォルダ)
        背景画像path = Path絶対化(My.Settings.背景画像path)
        Dim 設定filePath As String = Path絶対化(My.Settings.設定file)
        If File.Exists(設定filePath) Then
            設定読込表示(設定filePath)
        End If
        表示率表示()
    End Sub

    ''' <summary>
    ''' The window state is reset to Normal before Size is compared, so the size saved is the normal
    ''' window size rather than a maximized one.
    ''' </summary>
    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        '設定保存本体
        ' フォルダは終了時に保存されます。
        My.Settings.処理対象フォルダ = 処理対象フォルダ
        My.Settings.背景画像path = 背景画像path
        If Me.WindowState <> FormWindowState.Normal Then
            Me.WindowState = FormWindowState.Normal
        End If
        If Me.Size <> My.Settings.WinSize Then
            My.Settings.WinSize = Me.Size
        End If
    End Sub

    ''' <summary>
    ''' Loads only a file that exists and has an image extension. The new image is loaded before the
    ''' old one is disposed, so a failed load keeps the previous background. The recorded width and
    ''' height become the canvas size in 画像表示.
    ''' </summary>
    Private Sub 背景画像read()
        If is画像拡張子(Path.GetExtension(背景画像path)) AndAlso File.Exists(背景画像path) Then
            Try
                Dim 旧image As Image = 背景image
                背景image = Image.FromFile(背景画像path)
                If Not IsNothing(旧image) Then 旧image.Dispose()
                My.Settings.背景幅 = 背景image.Width
                My.Settings.背景高 = 背景image.Height
                背景ok = True
            Catch ex As Exception
                MessageBox.Show(ex.Message, "背景画像読込エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' The dialog opens near the mouse with the current folder filled in; OK replaces the folder
    ''' and rebuilds the list.
    ''' </summary>
    Private Sub Button処理対象画像フォルダ選択_Click(sender As Object, e As EventArgs) Handles Button処理対象画像フォルダ選択.Click

        '拡張子有効なファイル一覧に
        Dim f1 As New Form処理対象画像フォルダ指定
        With f1
            Formをマウス位置に配置(.ButtonCancel)
            .TextBox対象フォルダ.Text = 処理対象フォルダ
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                処理対象フォルダ = .TextBox対象フォルダ.Text
                リスト表示()
            End If
        End With
    End Sub


    ''' <summary>
    ''' A missing folder gives an empty list and "0件" instead of an exception.
    ''' </summary>
    Private Sub リスト表示()

        処理対象sps.Clear()
        If Not Directory.Exists(処理対象フォルダ) Then
            ListBox対象ファイル.Items.Clear()
            Label件数.Text = "0件"
            Exit Sub
        End If

        Dim sa() As String
        If CheckBoxサブフォルダも.Checked Then
            sa = Directory.GetFiles(処理対象フォルダ, "*.*", SearchOption.AllDirectories)
        Else
            sa = Directory.GetFiles(処理対象フォルダ, "*.*", SearchOption.TopDirectoryOnly)
        End If
        '"拡張子有効ファイルを一覧に
        Dim フォルダCh数 As Integer
        Dim ファイルpath As String
        With ListBox対象ファイル
            .Items.Clear()
            .BeginUpdate()
            フォルダCh数 = Len(処理対象フォルダ.TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar)) + 2
            For Each ファイルpath In sa
                If is画像拡張子(Path.GetExtension(ファイルpath)) Then
                    ' The same string goes to the ListBox and to 処理対象sps in the same order, which
                    ' keeps their indexes aligned.
                    .Items.Add(Mid(ファイルpath, フォルダCh数))
                    処理対象sps.Add(Mid(ファイルpath, フォルダCh数))
                End If
            Next ファイルpath
            .EndUpdate()
            Label件数.Text = .Items.Count & "件"
        End With
    End Sub


    Public Sub 窓枠変更時()
        画像表示()
    End Sub
    '
    Private Sub 画像表示()
        Dim 背景幅 As Integer = My.Settings.背景幅
        Dim 背景高 As Integer = My.Settings.背景高
        Dim 窓幅 As Integer = My.Settings.窓幅
        Dim 窓高 As Integer = My.Settings.窓高
        Dim 位置x As Integer = My.Settings.位置x
        Dim 位置y As Integer = My.Settings.位置y
        If 背景幅 = 0 Or 背景高 = 0 Or 窓幅 = 0 Or 窓高 = 0 Then Exit Sub
        If IsNothing(処理対象Image) Then Exit Sub
        ' Scales the whole layout so that the window hugs the fitted image. Example: window
        ' 400x300 and image 800x400 fit to 400x200, so hi率 is 1 and vi率 is 0.667; a 1000x800
        ' background becomes 1000x533, and 位置y 90 becomes 60.
        If My.Settings.額縁密着 Then
            Dim k As New 枠内接率(New Size(窓幅, 窓高), 処理対象Image.Size)
            Dim hi率 As Double = k.内接size.Width / 窓幅
            Dim vi率 As Double = k.内接size.Height / 窓高
            背景幅 = 背景幅 * hi率
            背景高 = 背景高 * vi率
            位置x = 位置x * hi率
            位置y = 位置y * vi率
            窓幅 = 窓幅 * hi率
            窓高 = 窓高 * vi率
        End If
        ' This bitmap is what 画像保存 writes, so its size is the output size.
        Dim b As Bitmap = New Bitmap(背景幅, 背景高)
        Dim g As Graphics = Graphics.FromImage(b)
        g.Clear(Color.White)
        g.InterpolationMode = Drawing2D.InterpolationMode.High
        ' When the background is drawn in front, it is drawn last instead, so its transparent
        ' parts show the image beneath like a frame.
        If Not My.Settings.背景が前 AndAlso 背景ok Then
            g.DrawImage(背景image, 0, 0, 背景幅, 背景高)
        End If
        If My.Settings.窓塗り Then
            Dim sb As New SolidBrush(My.Settings.窓色)
            g.FillRectangle(sb, 位置x, 位置y, 窓幅, 窓高)
            sb.Dispose()
        End If
        ' With 額縁密着 the window already has the image's aspect ratio, so this second fit fills the
        ' window exactly.
        Dim k2 As New 枠内接率(New Size(窓幅, 窓高), 処理対象Image.Size)
        Dim k窓率 As Double = k2.縮小率
        Dim sあがり As String
        ' A ratio of exactly 1 is labelled 拡大.
        If k窓率 < 1 Then
            sあがり = "縮小"
        Else
            sあがり = "拡大"
        End If
        Label縮小率.Text = "画像" & sあがり & "率=" & k2.縮小率.ToString("0.0%")
        ' The window position plus the centring offset gives the image's top-left corner on the
        ' canvas.
        Dim p As Point = (New Point(位置x, 位置y)) + k2.内接point
        g.DrawImage(処理対象Image, p.X, p.Y, k2.内接size.Width, k2.内接size.Height)
        If My.Settings.背景が前 AndAlso 背景ok Then
            g.DrawImage(背景image, 0, 0, 背景幅, 背景高)
        End If
        g.Dispose()
        ' The old bitmap is disposed only after the new one is assigned, so the PictureBox never
        ' holds a disposed image.
        Dim 旧b As Image = PictureBox1.Image
        PictureBox1.Image = b
        If Not IsNothing(旧b) Then 旧b.Dispose()
    End Sub
    ''' <summary>
    ''' Saves the preview bitmap under 生成フォルダ at the image's relative path, with the extension
    ''' replaced by 画像種別. Example: "D:\out", "a\b.png" and ".jpg" give "D:\out\a\b.jpg".
    ''' </summary>
    Private Sub 画像保存()

        Dim b As Bitmap = PictureBox1.Image
        Dim 画像種別 As String = My.Settings.画像種別
        Dim 生成path As String = My.Settings.生成フォルダ
        Dim 保存path As String = 生成path & Path.DirectorySeparatorChar & 処理対象省略Path
        保存path = Path.Combine(Path.GetDirectoryName(保存path), Path.GetFileNameWithoutExtension(保存path) & 画像種別)
        ' Val returns 0 for a non-numeric quality string.
        Dim jpg品質 As Integer = Val(My.Settings.jpg画像品質)
        Dim 種別小文字 As String = 画像種別.ToLower
        ' The output root must already exist; only the subfolders below it are created.
        If Not Directory.Exists(生成path) Then Exit Sub
        If IsNothing(PictureBox1.Image) Then Exit Sub
        Try
            Dim 保存Folder As String = Path.GetDirectoryName(保存path)
            If 保存Folder <> 生成済フォルダ AndAlso Not Directory.Exists(保存Folder) Then
                Directory.CreateDirectory(保存Folder)
                生成済フォルダ = 保存Folder
            End If
            'jpgモード
            If 種別小文字 = ".jpg" Then
                Dim jpgEncoder As System.Drawing.Imaging.ImageCodecInfo
                Dim jpgEncoderParameters As System.Drawing.Imaging.EncoderParameters
                Dim jpgEncoderParameter As System.Drawing.Imaging.EncoderParameter
                jpgEncoderParameters = New System.Drawing.Imaging.EncoderParameters(1)
                jpgEncoderParameter = New System.Drawing.Imaging.EncoderParameter( _
                System.Drawing.Imaging.Encoder.Quality, _
                CType(jpg品質, Long))
                jpgEncoderParameters.Param(0) = jpgEncoderParameter
                ' Picks the JPEG encoder by MIME type so that the quality parameter can be passed.
                For Each jpgEncoder In System.Drawing.Imaging.ImageCodecInfo.GetImageEncoders()
                    If jpgEncoder.MimeType = "image/jpeg" Then
                        b.Save(保存path, jpgEncoder, jpgEncoderParameters)
                        Exit For
                    End If
                Next jpgEncoder
            Else
                Dim f As System.Drawing.Imaging.ImageFormat
                ' A type not listed here leaves f as Nothing, and nothing is saved or reported.
                Select Case 種別小文字
                    Case ".bmp"
                        f = System.Drawing.Imaging.ImageFormat.Bmp
                    Case ".gif"
                        f = System.Drawing.Imaging.ImageFormat.Gif
                    Case ".tif"
                        f = System.Drawing.Imaging.ImageFormat.Tiff
                    Case ".png"
                        f = System.Drawing.Imaging.ImageFormat.Png
                    Case Else
                        f = Nothing
                End Select
                If Not IsNothing(f) Then
                    b.Save(保存path, f)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "画像保存エラー:" & 保存path, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Index -1, which 一括生成 sets first, is ignored. If the load fails, a message is shown and the
    ''' method returns before drawing or saving, keeping the previous image; the old image is
    ''' disposed only after a successful load.
    ''' </summary>
    Private Sub ListBox対象ファイル_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox対象ファイル.SelectedIndexChanged

        Dim i As Integer = ListBox対象ファイル.SelectedIndex
        If i >= 0 Then
            処理対象省略Path = 処理対象sps(i)
            処理対象path = 処理対象フォルダ & Path.DirectorySeparatorChar & 処理対象省略Path
            If File.Exists(処理対象path) Then
                Dim 旧Image As Image = 処理対象Image
                Try
                    処理対象Image = Image.FromFile(処理対象path)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "画像読込エラー:" & 処理対象path, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try
                If Not IsNothing(旧Image) Then 旧Image.Dispose()
                画像表示()
                If 連続処理中 Then
                    画像保存()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the display rate current and keeps an open window-settings form docked to the right.
    ''' </summary>
    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged

        表示率表示()
        If 設定画面isOpen Then
            新Formを右横に配置(Me, Fm窓枠設定)
        End If
    End Sub

    ''' <summary>
    ''' Shows the scale at which the background fits the PictureBox; a zero background size gives
    ''' 0.0%.
    ''' </summary>
    Private Sub 表示率表示()
        Dim k枠内接 As New 枠内接率(PictureBox1.Size, New Size(My.Settings.背景幅, My.Settings.背景高))
        Label表示率.Text = "表示率=" & (k枠内接.縮小率 * 100).ToString("0.0") & "%"
    End Sub

    ''' <summary>
    ''' The current folder is copied into My.Settings before the dialog opens; the returned 命令 "A"
    ''' runs the batch and "1" saves the current preview.
    ''' </summary>
    Private Sub 画像ファイル作成_Click(sender As Object, e As EventArgs) Handles 画像ファイル作成.Click

        Dim f1 As New Form画像ファイル作成
        With f1
            Formをマウス位置に配置(.Button生成)
            My.Settings.処理対象フォルダ = 処理対象フォルダ
            .ShowDialog()
            Select Case .命令
                Case "A" : 一括生成()
                Case "1" : 一個生成()
            End Select
        End With
    End Sub

    Private Sub 一個生成()

        画像保存()
    End Sub


    ''' <summary>
    ''' Resetting to -1 first means that selecting index 0 still raises SelectedIndexChanged. Each
    ''' assignment loads, draws and saves one file, and DoEvents lets the UI repaint between files.
    ''' </summary>
    Private Sub 一括生成()

        With ListBox対象ファイル
            .SelectedIndex = -1
            連続処理中 = True
            Dim i As Integer
            For i = 0 To .Items.Count - 1
                .SelectedIndex = i
                My.Application.DoEvents()
            Next
            連続処理中 = False
        End With
    End Sub

    Private Sub CheckBoxサブフォルダも_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxサブフォルダも.CheckedChanged

        ' Only a change made while the checkbox has focus rebuilds the list.
        If CheckBoxサブフォルダも.Focused Then
            リスト表示()
        End If
    End Sub

    Private Sub Button窓枠設定_Click(sender As Object, e As EventArgs)
        '何もしない
    End Sub

    ''' <summary>
    ''' Only one window-settings form is opened while 設定画面isOpen is True; the background size is
    ''' passed only when a background has loaded.
    ''' </summary>
    Private Sub 窓枠設定()

        If 設定画面isOpen Then
            '現状何もしない
        Else
            設定画面isOpen = True
            Fm窓枠設定 = New Form窓枠設定
            新Formを右横に配置(Me, Fm窓枠設定)
            With Fm窓枠設定
                If 背景ok Then .背景画像size = 背景image.Size
                .Show()
            End With
        End If
    End Sub

    ''' <summary>
    ''' The dialog starts at the current background's folder and file; OK reloads the background and
    ''' redraws the preview.
    ''' </summary>
    Private Sub Button背景画像選択_Click(sender As Object, e As EventArgs) Handles Button背景画像選択.Click

        With OpenFileDialog1
            .Title = "背景画像選択"
            .Filter = "画像ファイル|*.bmp;*.gif;*.jpg;*.jpeg;*.png;*tif|すべてのファイル|*.*"
            .InitialDirectory = Path.GetDirectoryName(背景画像path)
            .FileName = 背景画像path
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                背景画像path = .FileName
                背景画像read()
                画像表示()
            End If
        End With
    End Sub


    Private Sub ListBox対象ファイル_DragEnter(sender As Object, e As DragEventArgs) Handles ListBox対象ファイル.DragEnter

        DragEnterSub(sender, e)
    End Sub

    Private Sub ListBox対象ファイル_DragDrop(sender As Object, e As DragEventArgs) Handles ListBox対象ファイル.DragDrop

        DragDropSub(sender, e)
    End Sub

    ''' <summary>
    ''' Acts only on a Link drop with a non-empty path. GetAttributes throws for a path that does
    ''' not exist, which ends in the error message.
    ''' </summary>
    Private Sub DragDropSub(sender As Object, e As DragEventArgs)

        Dim Effect As DragDropEffects
        Dim paths As String = DragDropGetPath(e)
        If paths = "" Then Return '仮に単一の文字列前提とする。
        Effect = e.Effect
        If e.Effect = DragDropEffects.None Then Return
        Try
            Dim Atri As FileAttributes = System.IO.File.GetAttributes(paths)
            Dim Dora As Boolean = (Atri And FileAttributes.Directory) = FileAttributes.Directory
            Select Case Effect
                Case DragDropEffects.Link
                    DragGetFolder(paths)
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & paths & vbCrLf & paths, "DragDropSub Err", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' A dropped folder is listed directly. For a dropped file, its parent folder is listed and the
    ''' file's name is selected, which triggers loading through SelectedIndexChanged. A name only
    ''' matches a top-level item.
    ''' </summary>
    Private Sub DragGetFolder(ByVal dropPath As String)
        'フォルダもほしい時も。
        If Directory.Exists(dropPath) Then
            処理対象フォルダ = dropPath
            リスト表示()
        Else
            Dim nameOnly As String = Path.GetFileName(dropPath)
            dropPath = Path.GetDirectoryName(dropPath)
            処理対象フォルダ = dropPath
            リスト表示()
            ListBox対象ファイル.SelectedItem = nameOnly
        End If
    End Sub

    ''' <summary>
    ''' Copies the live folder and background paths into My.Settings first, then writes one line per
    ''' N value: paths made relative, the colour as an HTML string, and Booleans converted to text.
    ''' </summary>
    Public Sub 設定save(ByVal 設定filePath As String)

        Dim ss(N.額縁密着) As String
        Try
            With My.Settings
                .処理対象フォルダ = 処理対象フォルダ '保存前に取り出し
                .背景画像path = 背景画像path
                ss(N.処理対象フォルダ) = Path相対化(.処理対象フォルダ)
                ss(N.サブフォルダも) = .サブフォルダも.ToString
                ss(N.背景画像path) = Path相対化(.背景画像path)
                ss(N.位置x) = .位置x.ToString
                ss(N.位置y) = .位置y.ToString
                ss(N.窓幅) = .窓幅.ToString
                ss(N.窓高) = .窓高.ToString
                ss(N.生成フォルダ) = Path相対化(.生成フォルダ)
                ss(N.jpg画像品質) = .jpg画像品質
                ss(N.画像種別) = .画像種別
                ss(N.窓塗り) = .窓塗り
                ss(N.窓色) = ColorTranslator.ToHtml(.窓色)
                ss(N.背景幅) = .背景幅.ToString
                ss(N.背景高) = .背景高.ToString
                ss(N.背景が前) = .背景が前
                ss(N.額縁密着) = .額縁密着
            End With
            Dim sb As New System.Text.StringBuilder
            Dim i As Integer
            ' Every line, including the last, ends with vbCrLf, so Split in 設定load yields one
            ' extra empty element, which the length check allows.
            For i = 0 To N.額縁密着
                sb.Append(ss(i) & vbCrLf)
            Next
            TextWrite(設定filePath, sb.ToString())
        Catch ex As Exception
            MessageBox.Show(ex.Message, "設定書込", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False for too few lines, or after an exception; settings assigned before that
    ''' exception stay changed. Numbers are read with Val, so bad text reads as 0.
    ''' </summary>
    Public Function 設定load(ByVal 設定filepath As String) As Boolean

        Dim s As String = TextRead(設定filepath)
        Dim ss() As String = Split(s, vbCrLf)
        ' A file with too few lines is rejected before any setting is changed.
        If ss.Length < N.額縁密着 + 1 Then Return False
        Try
            With My.Settings
                .処理対象フォルダ = Path絶対化(ss(N.処理対象フォルダ))
                .サブフォルダも = ToBool(ss(N.サブフォルダも))
                .背景画像path = Path絶対化(ss(N.背景画像path))
                .位置x = Val(ss(N.位置x))
                .位置y = Val(ss(N.位置y))
                .窓幅 = Val(ss(N.窓幅))
                .窓高 = Val(ss(N.窓高))
                .生成フォルダ = Path絶対化(ss(N.生成フォルダ))
                .jpg画像品質 = ss(N.jpg画像品質)
                .画像種別 = ss(N.画像種別)
                .窓塗り = ToBool(ss(N.窓塗り))
                .窓色 = ColorTranslator.FromHtml(ss(N.窓色))
                .背景幅 = Val(ss(N.背景幅))
                .背景高 = Val(ss(N.背景高))
                .背景が前 = ToBool(ss(N.背景が前))
                .額縁密着 = ToBool(ss(N.額縁密着))
                処理対象フォルダ = .処理対象フォルダ  '取得
                背景画像path = .背景画像path
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "設定読込", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' The chosen file is remembered as a relative path, so Form1_Load can reopen it on the next
    ''' start.
    ''' </summary>
    Private Sub 設定呼出()
        With OpenFileDialog1
            .Filter = "設定ファイル|*txt"
            .FileName = Path.GetFileName(My.Settings.設定file)
            .InitialDirectory = 設定フォルダ
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                My.Settings.設定file = Path相対化(.FileName)
                設定読込表示(.FileName)
            End If
        End With
    End Sub
    ''' <summary>
    ''' On success, rebuilds the list and rereads the background, but does not redraw the preview;
    ''' on failure it only beeps.
    ''' </summary>
    Private Sub 設定読込表示(ByVal filePath As String)

        If 設定load(filePath) Then
            リスト表示()
            背景画像read()
        Else
            Beep()
        End If
    End Sub

    ''' <summary>
    ''' The dialog starts in the settings folder and defaults to the current settings file name.
    ''' </summary>
    Private Sub 設定保存()
        With SaveFileDialog1
            .InitialDirectory = 設定フォルダ
            .DefaultExt = ".txt"
            .Filter = "設定ファイル|*.txt"
            .Title = "設定保存"
            .FileName = Path.GetFileName(My.Settings.設定file)
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                設定save(.FileName)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Form設定 reports the chosen action through 指令, and this handler dispatches it after the dialog
    ''' closes.
    ''' </summary>
    Private Sub Button設定_Click(sender As Object, e As EventArgs) Handles Button設定.Click

        Dim f1 As New Form設定
        With f1
            Formをマウス位置に配置(.Button窓枠設定)
            .ShowDialog()
            Select Case .指令
                Case "設定呼出" : 設定呼出()
                Case "設定保存" : 設定保存()
                Case "窓枠設定" : 窓枠設定()
            End Select
        End With
    End Sub

    Private Sub SplitContainer1_Panel2_Paint(sender As Object, e As PaintEventArgs) Handles SplitContainer1.Panel2.Paint

    End Sub


End Class
