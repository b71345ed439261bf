''' <summary>
''' Window-frame settings dialog that shows the background image size and passes each edit of
''' position, size, fill colour or checkbox on to Form1. Every edit goes through 変更時, which repaints
''' and starts Timer1. The tick stops the timer and calls Form1.窓枠変更時, so edits made while the timer
''' is still running produce a single call. The caller sets 背景画像size before showing the dialog, and
''' closing it clears Form1.設定画面isOpen.
''' </summary>
Public Class Form窓枠設定
    Public 背景画像size As Size
    Private 縦横比率 As Double

    Private Sub Form窓枠設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        縦横比率 = 背景画像size.Height / 背景画像size.Width
        Label背景サイズ.Text = "背景サイズ = " & 背景画像size.Width & " x " & 背景画像size.Height
        色visSet()
    End Sub

    Private Sub Form窓枠設定_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Form1.設定画面isOpen = False
    End Sub

    Private Sub N_x_ValueChanged(sender As Object, e As EventArgs) Handles N_x.ValueChanged
        変更時()
    End Sub

    Private Sub N_y_ValueChanged(sender As Object, e As EventArgs) Handles N_y.ValueChanged
        変更時()
    End Sub

    Private Sub N_width_ValueChanged(sender As Object, e As EventArgs) Handles N_width.ValueChanged
        変更時()
    End Sub

    Private Sub N_height_ValueChanged(sender As Object, e As EventArgs) Handles N_height.ValueChanged
        変更時()
    End Sub

    Public Sub 変更時()
        ' CanSelect is false while the form is hidden or disabled, so value changes made then
        ' schedule no update.
        If CanSelect Then
            Refresh()
            Timer1.Start()
        End If
    End Sub

    Private Sub Button窓色変更_Click(sender As Object, e As EventArgs) Handles Button窓色変更.Click
        Dim 色設定 As New FormColor
        With 色設定
            .色 = My.Settings.窓色
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The colour is parsed from the dialog's RGB text box and saved to settings before
                ' the update is scheduled.
                My.Settings.窓色 = FromRGB(色設定.TextBox_RGB.Text)
                変更時()
            End If
        End With
        色設定.Dispose()
    End Sub

    Private Sub CheckBox窓塗り_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox窓塗り.CheckedChanged
        色visSet()
        変更時()
    End Sub

    ''' <summary>
    ''' Called on load as well, so the colour controls match the checkbox's initial state.
    ''' </summary>
    Private Sub 色visSet()
        Dim s As Boolean = CheckBox窓塗り.Checked
        Panel1.Visible = s
        Button窓色変更.Visible = s
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer is stopped first so each scheduled update fires exactly once.
        Timer1.Stop()
        Form1.窓枠変更時()
    End Sub

    Private Sub N_背景幅_KeyPress(sender As Object, e As KeyPressEventArgs)

    End Sub

    Private Sub N_背景高_KeyPress(sender As Object, e As KeyPressEventArgs)

    End Sub

    Private Sub N_x_KeyPress(sender As Object, e As KeyPressEventArgs) Handles N_x.KeyPress
        K変更時()
    End Sub

    Private Sub N_y_KeyPress(sender As Object, e As KeyPressEventArgs) Handles N_y.KeyPress
        K変更時()
    End Sub

    Private Sub N_width_KeyPress(sender As Object, e As KeyPressEventArgs) Handles N_width.KeyPress
        K変更時()
    End Sub

    Private Sub N_height_KeyPress(sender As Object, e As KeyPressEventArgs) Handles N_height.KeyPress
        K変更時()
    End Sub

    Public Sub K変更時()
        If CanSelect Then

        End If
    End Sub

    Private Sub TimerOnKey_Tick(sender As Object, e As EventArgs) Handles TimerOnKey.Tick
        Beep()
        TimerOnKey.Stop()
    End Sub

    Private Sub CheckBox背景が前_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox背景が前.CheckedChanged
        変更時()
    End Sub

    Private Sub CheckBox額縁密着_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox額縁密着.CheckedChanged
        変更時()
    End Sub

End Class
