<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form処理対象画像フォルダ指定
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form処理対象画像フォルダ指定))
        Me.TextBox対象フォルダ = New System.Windows.Forms.TextBox()
        Me.Button参照 = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Buttonエクスプローラで開く = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextBox対象フォルダ
        '
        Me.TextBox対象フォルダ.AllowDrop = True
        Me.TextBox対象フォルダ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox対象フォルダ.BackColor = System.Drawing.Color.White
        Me.TextBox対象フォルダ.ForeColor = System.Drawing.Color.Blue
        Me.TextBox対象フォルダ.Location = New System.Drawing.Point(16, 4)
        Me.TextBox対象フォルダ.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TextBox対象フォルダ.Name = "TextBox対象フォルダ"
        Me.TextBox対象フォルダ.Size = New System.Drawing.Size(528, 27)
        Me.TextBox対象フォルダ.TabIndex = 3
        '
        'Button参照
        '
        Me.Button参照.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button参照.Location = New System.Drawing.Point(552, 8)
        Me.Button参照.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button参照.Name = "Button参照"
        Me.Button参照.Size = New System.Drawing.Size(48, 28)
        Me.Button参照.TabIndex = 4
        Me.Button参照.Text = "参照"
        Me.Button参照.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        Me.ButtonOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.Location = New System.Drawing.Point(520, 68)
        Me.ButtonOK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(80, 36)
        Me.ButtonOK.TabIndex = 5
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextBox1.ForeColor = System.Drawing.Color.Gray
        Me.TextBox1.Location = New System.Drawing.Point(16, 68)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(488, 46)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.Text = "ここでフォルダを指定する他に、処理対象画像ファイルリスト欄に、エクスプローラからフォルダや画像ファイルをドラッグドロップすることもできます" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Buttonエクスプローラで開く
        '
        Me.Buttonエクスプローラで開く.Location = New System.Drawing.Point(112, 36)
        Me.Buttonエクスプローラで開く.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Buttonエクスプローラで開く.Name = "Buttonエクスプローラで開く"
        Me.Buttonエクスプローラで開く.Size = New System.Drawing.Size(176, 28)
        Me.Buttonエクスプローラで開く.TabIndex = 8
        Me.Buttonエクスプローラで開く.Text = "エクスプローラを開く"
        Me.Buttonエクスプローラで開く.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(16, 36)
        Me.ButtonCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(80, 28)
        Me.ButtonCancel.TabIndex = 9
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'Form処理対象画像フォルダ指定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(615, 115)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.Buttonエクスプローラで開く)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.TextBox対象フォルダ)
        Me.Controls.Add(Me.Button参照)
        Me.Font = New System.Drawing.Font("メイリオ", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form処理対象画像フォルダ指定"
        Me.Text = "処理対象の画像フォルダを指定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBox対象フォルダ As System.Windows.Forms.TextBox
    Friend WithEvents Button参照 As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Buttonエクスプローラで開く As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
