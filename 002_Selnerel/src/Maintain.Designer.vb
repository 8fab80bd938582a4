<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Maintain
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Picture = New System.Windows.Forms.PictureBox()
        Me.Repair = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.OSList = New System.Windows.Forms.ComboBox()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(84, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "SELNEREL-TUNE メンテナンス"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(84, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "ファイル修復：プログラムのファイルを入れ直します"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(84, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "アンインストール：プログラムを削除します"
        '
        'Picture
        '
        Me.Picture.Location = New System.Drawing.Point(12, 12)
        Me.Picture.Name = "Picture"
        Me.Picture.Size = New System.Drawing.Size(64, 64)
        '
        'Repair
        '
        Me.Repair.Location = New System.Drawing.Point(12, 112)
        Me.Repair.Name = "Repair"
        Me.Repair.Size = New System.Drawing.Size(120, 30)
        Me.Repair.Text = "修復"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(140, 112)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 30)
        Me.Button2.Text = "ファイル修復"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(268, 112)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 30)
        Me.Button3.Text = "アンインストール"
        '
        'OSList
        '
        Me.OSList.Location = New System.Drawing.Point(12, 152)
        Me.OSList.Name = "OSList"
        Me.OSList.Size = New System.Drawing.Size(120, 20)
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(140, 152)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(248, 20)
        '
        'Maintain
        '
        Me.ClientSize = New System.Drawing.Size(400, 184)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Picture)
        Me.Controls.Add(Me.Repair)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.OSList)
        Me.Controls.Add(Me.ProgressBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Maintain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "メンテナンス"
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Picture As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents OSList As System.Windows.Forms.ComboBox
End Class
