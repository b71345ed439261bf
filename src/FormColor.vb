''' <summary>
''' Shows 色 as "R,G,B" text in TextBox_RGB when the dialog loads.
''' </summary>
Public Class FormColor
    Public 色 As Color

    Private Sub FormColor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox_RGB.Text = 色.R & "," & 色.G & "," & 色.B
    End Sub
End Class
