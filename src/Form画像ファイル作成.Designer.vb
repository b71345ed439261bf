<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form画像ファイル作成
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

    'Windows フォーム デザイナーが必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form画像ファイル作成))
        Me.Button参照 = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Labeljpg画像品質 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button一括作成 = New System.Windows.Forms.Button
        Me.Button_Cancel = New System.Windows.Forms.Button
        Me.Button生成 = New System.Windows.Forms.Button
        Me.Button_生成フォルダ = New System.Windows.Forms.Button
        Me.Buttonエクスプローラを開く = New System.Windows.Forms.Button
        Me.jpg画像品質 = New System.Windows.Forms.ComboBox
        Me.ComboBox出力画像種別 = New System.Windows.Forms.ComboBox
        Me.TextBox生成フォルダ = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Button参照
        '
        Me.Button参照.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button参照.Location = New System.Drawing.Point(578, 8)
        Me.Button参照.Name = "Button参照"
        Me.Button参照.Size = New System.Drawing.Size(56, 28)
        Me.Button参照.TabIndex = 2
        Me.Button参照.Text = "参照"
        Me.Button参照.UseVisualStyleBackColor = True
        '
        'Labeljpg画像品質
        '
        Me.Labeljpg画像品質.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Labeljpg画像品質.ForeColor = System.Drawing.Color.Green
        Me.Labeljpg画像品質.Location = New System.Drawing.Point(248, 88)
        Me.Labeljpg画像品質.Name = "Labeljpg画像品質"
        Me.Labeljpg画像品質.Size = New System.Drawing.Size(80, 24)
        Me.Labeljpg画像品質.TabIndex = 34
        Me.Labeljpg画像品質.Text = "Jpeg品質:"
        Me.Labeljpg画像品質.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(248, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 24)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "画像種別:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button一括作成
        '
        Me.Button一括作成.Location = New System.Drawing.Point(16, 76)
        Me.Button一括作成.Name = "Button一括作成"
        Me.Button一括作成.Size = New System.Drawing.Size(104, 32)
        Me.Button一括作成.TabIndex = 37
        Me.Button一括作成.Text = "一括作成(&A)"
        Me.Button一括作成.UseVisualStyleBackColor = True
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Cancel.Location = New System.Drawing.Point(440, 76)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(80, 32)
        Me.Button_Cancel.TabIndex = 38
        Me.Button_Cancel.Text = "&Cancel"
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'Button生成
        '
        Me.Button生成.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button生成.Location = New System.Drawing.Point(530, 76)
        Me.Button生成.Name = "Button生成"
        Me.Button生成.Size = New System.Drawing.Size(96, 32)
        Me.Button生成.TabIndex = 39
        Me.Button生成.Text = "1個作成(&S)"
        Me.Button生成.UseVisualStyleBackColor = True
        '
        'Button_生成フォルダ
        '
        Me.Button_生成フォルダ.BackColor = System.Drawing.Color.Transparent
        Me.Button_生成フォルダ.FlatAppearance.BorderSize = 0
        Me.Button_生成フォルダ.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_生成フォルダ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_生成フォルダ.ForeColor = System.Drawing.Color.Green
        Me.Button_生成フォルダ.Location = New System.Drawing.Point(6, 8)
        Me.Button_生成フォルダ.Name = "Button_生成フォルダ"
        Me.Button_生成フォルダ.Size = New System.Drawing.Size(112, 32)
        Me.Button_生成フォルダ.TabIndex = 40
        Me.Button_生成フォルダ.Text = "生成フォルダ:"
        Me.Button_生成フォルダ.UseVisualStyleBackColor = False
        '
        'Buttonエクスプローラを開く
        '
        Me.Buttonエクスプローラを開く.Location = New System.Drawing.Point(120, 36)
        Me.Buttonエクスプローラを開く.Name = "Buttonエクスプローラを開く"
        Me.Buttonエクスプローラを開く.Size = New System.Drawing.Size(120, 28)
        Me.Buttonエクスプローラを開く.TabIndex = 41
        Me.Buttonエクスプローラを開く.Text = "open Explorer"
        Me.Buttonエクスプローラを開く.UseVisualStyleBackColor = True
        '
        'jpg画像品質
        '
        Me.jpg画像品質.BackColor = System.Drawing.Color.White
        Me.jpg画像品質.Cursor = System.Windows.Forms.Cursors.Default
        Me.jpg画像品質.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "jpg画像品質", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.jpg画像品質.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.jpg画像品質.ForeColor = System.Drawing.Color.Black
        Me.jpg画像品質.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.jpg画像品質.Items.AddRange(New Object() {"100", "95", "90", "85", "80", "75", "70", "", "", ""})
        Me.jpg画像品質.Location = New System.Drawing.Point(328, 84)
        Me.jpg画像品質.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.jpg画像品質.Name = "jpg画像品質"
        Me.jpg画像品質.Size = New System.Drawing.Size(48, 31)
        Me.jpg画像品質.TabIndex = 33
        Me.jpg画像品質.Text = My.MySettings.Default.jpg画像品質
        '
        'ComboBox出力画像種別
        '
        Me.ComboBox出力画像種別.BackColor = System.Drawing.Color.White
        Me.ComboBox出力画像種別.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "画像種別", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBox出力画像種別.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox出力画像種別.ForeColor = System.Drawing.Color.Black
        Me.ComboBox出力画像種別.Items.AddRange(New Object() {".jpg", ".bmp", ".gif", ".tif", ".png", ".JPG", ".BMP", ".GIF", ".TIF", ".PNG"})
        Me.ComboBox出力画像種別.Location = New System.Drawing.Point(326, 52)
        Me.ComboBox出力画像種別.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.ComboBox出力画像種別.Name = "ComboBox出力画像種別"
        Me.ComboBox出力画像種別.Size = New System.Drawing.Size(72, 31)
        Me.ComboBox出力画像種別.TabIndex = 35
        Me.ComboBox出力画像種別.Text = My.MySettings.Default.画像種別
        '
        'TextBox生成フォルダ
        '
        Me.TextBox生成フォルダ.AllowDrop = True
        Me.TextBox生成フォルダ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox生成フォルダ.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "生成フォルダ", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox生成フォルダ.Location = New System.Drawing.Point(118, 8)
        Me.TextBox生成フォルダ.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBox生成フォルダ.Name = "TextBox生成フォルダ"
        Me.TextBox生成フォルダ.Size = New System.Drawing.Size(452, 27)
        Me.TextBox生成フォルダ.TabIndex = 0
        Me.TextBox生成フォルダ.Text = My.MySettings.Default.生成フォルダ
        '
        'Form画像ファイル作成
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(643, 114)
        Me.Controls.Add(Me.jpg画像品質)
        Me.Controls.Add(Me.ComboBox出力画像種別)
        Me.Controls.Add(Me.Buttonエクスプローラを開く)
        Me.Controls.Add(Me.TextBox生成フォルダ)
        Me.Controls.Add(Me.Button_生成フォルダ)
        Me.Controls.Add(Me.Button生成)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.Button一括作成)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Labeljpg画像品質)
        Me.Controls.Add(Me.Button参照)
        Me.Font = New System.Drawing.Font("メイリオ", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form画像ファイル作成"
        Me.Text = "画像ファイル作成"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox生成フォルダ As System.Windows.Forms.TextBox
    Friend WithEvents Button参照 As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents jpg画像品質 As System.Windows.Forms.ComboBox
    Friend WithEvents Labeljpg画像品質 As System.Windows.Forms.Label
    Friend WithEvents ComboBox出力画像種別 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button一括作成 As System.Windows.Forms.Button
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
    Friend WithEvents Button生成 As System.Windows.Forms.Button
    Friend WithEvents Button_生成フォルダ As System.Windows.Forms.Button
    Friend WithEvents Buttonエクスプローラを開く As System.Windows.Forms.Button
End Class
