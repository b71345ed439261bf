<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form窓枠設定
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form窓枠設定))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button窓色変更 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerOnKey = New System.Windows.Forms.Timer(Me.components)
        Me.CheckBox額縁密着 = New System.Windows.Forms.CheckBox()
        Me.CheckBox背景が前 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBox窓塗り = New System.Windows.Forms.CheckBox()
        Me.N_height = New System.Windows.Forms.NumericUpDown()
        Me.N_width = New System.Windows.Forms.NumericUpDown()
        Me.N_y = New System.Windows.Forms.NumericUpDown()
        Me.N_x = New System.Windows.Forms.NumericUpDown()
        Me.Label背景サイズ = New System.Windows.Forms.Label()
        CType(Me.N_height, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_width, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_x, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(155, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 21)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "高:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 21)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "内窓　幅:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(155, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 21)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Y:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 21)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "内窓位置X:"
        '
        'Button窓色変更
        '
        Me.Button窓色変更.Location = New System.Drawing.Point(143, 126)
        Me.Button窓色変更.Name = "Button窓色変更"
        Me.Button窓色変更.Size = New System.Drawing.Size(92, 28)
        Me.Button窓色変更.TabIndex = 19
        Me.Button窓色変更.Text = "窓色変更"
        Me.Button窓色変更.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'TimerOnKey
        '
        Me.TimerOnKey.Interval = 1000
        '
        'CheckBox額縁密着
        '
        Me.CheckBox額縁密着.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox額縁密着.AutoSize = True
        Me.CheckBox額縁密着.Checked = My.MySettings.Default.額縁密着
        Me.CheckBox額縁密着.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "額縁密着", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox額縁密着.Location = New System.Drawing.Point(15, 162)
        Me.CheckBox額縁密着.Name = "CheckBox額縁密着"
        Me.CheckBox額縁密着.Size = New System.Drawing.Size(228, 25)
        Me.CheckBox額縁密着.TabIndex = 22
        Me.CheckBox額縁密着.Text = "額縁の比率を調整して窓に密着"
        Me.CheckBox額縁密着.UseVisualStyleBackColor = True
        '
        'CheckBox背景が前
        '
        Me.CheckBox背景が前.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox背景が前.AutoSize = True
        Me.CheckBox背景が前.Checked = My.MySettings.Default.背景が前
        Me.CheckBox背景が前.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "背景が前", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox背景が前.Location = New System.Drawing.Point(15, 198)
        Me.CheckBox背景が前.Name = "CheckBox背景が前"
        Me.CheckBox背景が前.Size = New System.Drawing.Size(228, 25)
        Me.CheckBox背景が前.TabIndex = 21
        Me.CheckBox背景が前.Text = "透過背景画像を手前に描画する"
        Me.CheckBox背景が前.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = My.MySettings.Default.窓色
        Me.Panel1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "窓色", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel1.Location = New System.Drawing.Point(95, 126)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(42, 24)
        Me.Panel1.TabIndex = 20
        '
        'CheckBox窓塗り
        '
        Me.CheckBox窓塗り.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox窓塗り.AutoSize = True
        Me.CheckBox窓塗り.Checked = My.MySettings.Default.窓塗り
        Me.CheckBox窓塗り.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "窓塗り", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox窓塗り.Location = New System.Drawing.Point(15, 126)
        Me.CheckBox窓塗り.Name = "CheckBox窓塗り"
        Me.CheckBox窓塗り.Size = New System.Drawing.Size(74, 25)
        Me.CheckBox窓塗り.TabIndex = 18
        Me.CheckBox窓塗り.Text = "窓塗り"
        Me.CheckBox窓塗り.UseVisualStyleBackColor = True
        '
        'N_height
        '
        Me.N_height.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "窓高", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.N_height.Location = New System.Drawing.Point(184, 87)
        Me.N_height.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.N_height.Name = "N_height"
        Me.N_height.Size = New System.Drawing.Size(56, 27)
        Me.N_height.TabIndex = 16
        Me.N_height.Value = My.MySettings.Default.窓高
        '
        'N_width
        '
        Me.N_width.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "窓幅", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.N_width.Location = New System.Drawing.Point(95, 86)
        Me.N_width.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.N_width.Name = "N_width"
        Me.N_width.Size = New System.Drawing.Size(56, 27)
        Me.N_width.TabIndex = 14
        Me.N_width.Value = My.MySettings.Default.窓幅
        '
        'N_y
        '
        Me.N_y.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "位置y", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.N_y.Location = New System.Drawing.Point(184, 48)
        Me.N_y.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.N_y.Name = "N_y"
        Me.N_y.Size = New System.Drawing.Size(56, 27)
        Me.N_y.TabIndex = 12
        Me.N_y.Value = My.MySettings.Default.位置y
        '
        'N_x
        '
        Me.N_x.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "位置x", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.N_x.Location = New System.Drawing.Point(95, 47)
        Me.N_x.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.N_x.Name = "N_x"
        Me.N_x.Size = New System.Drawing.Size(56, 27)
        Me.N_x.TabIndex = 10
        Me.N_x.Value = My.MySettings.Default.位置x
        '
        'Label背景サイズ
        '
        Me.Label背景サイズ.AutoSize = True
        Me.Label背景サイズ.Location = New System.Drawing.Point(16, 12)
        Me.Label背景サイズ.Name = "Label背景サイズ"
        Me.Label背景サイズ.Size = New System.Drawing.Size(86, 21)
        Me.Label背景サイズ.TabIndex = 23
        Me.Label背景サイズ.Text = "背景サイズ:"
        '
        'Form窓枠設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(262, 236)
        Me.Controls.Add(Me.Label背景サイズ)
        Me.Controls.Add(Me.CheckBox額縁密着)
        Me.Controls.Add(Me.CheckBox背景が前)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button窓色変更)
        Me.Controls.Add(Me.CheckBox窓塗り)
        Me.Controls.Add(Me.N_height)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.N_width)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.N_y)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.N_x)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("メイリオ", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form窓枠設定"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "窓枠設定"
        CType(Me.N_height, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_width, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_x, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents N_height As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents N_width As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents N_y As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents N_x As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox窓塗り As System.Windows.Forms.CheckBox
    Friend WithEvents Button窓色変更 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TimerOnKey As System.Windows.Forms.Timer
    Friend WithEvents CheckBox背景が前 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox額縁密着 As System.Windows.Forms.CheckBox
    Friend WithEvents Label背景サイズ As System.Windows.Forms.Label
End Class
