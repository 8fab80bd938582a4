<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Startup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Startup))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StartFix2 = New System.Windows.Forms.Button()
        Me.StartUpList = New System.Windows.Forms.DataGridView()
        Me.enable = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Recommend = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.iconImage = New System.Windows.Forms.DataGridViewImageColumn()
        Me.StartupName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DisEnable = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Info = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.exepath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.comp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.inRegistry = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExeName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.fullPath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Current = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.StartUpList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.StartFix2)
        Me.SplitContainer1.Panel1MinSize = 95
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.StartUpList)
        Me.SplitContainer1.Size = New System.Drawing.Size(492, 568)
        Me.SplitContainer1.SplitterDistance = 99
        Me.SplitContainer1.SplitterWidth = 1
        Me.SplitContainer1.TabIndex = 29
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.Location = New System.Drawing.Point(32, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(36, 41)
        Me.Panel1.TabIndex = 144
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.ForeColor = System.Drawing.Color.White
        Me.CheckBox2.Location = New System.Drawing.Point(74, 69)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(214, 25)
        Me.CheckBox2.TabIndex = 141
        Me.CheckBox2.Text = "自動起動設定を有効にします"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(74, 41)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(214, 25)
        Me.CheckBox1.TabIndex = 140
        Me.CheckBox1.Text = "自動起動設定を無効にします"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(486, 21)
        Me.Label1.TabIndex = 137
        Me.Label1.Text = "推奨設定を参照し、不要なプログラムのチェックを外し【適用】をクリック"
        '
        'StartFix2
        '
        Me.StartFix2.BackColor = System.Drawing.Color.Silver
        Me.StartFix2.BackgroundImage = CType(resources.GetObject("StartFix2.BackgroundImage"), System.Drawing.Image)
        Me.StartFix2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StartFix2.FlatAppearance.BorderSize = 0
        Me.StartFix2.Font = New System.Drawing.Font("メイリオ", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StartFix2.ForeColor = System.Drawing.Color.Black
        Me.StartFix2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.StartFix2.Location = New System.Drawing.Point(353, 61)
        Me.StartFix2.Margin = New System.Windows.Forms.Padding(0)
        Me.StartFix2.Name = "StartFix2"
        Me.StartFix2.Size = New System.Drawing.Size(125, 30)
        Me.StartFix2.TabIndex = 136
        Me.StartFix2.Text = "適用"
        Me.StartFix2.UseVisualStyleBackColor = False
        '
        'StartUpList
        '
        Me.StartUpList.AllowUserToAddRows = False
        Me.StartUpList.AllowUserToDeleteRows = False
        Me.StartUpList.AllowUserToOrderColumns = True
        Me.StartUpList.AllowUserToResizeRows = False
        Me.StartUpList.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.StartUpList.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.StartUpList.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.Font = New System.Drawing.Font("メイリオ", 7.8!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StartUpList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.StartUpList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StartUpList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.enable, Me.Recommend, Me.iconImage, Me.StartupName, Me.DisEnable, Me.Info, Me.exepath, Me.comp, Me.inRegistry, Me.ExeName, Me.fullPath, Me.Current})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("メイリオ", 7.8!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StartUpList.DefaultCellStyle = DataGridViewCellStyle2
        Me.StartUpList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StartUpList.Location = New System.Drawing.Point(0, 0)
        Me.StartUpList.Margin = New System.Windows.Forms.Padding(2)
        Me.StartUpList.Name = "StartUpList"
        Me.StartUpList.RowHeadersVisible = False
        Me.StartUpList.RowTemplate.Height = 24
        Me.StartUpList.Size = New System.Drawing.Size(492, 468)
        Me.StartUpList.TabIndex = 1
        '
        'enable
        '
        Me.enable.FillWeight = 30.0!
        Me.enable.HeaderText = "有効無効"
        Me.enable.MinimumWidth = 30
        Me.enable.Name = "enable"
        Me.enable.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.enable.Width = 72
        '
        'Recommend
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Red
        DataGridViewCellStyle3.NullValue = False
        Me.Recommend.DefaultCellStyle = DataGridViewCellStyle3
        Me.Recommend.FlatStyle = System.Windows.Forms.FlatStyle.Flat ' Mono's check box cells take no Popup style
        Me.Recommend.HeaderText = "推奨設定"
        Me.Recommend.MinimumWidth = 45
        Me.Recommend.Name = "Recommend"
        Me.Recommend.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Recommend.Width = 72
        '
        'iconImage
        '
        Me.iconImage.FillWeight = 10.0!
        Me.iconImage.HeaderText = ""
        Me.iconImage.Name = "iconImage"
        Me.iconImage.Width = 5
        '
        'StartupName
        '
        Me.StartupName.FillWeight = 20.0!
        Me.StartupName.HeaderText = "名称"
        Me.StartupName.Name = "StartupName"
        Me.StartupName.Width = 63
        '
        'DisEnable
        '
        Me.DisEnable.HeaderText = "無効にした場合"
        Me.DisEnable.Name = "DisEnable"
        Me.DisEnable.Width = 133
        '
        'Info
        '
        Me.Info.HeaderText = "情報"
        Me.Info.Name = "Info"
        Me.Info.Width = 63
        '
        'exepath
        '
        Me.exepath.FillWeight = 60.0!
        Me.exepath.HeaderText = "パス"
        Me.exepath.Name = "exepath"
        Me.exepath.Width = 63
        '
        'comp
        '
        Me.comp.HeaderText = "会社名"
        Me.comp.Name = "comp"
        Me.comp.Width = 77
        '
        'inRegistry
        '
        Me.inRegistry.HeaderText = "区分"
        Me.inRegistry.Name = "inRegistry"
        Me.inRegistry.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.inRegistry.Visible = False
        Me.inRegistry.Width = 63
        '
        'ExeName
        '
        Me.ExeName.HeaderText = "ExeName"
        Me.ExeName.Name = "ExeName"
        Me.ExeName.Visible = False
        Me.ExeName.Width = 105
        '
        'fullPath
        '
        Me.fullPath.HeaderText = "fullPath"
        Me.fullPath.Name = "fullPath"
        Me.fullPath.Visible = False
        Me.fullPath.Width = 93
        '
        'Current
        '
        Me.Current.HeaderText = "Current"
        Me.Current.Name = "Current"
        Me.Current.Visible = False
        Me.Current.Width = 75
        '
        'Form_Startup
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(492, 568)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("メイリオ", 7.8!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Form_Startup"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "スタートアップの制御"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.StartUpList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents StartUpList As System.Windows.Forms.DataGridView
    Friend WithEvents enable As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Recommend As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents iconImage As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents StartupName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DisEnable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Info As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents exepath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents comp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents inRegistry As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExeName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fullPath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Current As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents StartFix2 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
