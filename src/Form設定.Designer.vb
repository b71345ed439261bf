<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form設定
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button設定呼出 = New System.Windows.Forms.Button()
        Me.Button設定保存 = New System.Windows.Forms.Button()
        Me.Button窓枠設定 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button設定呼出
        '
        Me.Button設定呼出.Location = New System.Drawing.Point(12, 12)
        Me.Button設定呼出.Name = "Button設定呼出"
        Me.Button設定呼出.Size = New System.Drawing.Size(136, 32)
        Me.Button設定呼出.TabIndex = 0
        Me.Button設定呼出.Text = "設定呼出"
        Me.Button設定呼出.UseVisualStyleBackColor = True
        '
        'Button設定保存
        '
        Me.Button設定保存.Location = New System.Drawing.Point(12, 52)
        Me.Button設定保存.Name = "Button設定保存"
        Me.Button設定保存.Size = New System.Drawing.Size(136, 32)
        Me.Button設定保存.TabIndex = 1
        Me.Button設定保存.Text = "設定保存"
        Me.Button設定保存.UseVisualStyleBackColor = True
        '
        'Button窓枠設定
        '
        Me.Button窓枠設定.Location = New System.Drawing.Point(12, 92)
        Me.Button窓枠設定.Name = "Button窓枠設定"
        Me.Button窓枠設定.Size = New System.Drawing.Size(136, 32)
        Me.Button窓枠設定.TabIndex = 2
        Me.Button窓枠設定.Text = "窓枠設定"
        Me.Button窓枠設定.UseVisualStyleBackColor = True
        '
        'Form設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(160, 132)
        Me.Controls.Add(Me.Button窓枠設定)
        Me.Controls.Add(Me.Button設定保存)
        Me.Controls.Add(Me.Button設定呼出)
        Me.Font = New System.Drawing.Font("メイリオ", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form設定"
        Me.Text = "設定"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button設定呼出 As System.Windows.Forms.Button
    Friend WithEvents Button設定保存 As System.Windows.Forms.Button
    Friend WithEvents Button窓枠設定 As System.Windows.Forms.Button
End Class
