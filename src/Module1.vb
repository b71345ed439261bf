Imports System.IO

Module Module1

    ''' <summary>
    ''' Folder of the running assembly; settings store paths relative to it, and Path絶対化 and Path相対化
    ''' convert between the two forms.
    ''' </summary>
    Private ReadOnly Property プログラムフォルダ As String
        Get
            Return Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
        End Get
    End Property

    ''' <summary>
    ''' Path.Combine returns a rooted second argument unchanged, so an absolute path only gets
    ''' normalised, and "" yields the program folder itself.
    ''' </summary>
    Public Function Path絶対化(ByVal 対象path As String) As String
        Return Path.GetFullPath(Path.Combine(プログラムフォルダ, 対象path))
    End Function

    Public Function Path相対化(ByVal 対象path As String) As String
        Dim 基準 As String = プログラムフォルダ
        ' This is the inverse of Path絶対化(""), so the program folder round-trips as an empty
        ' string.
        If 対象path = 基準 Then Return ""
        ' The separator is appended so that a sibling such as "<folder>2/x" is not taken as inside
        ' the folder. The comparison is ordinal, so case must match exactly.
        If 対象path.StartsWith(基準 & Path.DirectorySeparatorChar, StringComparison.Ordinal) Then
            ' The +1 drops the separator, so "<folder>/a/b.txt" becomes "a/b.txt".
            Return 対象path.Substring(基準.Length + 1)
        End If
        Return 対象path
    End Function

    Public Function is画像拡張子(ByVal ext As String) As Boolean
        ' The extension is lower-cased first, so ".GIF" matches; ".tiff" and "" fall through to
        ' False.
        Select Case ext.ToLower
            Case ".bmp", ".gif", ".jpg", ".jpeg", ".png", ".tif"
                Return True
        End Select
        Return False
    End Function

    Public Sub TextWrite(ByVal 対象path As String, ByVal text As String)
        File.WriteAllText(対象path, text, System.Text.Encoding.UTF8)
    End Sub

    Public Function TextRead(ByVal 対象path As String) As String
        Return File.ReadAllText(対象path, System.Text.Encoding.UTF8)
    End Function

    Public Function ToBool(ByVal s As String) As Boolean
        Dim b As Boolean
        ' A failed parse leaves b at False, so only "True" in any casing gives True; "1" and ""
        ' give False.
        Boolean.TryParse(s, b)
        Return b
    End Function

    ''' <summary>
    ''' Finds the centre of c in form coordinates and moves the form so that this point sits under
    ''' the mouse. The centre is first taken in its parent's client area. Then each container's
    ''' Location is added up to the form, then the left border and the title bar plus the top
    ''' border.
    ''' </summary>
    Public Sub Formをマウス位置に配置(ByVal c As Control)
        Dim f As Form = c.FindForm()
        Dim p As New Point(c.Left + c.Width \ 2, c.Top + c.Height \ 2)
        Dim 親 As Control = c.Parent
        Do Until 親 Is f
            p.Offset(親.Location)
            親 = 親.Parent
        Loop
        ' Half the width difference is one side border, and the bottom border is taken to be the
        ' same width.
        Dim 枠幅 As Integer = (f.Width - f.ClientSize.Width) \ 2
        ' The height difference minus the bottom border is the title bar plus the top border; e.g.
        ' an 8-pixel border and a 39-pixel height difference give an offset of (8, 31).
        p.Offset(枠幅, f.Height - f.ClientSize.Height - 枠幅)
        f.StartPosition = FormStartPosition.Manual
        f.Location = Cursor.Position - New Size(p)
    End Sub

    Public Sub マウスカーソル位置指定(ByVal c As Control)
        Cursor.Position = c.PointToScreen(New Point(c.Width \ 2, c.Height \ 2))
    End Sub

    Public Sub 新Formを右横に配置(ByVal 親 As Form, ByVal f As Form)
        f.StartPosition = FormStartPosition.Manual
        f.Location = New Point(親.Right, 親.Top)
    End Sub

    Public Function DragDropGetPath(ByVal e As DragEventArgs) As String
        ' Only the first of several dropped paths is used; a non-file drop gives Nothing and so
        ' "".
        Dim paths() As String = TryCast(e.Data.GetData(DataFormats.FileDrop), String())
        If paths Is Nothing OrElse paths.Length = 0 Then Return ""
        Return paths(0)
    End Function

    ''' <summary>
    ''' Accepts a drop of one image file or of a folder as Link, and refuses anything else. When no
    ''' file list is present at all, Effect is left as it arrived.
    ''' </summary>
    Public Sub DragEnterSub(sender As Object, e As DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim dropPath As String = DragDropGetPath(e)
            If dropPath = "" Then
                e.Effect = DragDropEffects.None
            Else
                Dim ext As String = Path.GetExtension(dropPath)
                If is画像拡張子(ext) Then
                    e.Effect = DragDropEffects.Link
                ElseIf (Directory.Exists(dropPath)) Then
                    e.Effect = DragDropEffects.Link
                Else
                    e.Effect = DragDropEffects.None
                End If
            End If
        End If
    End Sub

    Public Function DragDropSub(sender As Object, e As DragEventArgs) As String
        Dim dropPath As String = DragDropGetPath(e)
        ' A folder is returned as it is, and a file gives its containing folder, so dropping
        ' "写真/b.jpg" yields "写真".
        If dropPath = "" OrElse Directory.Exists(dropPath) Then Return dropPath
        Return Path.GetDirectoryName(dropPath)
    End Function

    Public Sub ProcessStart(ByVal フォルダ As String)
        Try
            ' The folder is quoted so that a path with spaces reaches explorer as one argument.
            Process.Start("explorer.exe", """" & フォルダ & """")
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & フォルダ, "ProcessStart", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Parses "R,G,B" into a colour. Val reads the leading number, so " 2" gives 2 and text gives
    ''' 0. Each value is clamped to 0..255, parts beyond the third are ignored, and missing ones
    ''' stay 0. For example, "300,-5" gives (255,0,0).
    ''' </summary>
    Public Function FromRGB(ByVal s As String) As Color
        Dim v(2) As Integer
        Dim a() As String = Split(s, ",")
        For i As Integer = 0 To Math.Min(a.Length, 3) - 1
            v(i) = Math.Max(0, Math.Min(255, CInt(Val(a(i)))))
        Next
        Return Color.FromArgb(v(0), v(1), v(2))
    End Function

End Module
