Public Class Form設定
    ''' <summary>
    ''' Read by Form1 after the dialog closes: the text of the button pressed, "" when closed otherwise.
    ''' </summary>
    Public 指令 As String = ""

    Private Sub Button_Click(sender As Object, e As EventArgs) Handles Button設定呼出.Click, Button設定保存.Click, Button窓枠設定.Click
        指令 = CType(sender, Button).Text
        Close()
    End Sub
End Class
