<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WarningForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WarningForm))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.PathName = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.PanelParent = New System.Windows.Forms.Panel
        Me.domain = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.PanelClose = New System.Windows.Forms.Panel
        Me.PanelTitle = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PanelParent.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelTitle.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Location = New System.Drawing.Point(0, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(484, 45)
        Me.Panel1.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(51, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(413, 31)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "ウイルス配布サイトにアクセスしています"
        '
        'Panel6
        '
        Me.Panel6.BackgroundImage = My.Resources.Resources.ヘッダアイコン4242
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel6.Location = New System.Drawing.Point(1, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(44, 44)
        Me.Panel6.TabIndex = 5
        '
        'PathName
        '
        Me.PathName.AutoSize = True
        Me.PathName.BackColor = System.Drawing.Color.White
        Me.PathName.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PathName.ForeColor = System.Drawing.Color.Red
        Me.PathName.Location = New System.Drawing.Point(14, 53)
        Me.PathName.Name = "PathName"
        Me.PathName.Size = New System.Drawing.Size(85, 23)
        Me.PathName.TabIndex = 16
        Me.PathName.Text = "ブラウザ名"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(13, 77)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(416, 140)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "が下記のウイルス配布サイトにアクセスしたのを検知しました。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "このWe" & _
            "bサイトからソフトウエアをダウンロードするのは危険です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "インストール時にスパイウエアを潜り込ませてきますので" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "上級者の方でも細心の注意が必要に" & _
            "なります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "初心者の方は速やかに退避してください。"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.Panel7)
        Me.Panel4.Location = New System.Drawing.Point(238, 220)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(245, 40)
        Me.Panel4.TabIndex = 19
        Me.Panel4.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(36, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(162, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "対象ソフトをアンインストール"
        '
        'Panel7
        '
        Me.Panel7.BackgroundImage = My.Resources.Resources.アンインストール3333
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel7.Location = New System.Drawing.Point(3, 5)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(34, 32)
        Me.Panel7.TabIndex = 7
        '
        'PanelParent
        '
        Me.PanelParent.Controls.Add(Me.domain)
        Me.PanelParent.Controls.Add(Me.Panel1)
        Me.PanelParent.Controls.Add(Me.Panel4)
        Me.PanelParent.Controls.Add(Me.Label9)
        Me.PanelParent.Controls.Add(Me.PathName)
        Me.PanelParent.Controls.Add(Me.Panel3)
        Me.PanelParent.Location = New System.Drawing.Point(0, 50)
        Me.PanelParent.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelParent.Name = "PanelParent"
        Me.PanelParent.Size = New System.Drawing.Size(485, 261)
        Me.PanelParent.TabIndex = 155
        '
        'domain
        '
        Me.domain.AutoSize = True
        Me.domain.BackColor = System.Drawing.Color.White
        Me.domain.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.domain.ForeColor = System.Drawing.Color.Red
        Me.domain.Location = New System.Drawing.Point(18, 105)
        Me.domain.Name = "domain"
        Me.domain.Size = New System.Drawing.Size(0, 23)
        Me.domain.TabIndex = 20
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Controls.Add(Me.Panel12)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Panel11)
        Me.Panel3.Location = New System.Drawing.Point(1, 220)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(483, 40)
        Me.Panel3.TabIndex = 13
        '
        'Panel12
        '
        Me.Panel12.BackgroundImage = My.Resources.Resources.実行ボタン3333
        Me.Panel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel12.Location = New System.Drawing.Point(445, 5)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(34, 32)
        Me.Panel12.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(36, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 17)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "監視設定の変更"
        '
        'Panel11
        '
        Me.Panel11.BackgroundImage = My.Resources.Resources.カスタムボタン3333
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel11.Location = New System.Drawing.Point(3, 5)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(34, 32)
        Me.Panel11.TabIndex = 7
        '
        'PanelClose
        '
        Me.PanelClose.BackgroundImage = My.Resources.Resources.小さいバツボタン
        Me.PanelClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PanelClose.Location = New System.Drawing.Point(457, 8)
        Me.PanelClose.Name = "PanelClose"
        Me.PanelClose.Size = New System.Drawing.Size(21, 21)
        Me.PanelClose.TabIndex = 154
        '
        'PanelTitle
        '
        Me.PanelTitle.BackgroundImage = My.Resources.Resources._488ボタンなし
        Me.PanelTitle.Controls.Add(Me.PanelClose)
        Me.PanelTitle.Location = New System.Drawing.Point(0, 0)
        Me.PanelTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelTitle.Name = "PanelTitle"
        Me.PanelTitle.Size = New System.Drawing.Size(488, 50)
        Me.PanelTitle.TabIndex = 153
        '
        'WarningForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(482, 310)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelParent)
        Me.Controls.Add(Me.PanelTitle)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WarningForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.PanelParent.ResumeLayout(False)
        Me.PanelParent.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.PanelTitle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents PathName As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents PanelParent As System.Windows.Forms.Panel
    Friend WithEvents PanelClose As System.Windows.Forms.Panel
    Friend WithEvents PanelTitle As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents domain As System.Windows.Forms.Label
End Class
