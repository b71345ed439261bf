Imports System.Drawing.Imaging
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the images they make, and the user's hand on the program's forms, dialogs
''' and drops.
''' </summary>
Module 操作

    ''' <summary>Under the program's folder: a folder of photos (two on top, one in a subfolder), a frame and an output folder.</summary>
    Class 素材
        Public ReadOnly 根 As String = Path.Combine(Path.GetDirectoryName(GetType(額縁合成.Form1).Assembly.Location), "素材" & Guid.NewGuid.ToString("N"))
        Public ReadOnly 写真 As String = Path.Combine(根, "写真")
        Public ReadOnly 出力 As String = Path.Combine(根, "出力")
        Public ReadOnly 枠 As String = Path.Combine(根, "枠.png")

        Sub New()
            Directory.CreateDirectory(Path.Combine(写真, "sub"))
            Directory.CreateDirectory(出力)
            画像作成(Path.Combine(写真, "a.png"), 200, 100, Color.Red)
            画像作成(Path.Combine(写真, "b.jpg"), 100, 200, Color.Blue)
            画像作成(Path.Combine(写真, "sub", "c.png"), 100, 100, Color.Lime)
            File.WriteAllText(Path.Combine(写真, "memo.txt"), "")
            ' 300x200 frame, black, with a transparent window at (50,50) 200x100.
            Using b As New Bitmap(300, 200)
                Using g As Graphics = Graphics.FromImage(b)
                    g.Clear(Color.Black)
                    g.CompositingMode = Drawing2D.CompositingMode.SourceCopy
                    g.FillRectangle(New SolidBrush(Color.Transparent), 50, 50, 200, 100)
                End Using
                b.Save(枠, ImageFormat.Png)
            End Using
        End Sub
    End Class

    Sub 画像作成(ByVal p As String, ByVal w As Integer, ByVal h As Integer, ByVal c As Color)
        Using b As New Bitmap(w, h)
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(c)
            End Using
            b.Save(p, If(p.EndsWith(".jpg"), ImageFormat.Jpeg, ImageFormat.Png))
        End Using
    End Sub

    ''' <summary>A settings file as 設定save writes it: the photo folder, the frame 300x200, the window 200x100 at (50,50).</summary>
    Sub 設定file作成(ByVal p As String, ByVal 素 As 素材, Optional ByVal サブフォルダも As Boolean = False)
        File.WriteAllText(p, String.Join(vbCrLf, {素.写真, サブフォルダも.ToString, 素.枠, "50", "50", "200", "100", "", "90", ".jpg", "False", "White", "300", "200", "False", "False", ""}))
    End Sub

    Private 番人 As Timer

    ''' <summary>
    ''' The settings every test starts from: defaults, with a 200x100 window at (50,50). A modal dialog
    ''' or message box that no test answers is closed within six seconds and fails the test.
    ''' </summary>
    Sub 設定初期化()
        With 額縁合成.My.MySettings.Default
            For Each p As Configuration.SettingsProperty In .Properties
                .Item(p.Name) = ComponentModel.TypeDescriptor.GetConverter(p.PropertyType).ConvertFromInvariantString(CStr(p.DefaultValue))
            Next
            .位置x = 50 : .位置y = 50 : .窓幅 = 200 : .窓高 = 100
        End With
        If 番人 IsNot Nothing Then 番人.Dispose()
        番人 = New Timer With {.Interval = 3000}
        Dim 前回 As Form() = {}
        AddHandler 番人.Tick, Sub()
                                Dim 今 As Form() = Application.OpenForms.Cast(Of Form).Where(Function(m) m.Modal).ToArray
                                For Each f As Form In 今.Intersect(前回).Reverse
                                    応答失敗 = If(応答失敗, New Exception("答えの無い画面: " & f.Text))
                                    f.Close()
                                Next
                                前回 = 今
                            End Sub
        番人.Start()
    End Sub

    Private 応答失敗 As Exception

    ''' <summary>
    ''' Once the form that 画面 finds is shown (a modal dialog), 動作 answers it. A failure closes the
    ''' dialog and is thrown again by 応答確認.
    ''' </summary>
    Sub 応答(ByVal 画面 As Func(Of Form), ByVal 動作 As Action(Of Form))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim f As Form = 画面()
                               If f Is Nothing OrElse Not f.Visible Then Return
                               t.Dispose()
                               Try
                                   動作(f)
                               Catch ex As Exception
                                   応答失敗 = If(応答失敗, ex)
                                   f.Close()
                               End Try
                           End Sub
        t.Start()
    End Sub

    Sub 応答確認()
        Dim ex As Exception = 応答失敗
        応答失敗 = Nothing
        If ex IsNot Nothing Then Throw New Exception(ex.Message, ex)
    End Sub

    Sub 応答(Of T As Form)(ByVal 動作 As Action(Of T))
        応答(Function() Application.OpenForms.OfType(Of T).FirstOrDefault, Sub(f) 動作(CType(f, T)))
    End Sub

    Function 内部(ByVal o As Object, ByVal 名前 As String) As Object
        Dim t As Type = o.GetType
        Do Until t.GetField(名前, BindingFlags.NonPublic Or BindingFlags.Instance) IsNot Nothing
            t = t.BaseType
        Loop
        Return t.GetField(名前, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    ''' <summary>Mono's own file dialog: the name typed into its name box, then its open/save button.</summary>
    Sub ファイル応答(ByVal d As FileDialog, ByVal p As String)
        応答(Function() CType(内部(d, "form"), Form),
             Sub(f)
                 CType(内部(d, "fileNameComboBox"), ComboBox).Text = p
                 CType(内部(d, "openSaveButton"), Button).PerformClick()
             End Sub)
    End Sub

    ''' <summary>Mono's folder browser, answered by its OK button at the folder it opened on.</summary>
    Sub フォルダ応答(ByVal d As FolderBrowserDialog)
        応答(Function() CType(内部(d, "form"), Form), Sub(f) CType(内部(d, "okButton"), Button).PerformClick())
    End Sub

    ''' <summary>Answers the next message box by closing it; its caption goes into 記録.</summary>
    Sub メッセージ応答(ByVal 記録 As List(Of String))
        応答(Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "MessageBoxForm"),
             Sub(f)
                 記録.Add(f.Text)
                 f.Close()
             End Sub)
    End Sub

    ''' <summary>Puts a stand-in explorer.exe first on PATH that writes the folder it gets into the file returned.</summary>
    Function 記録explorer(ByVal 置場 As String) As String
        Dim 記録 As String = Path.Combine(置場, "explorer.log")
        Dim exe As String = Path.Combine(置場, "explorer.exe")
        File.WriteAllText(exe, "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & 記録 & "'" & vbLf)
        Process.Start("chmod", "+x '" & exe & "'").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", 置場 & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Return 記録
    End Function

    ''' <summary>Drags p over c and drops it there, as Explorer does.</summary>
    Sub ドロップ(ByVal c As Control, ByVal p As String)
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {p}), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        For Each m As String In {"OnDragEnter", "OnDragDrop"}
            GetType(Control).GetMethod(m, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
        Next
    End Sub

    Sub 待つ(ByVal ms As Integer)
        Dim t As Date = Now.AddMilliseconds(ms)
        Do While Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Starts the program as its Main does, runs 動作 on the main window once it is shown, then
    ''' closes it; a failure inside is thrown again once the program has ended.
    ''' </summary>
    Sub 起動(ByVal 動作 As Action(Of 額縁合成.Form1))
        Dim 失敗 As Exception = Nothing
        Dim f As 額縁合成.Form1 = 額縁合成.My.MyProject.Forms.Form1
        AddHandler f.Shown, Sub()
                                Try
                                    動作(f)
                                Catch ex As Exception
                                    失敗 = ex
                                End Try
                                f.Close()
                            End Sub
        額縁合成.My.MyProject.Application.Run(New String() {})
        If 失敗 IsNot Nothing Then Throw New Exception(失敗.Message, 失敗)
    End Sub
End Module
