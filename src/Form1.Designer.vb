<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Label件数 = New System.Windows.Forms.Label()
        Me.Button処理対象画像フォルダ選択 = New System.Windows.Forms.Button()
        Me.ListBox対象ファイル = New System.Windows.Forms.ListBox()
        Me.Label縮小率 = New System.Windows.Forms.Label()
        Me.Button設定 = New System.Windows.Forms.Button()
        Me.Button背景画像選択 = New System.Windows.Forms.Button()
        Me.画像ファイル作成 = New System.Windows.Forms.Button()
        Me.Label表示率 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.CheckBoxサブフォルダも = New System.Windows.Forms.CheckBox()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label件数)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBoxサブフォルダも)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button処理対象画像フォルダ選択)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListBox対象ファイル)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button設定)
        Me.SplitContainer1.Panel2.Controls.Add(Me.画像ファイル作成)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label縮小率)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button背景画像選択)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label表示率)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PictureBox1)
        Me.SplitContainer1.Size = New System.Drawing.Size(615, 377)
        Me.SplitContainer1.SplitterDistance = 206
        Me.SplitContainer1.TabIndex = 0
        '
        'Label件数
        '
        Me.Label件数.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label件数.AutoSize = True
        Me.Label件数.Location = New System.Drawing.Point(32, 323)
        Me.Label件数.Name = "Label件数"
        Me.Label件数.Size = New System.Drawing.Size(24, 21)
        Me.Label件数.TabIndex = 4
        Me.Label件数.Text = "件"
        '
        'Button処理対象画像フォルダ選択
        '
        Me.Button処理対象画像フォルダ選択.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button処理対象画像フォルダ選択.Location = New System.Drawing.Point(8, 4)
        Me.Button処理対象画像フォルダ選択.Name = "Button処理対象画像フォルダ選択"
        Me.Button処理対象画像フォルダ選択.Size = New System.Drawing.Size(188, 28)
        Me.Button処理対象画像フォルダ選択.TabIndex = 2
        Me.Button処理対象画像フォルダ選択.Text = "処理対象画像フォルダ選択"
        Me.Button処理対象画像フォルダ選択.UseVisualStyleBackColor = True
        '
        'ListBox対象ファイル
        '
        Me.ListBox対象ファイル.AllowDrop = True
        Me.ListBox対象ファイル.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox対象ファイル.FormattingEnabled = True
        Me.ListBox対象ファイル.IntegralHeight = False
        Me.ListBox対象ファイル.ItemHeight = 20
        Me.ListBox対象ファイル.Location = New System.Drawing.Point(8, 36)
        Me.ListBox対象ファイル.Name = "ListBox対象ファイル"
        Me.ListBox対象ファイル.Size = New System.Drawing.Size(188, 279)
        Me.ListBox対象ファイル.TabIndex = 0
        '
        'Label縮小率
        '
        Me.Label縮小率.AutoSize = True
        Me.Label縮小率.Location = New System.Drawing.Point(128, 8)
        Me.Label縮小率.Name = "Label縮小率"
        Me.Label縮小率.Size = New System.Drawing.Size(15, 21)
        Me.Label縮小率.TabIndex = 14
        Me.Label縮小率.Text = " "
        '
        'Button設定
        '
        Me.Button設定.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button設定.Location = New System.Drawing.Point(338, 4)
        Me.Button設定.Name = "Button設定"
        Me.Button設定.Size = New System.Drawing.Size(57, 28)
        Me.Button設定.TabIndex = 13
        Me.Button設定.Text = "設定"
        Me.Button設定.UseVisualStyleBackColor = True
        '
        'Button背景画像選択
        '
        Me.Button背景画像選択.Location = New System.Drawing.Point(8, 4)
        Me.Button背景画像選択.Name = "Button背景画像選択"
        Me.Button背景画像選択.Size = New System.Drawing.Size(112, 28)
        Me.Button背景画像選択.TabIndex = 1
        Me.Button背景画像選択.Text = "背景画像選択"
        Me.Button背景画像選択.UseVisualStyleBackColor = True
        '
        '画像ファイル作成
        '
        Me.画像ファイル作成.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.画像ファイル作成.Location = New System.Drawing.Point(250, 342)
        Me.画像ファイル作成.Name = "画像ファイル作成"
        Me.画像ファイル作成.Size = New System.Drawing.Size(136, 28)
        Me.画像ファイル作成.TabIndex = 12
        Me.画像ファイル作成.Text = "画像ファイル作成"
        Me.画像ファイル作成.UseVisualStyleBackColor = True
        '
        'Label表示率
        '
        Me.Label表示率.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label表示率.AutoSize = True
        Me.Label表示率.Location = New System.Drawing.Point(16, 350)
        Me.Label表示率.Name = "Label表示率"
        Me.Label表示率.Size = New System.Drawing.Size(52, 21)
        Me.Label表示率.TabIndex = 11
        Me.Label表示率.Text = "表示率"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 36)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(386, 302)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'CheckBoxサブフォルダも
        '
        Me.CheckBoxサブフォルダも.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxサブフォルダも.AutoSize = True
        Me.CheckBoxサブフォルダも.Checked = My.MySettings.Default.サブフォルダも
        Me.CheckBoxサブフォルダも.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "サブフォルダも", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxサブフォルダも.Location = New System.Drawing.Point(16, 350)
        Me.CheckBoxサブフォルダも.Name = "CheckBoxサブフォルダも"
        Me.CheckBoxサブフォルダも.Size = New System.Drawing.Size(172, 25)
        Me.CheckBoxサブフォルダも.TabIndex = 3
        Me.CheckBoxサブフォルダも.TabStop = False
        Me.CheckBoxサブフォルダも.Text = "サブフォルダもリスト"
        Me.CheckBoxサブフォルダも.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(615, 377)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("メイリオ", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(513, 298)
        Me.Name = "Form1"
        Me.Text = "額縁合成"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents CheckBoxサブフォルダも As System.Windows.Forms.CheckBox
    Friend WithEvents Button処理対象画像フォルダ選択 As System.Windows.Forms.Button
    Friend WithEvents ListBox対象ファイル As System.Windows.Forms.ListBox
    Friend WithEvents Button背景画像選択 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents 画像ファイル作成 As System.Windows.Forms.Button
    Friend WithEvents Label表示率 As System.Windows.Forms.Label
    Friend WithEvents Label件数 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Button設定 As System.Windows.Forms.Button
    Friend WithEvents Label縮小率 As System.Windows.Forms.Label

End Class
