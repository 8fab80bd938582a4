<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Custom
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Custom))
        Me.CheckAdobe = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CheckReg = New System.Windows.Forms.CheckBox()
        Me.CheckiTune = New System.Windows.Forms.CheckBox()
        Me.CheckQuick = New System.Windows.Forms.CheckBox()
        Me.CheckReal = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Submit = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckWMP = New System.Windows.Forms.CheckBox()
        Me.CheckWinUpdate = New System.Windows.Forms.CheckBox()
        Me.CheckJava = New System.Windows.Forms.CheckBox()
        Me.CheckAdobeReader = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CheckAdobeFlash = New System.Windows.Forms.CheckBox()
        Me.CheckOffice = New System.Windows.Forms.CheckBox()
        Me.AdobePanel = New System.Windows.Forms.Panel()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.CheckTune = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CheckMnt = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DefTune = New System.Windows.Forms.CheckBox()
        Me.DefReg = New System.Windows.Forms.CheckBox()
        Me.DefiTune = New System.Windows.Forms.CheckBox()
        Me.DefQuick = New System.Windows.Forms.CheckBox()
        Me.DefReal = New System.Windows.Forms.CheckBox()
        Me.DefWMP = New System.Windows.Forms.CheckBox()
        Me.DefWinUpdate = New System.Windows.Forms.CheckBox()
        Me.DefAdobeReader = New System.Windows.Forms.CheckBox()
        Me.DefAdobeFlash = New System.Windows.Forms.CheckBox()
        Me.DefJava = New System.Windows.Forms.CheckBox()
        Me.DefOffice = New System.Windows.Forms.CheckBox()
        Me.DefAdobe = New System.Windows.Forms.CheckBox()
        Me.DefMnt = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.AdobePanel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckAdobe
        '
        Me.CheckAdobe.AutoSize = True
        Me.CheckAdobe.Checked = True
        Me.CheckAdobe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckAdobe.Location = New System.Drawing.Point(58, 476)
        Me.CheckAdobe.Name = "CheckAdobe"
        Me.CheckAdobe.Size = New System.Drawing.Size(15, 14)
        Me.CheckAdobe.TabIndex = 191
        Me.CheckAdobe.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(91, 241)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(212, 18)
        Me.Label9.TabIndex = 166
        Me.Label9.Text = "安定動作を阻害するファイルのクリア"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(91, 289)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(190, 18)
        Me.Label7.TabIndex = 168
        Me.Label7.Text = "QuickTimeの常駐サービスの停止"
        '
        'CheckReg
        '
        Me.CheckReg.AutoSize = True
        Me.CheckReg.Checked = True
        Me.CheckReg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckReg.Location = New System.Drawing.Point(58, 244)
        Me.CheckReg.Name = "CheckReg"
        Me.CheckReg.Size = New System.Drawing.Size(15, 14)
        Me.CheckReg.TabIndex = 169
        Me.CheckReg.UseVisualStyleBackColor = True
        '
        'CheckiTune
        '
        Me.CheckiTune.AutoSize = True
        Me.CheckiTune.Checked = True
        Me.CheckiTune.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckiTune.Location = New System.Drawing.Point(58, 268)
        Me.CheckiTune.Name = "CheckiTune"
        Me.CheckiTune.Size = New System.Drawing.Size(15, 14)
        Me.CheckiTune.TabIndex = 170
        Me.CheckiTune.UseVisualStyleBackColor = True
        '
        'CheckQuick
        '
        Me.CheckQuick.AutoSize = True
        Me.CheckQuick.Checked = True
        Me.CheckQuick.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckQuick.Location = New System.Drawing.Point(58, 292)
        Me.CheckQuick.Name = "CheckQuick"
        Me.CheckQuick.Size = New System.Drawing.Size(15, 14)
        Me.CheckQuick.TabIndex = 171
        Me.CheckQuick.UseVisualStyleBackColor = True
        '
        'CheckReal
        '
        Me.CheckReal.AutoSize = True
        Me.CheckReal.Checked = True
        Me.CheckReal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckReal.Location = New System.Drawing.Point(58, 315)
        Me.CheckReal.Name = "CheckReal"
        Me.CheckReal.Size = New System.Drawing.Size(15, 14)
        Me.CheckReal.TabIndex = 172
        Me.CheckReal.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(91, 312)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(189, 18)
        Me.Label13.TabIndex = 173
        Me.Label13.Text = "RealPlayerの常駐サービスの停止"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(-2, 158)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(450, 16)
        Me.Label12.TabIndex = 174
        Me.Label12.Text = "――――――――――――――――――――――――――"
        '
        'Submit
        '
        Me.Submit.BackColor = System.Drawing.Color.Silver
        Me.Submit.BackgroundImage = CType(resources.GetObject("Submit.BackgroundImage"), System.Drawing.Image)
        Me.Submit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Submit.FlatAppearance.BorderSize = 0
        Me.Submit.Font = New System.Drawing.Font("メイリオ", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Submit.ForeColor = System.Drawing.Color.Black
        Me.Submit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Submit.Location = New System.Drawing.Point(21, 524)
        Me.Submit.Margin = New System.Windows.Forms.Padding(0)
        Me.Submit.Name = "Submit"
        Me.Submit.Size = New System.Drawing.Size(456, 42)
        Me.Submit.TabIndex = 177
        Me.Submit.Text = "上記の構成でカスタム・チューニングを実行する"
        Me.Submit.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(91, 335)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(226, 18)
        Me.Label4.TabIndex = 178
        Me.Label4.Text = "WindowsMediaPlayer常駐サービス停止"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(91, 358)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(142, 18)
        Me.Label3.TabIndex = 179
        Me.Label3.Text = "Windows Updateの停止"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(91, 427)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 18)
        Me.Label2.TabIndex = 180
        Me.Label2.Text = "Javaの自動更新停止"
        '
        'CheckWMP
        '
        Me.CheckWMP.AutoSize = True
        Me.CheckWMP.Checked = True
        Me.CheckWMP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckWMP.Location = New System.Drawing.Point(58, 338)
        Me.CheckWMP.Name = "CheckWMP"
        Me.CheckWMP.Size = New System.Drawing.Size(15, 14)
        Me.CheckWMP.TabIndex = 181
        Me.CheckWMP.UseVisualStyleBackColor = True
        '
        'CheckWinUpdate
        '
        Me.CheckWinUpdate.AutoSize = True
        Me.CheckWinUpdate.Checked = True
        Me.CheckWinUpdate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckWinUpdate.Location = New System.Drawing.Point(58, 361)
        Me.CheckWinUpdate.Name = "CheckWinUpdate"
        Me.CheckWinUpdate.Size = New System.Drawing.Size(15, 14)
        Me.CheckWinUpdate.TabIndex = 182
        Me.CheckWinUpdate.UseVisualStyleBackColor = True
        '
        'CheckJava
        '
        Me.CheckJava.AutoSize = True
        Me.CheckJava.Checked = True
        Me.CheckJava.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckJava.Location = New System.Drawing.Point(58, 430)
        Me.CheckJava.Name = "CheckJava"
        Me.CheckJava.Size = New System.Drawing.Size(15, 14)
        Me.CheckJava.TabIndex = 183
        Me.CheckJava.UseVisualStyleBackColor = True
        '
        'CheckAdobeReader
        '
        Me.CheckAdobeReader.AutoSize = True
        Me.CheckAdobeReader.Checked = True
        Me.CheckAdobeReader.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckAdobeReader.Location = New System.Drawing.Point(58, 384)
        Me.CheckAdobeReader.Name = "CheckAdobeReader"
        Me.CheckAdobeReader.Size = New System.Drawing.Size(15, 14)
        Me.CheckAdobeReader.TabIndex = 184
        Me.CheckAdobeReader.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(91, 381)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 18)
        Me.Label1.TabIndex = 185
        Me.Label1.Text = "Adobe Readerの自動更新停止"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(91, 404)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(202, 18)
        Me.Label15.TabIndex = 186
        Me.Label15.Text = "Adobe Flash Playerの自動更新停止"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(91, 450)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(134, 18)
        Me.Label14.TabIndex = 187
        Me.Label14.Text = "Microsoft Officeの修復"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(91, 473)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 18)
        Me.Label6.TabIndex = 188
        Me.Label6.Text = "Adobe製ソフトの修復"
        '
        'CheckAdobeFlash
        '
        Me.CheckAdobeFlash.AutoSize = True
        Me.CheckAdobeFlash.Checked = True
        Me.CheckAdobeFlash.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckAdobeFlash.Location = New System.Drawing.Point(58, 407)
        Me.CheckAdobeFlash.Name = "CheckAdobeFlash"
        Me.CheckAdobeFlash.Size = New System.Drawing.Size(15, 14)
        Me.CheckAdobeFlash.TabIndex = 189
        Me.CheckAdobeFlash.UseVisualStyleBackColor = True
        '
        'CheckOffice
        '
        Me.CheckOffice.AutoSize = True
        Me.CheckOffice.Checked = True
        Me.CheckOffice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckOffice.Location = New System.Drawing.Point(58, 453)
        Me.CheckOffice.Name = "CheckOffice"
        Me.CheckOffice.Size = New System.Drawing.Size(15, 14)
        Me.CheckOffice.TabIndex = 190
        Me.CheckOffice.UseVisualStyleBackColor = True
        '
        'AdobePanel
        '
        Me.AdobePanel.BackgroundImage = CType(resources.GetObject("AdobePanel.BackgroundImage"), System.Drawing.Image)
        Me.AdobePanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.AdobePanel.Controls.Add(Me.Button9)
        Me.AdobePanel.Location = New System.Drawing.Point(0, 0)
        Me.AdobePanel.Margin = New System.Windows.Forms.Padding(5, 3, 5, 3)
        Me.AdobePanel.Name = "AdobePanel"
        Me.AdobePanel.Size = New System.Drawing.Size(105, 164)
        Me.AdobePanel.TabIndex = 224
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Black
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Location = New System.Drawing.Point(1, 285)
        Me.Button9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(617, 46)
        Me.Button9.TabIndex = 71
        Me.Button9.Text = "システムの状態を復元する"
        Me.Button9.UseVisualStyleBackColor = False
        Me.Button9.Visible = False
        '
        'CheckTune
        '
        Me.CheckTune.AutoSize = True
        Me.CheckTune.Checked = True
        Me.CheckTune.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckTune.Location = New System.Drawing.Point(58, 221)
        Me.CheckTune.Name = "CheckTune"
        Me.CheckTune.Size = New System.Drawing.Size(15, 14)
        Me.CheckTune.TabIndex = 1
        Me.CheckTune.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(91, 218)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(168, 18)
        Me.Label10.TabIndex = 228
        Me.Label10.Text = "Windowsの動作設定の最適化"
        '
        'CheckMnt
        '
        Me.CheckMnt.AutoSize = True
        Me.CheckMnt.Checked = True
        Me.CheckMnt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckMnt.Location = New System.Drawing.Point(58, 499)
        Me.CheckMnt.Name = "CheckMnt"
        Me.CheckMnt.Size = New System.Drawing.Size(15, 14)
        Me.CheckMnt.TabIndex = 231
        Me.CheckMnt.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(91, 496)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(188, 18)
        Me.Label11.TabIndex = 230
        Me.Label11.Text = "ワンクリックメンテナンスの実施"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(91, 264)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(244, 18)
        Me.Label5.TabIndex = 232
        Me.Label5.Text = "Apple製デバイスの自動検出サービスの停止"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(113, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(212, 18)
        Me.Label8.TabIndex = 263
        Me.Label8.Text = "カスタム・チューニングの設定と実行"
        '
        'DefTune
        '
        Me.DefTune.AutoSize = True
        Me.DefTune.Enabled = False
        Me.DefTune.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.DefTune.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.DefTune.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.DefTune.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.DefTune.ForeColor = System.Drawing.Color.Red
        Me.DefTune.Location = New System.Drawing.Point(26, 221)
        Me.DefTune.Name = "DefTune"
        Me.DefTune.Size = New System.Drawing.Size(15, 14)
        Me.DefTune.TabIndex = 267
        Me.DefTune.UseVisualStyleBackColor = False
        '
        'DefReg
        '
        Me.DefReg.AutoSize = True
        Me.DefReg.Enabled = False
        Me.DefReg.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.DefReg.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.DefReg.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.DefReg.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.DefReg.ForeColor = System.Drawing.Color.Red
        Me.DefReg.Location = New System.Drawing.Point(26, 244)
        Me.DefReg.Name = "DefReg"
        Me.DefReg.Size = New System.Drawing.Size(15, 14)
        Me.DefReg.TabIndex = 268
        Me.DefReg.UseVisualStyleBackColor = False
        '
        'DefiTune
        '
        Me.DefiTune.AutoSize = True
        Me.DefiTune.Enabled = False
        Me.DefiTune.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.DefiTune.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.DefiTune.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.DefiTune.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.DefiTune.ForeColor = System.Drawing.Color.Red
        Me.DefiTune.Location = New System.Drawing.Point(26, 268)
        Me.DefiTune.Name = "DefiTune"
        Me.DefiTune.Size = New System.Drawing.Size(15, 14)
        Me.DefiTune.TabIndex = 269
        Me.DefiTune.UseVisualStyleBackColor = False
        '
        'DefQuick
        '
        Me.DefQuick.AutoSize = True
        Me.DefQuick.Enabled = False
        Me.DefQuick.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.DefQuick.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.DefQuick.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.DefQuick.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.DefQuick.ForeColor = System.Drawing.Color.Red
        Me.DefQuick.Location = New System.Drawing.Point(26, 292)
        Me.DefQuick.Name = "DefQuick"
        Me.DefQuick.Size = New System.Drawing.Size(15, 14)
        Me.DefQuick.TabIndex = 270
        Me.DefQuick.UseVisualStyleBackColor = False
        '
        'DefReal
        '
        Me.DefReal.AutoSize = True
        Me.DefReal.Enabled = False
        Me.DefReal.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.DefReal.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.DefReal.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.DefReal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.DefReal.ForeColor = System.Drawing.Color.Red
        Me.DefReal.Location = New System.Drawing.Point(26, 315)
        Me.DefReal.Name = "DefReal"
        Me.DefReal.Size = New System.Drawing.Size(15, 14)
        Me.DefReal.TabIndex = 271
        Me.DefReal.UseVisualStyleBackColor = False
        '
        'DefWMP
        '
        Me.DefWMP.AutoSize = True
        Me.DefWMP.Enabled = False
        Me.DefWMP.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.DefWMP.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.DefWMP.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.DefWMP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.DefWMP.ForeColor = System.Drawing.Color.Red
        Me.DefWMP.Location = New System.Drawing.Point(26, 338)
        Me.DefWMP.Name = "DefWMP"
        Me.DefWMP.Size = New System.Drawing.Size(15, 14)
        Me.DefWMP.TabIndex = 272
        Me.DefWMP.UseVisualStyleBackColor = False
        '
        'DefWinUpdate
        '
        Me.DefWinUpdate.AutoSize = True
        Me.DefWinUpdate.Enabled = False
        Me.DefWinUpdate.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.DefWinUpdate.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.DefWinUpdate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.DefWinUpdate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.DefWinUpdate.ForeColor = System.Drawing.Color.Red
        Me.DefWinUpdate.Location = New System.Drawing.Point(26, 361)
        Me.DefWinUpdate.Name = "DefWinUpdate"
        Me.DefWinUpdate.Size = New System.Drawing.Size(15, 14)
        Me.DefWinUpdate.TabIndex = 273
        Me.DefWinUpdate.UseVisualStyleBackColor = False
        '
        'DefAdobeReader
        '
        Me.DefAdobeReader.AutoSize = True
        Me.DefAdobeReader.Enabled = False
        Me.DefAdobeReader.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.DefAdobeReader.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.DefAdobeReader.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.DefAdobeReader.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.DefAdobeReader.ForeColor = System.Drawing.Color.Red
        Me.DefAdobeReader.Location = New System.Drawing.Point(26, 384)
        Me.DefAdobeReader.Name = "DefAdobeReader"
        Me.DefAdobeReader.Size = New System.Drawing.Size(15, 14)
        Me.DefAdobeReader.TabIndex = 274
        Me.DefAdobeReader.UseVisualStyleBackColor = False
        '
        'DefAdobeFlash
        '
        Me.DefAdobeFlash.AutoSize = True
        Me.DefAdobeFlash.Enabled = False
        Me.DefAdobeFlash.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.DefAdobeFlash.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.DefAdobeFlash.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.DefAdobeFlash.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.DefAdobeFlash.ForeColor = System.Drawing.Color.Red
        Me.DefAdobeFlash.Location = New System.Drawing.Point(26, 407)
        Me.DefAdobeFlash.Name = "DefAdobeFlash"
        Me.DefAdobeFlash.Size = New System.Drawing.Size(15, 14)
        Me.DefAdobeFlash.TabIndex = 275
        Me.DefAdobeFlash.UseVisualStyleBackColor = False
        '
        'DefJava
        '
        Me.DefJava.AutoSize = True
        Me.DefJava.Enabled = False
        Me.DefJava.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.DefJava.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.DefJava.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.DefJava.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.DefJava.ForeColor = System.Drawing.Color.Red
        Me.DefJava.Location = New System.Drawing.Point(26, 430)
        Me.DefJava.Name = "DefJava"
        Me.DefJava.Size = New System.Drawing.Size(15, 14)
        Me.DefJava.TabIndex = 276
        Me.DefJava.UseVisualStyleBackColor = False
        '
        'DefOffice
        '
        Me.DefOffice.AutoSize = True
        Me.DefOffice.Enabled = False
        Me.DefOffice.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.DefOffice.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.DefOffice.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.DefOffice.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.DefOffice.ForeColor = System.Drawing.Color.Red
        Me.DefOffice.Location = New System.Drawing.Point(26, 453)
        Me.DefOffice.Name = "DefOffice"
        Me.DefOffice.Size = New System.Drawing.Size(15, 14)
        Me.DefOffice.TabIndex = 277
        Me.DefOffice.UseVisualStyleBackColor = False
        '
        'DefAdobe
        '
        Me.DefAdobe.AutoSize = True
        Me.DefAdobe.Enabled = False
        Me.DefAdobe.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.DefAdobe.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.DefAdobe.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.DefAdobe.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.DefAdobe.ForeColor = System.Drawing.Color.Red
        Me.DefAdobe.Location = New System.Drawing.Point(26, 476)
        Me.DefAdobe.Name = "DefAdobe"
        Me.DefAdobe.Size = New System.Drawing.Size(15, 14)
        Me.DefAdobe.TabIndex = 278
        Me.DefAdobe.UseVisualStyleBackColor = False
        '
        'DefMnt
        '
        Me.DefMnt.AutoSize = True
        Me.DefMnt.Enabled = False
        Me.DefMnt.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.DefMnt.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.DefMnt.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.DefMnt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.DefMnt.ForeColor = System.Drawing.Color.Red
        Me.DefMnt.Location = New System.Drawing.Point(26, 500)
        Me.DefMnt.Name = "DefMnt"
        Me.DefMnt.Size = New System.Drawing.Size(15, 14)
        Me.DefMnt.TabIndex = 279
        Me.DefMnt.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("メイリオ", 7.0!)
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(8, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(17, 30)
        Me.Label18.TabIndex = 280
        Me.Label18.Text = "初" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "期"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("メイリオ", 7.0!)
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(7, 9)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(17, 30)
        Me.Label19.TabIndex = 281
        Me.Label19.Text = "現" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "在"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 170)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(32, 350)
        Me.GroupBox1.TabIndex = 282
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Location = New System.Drawing.Point(48, 170)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(32, 350)
        Me.GroupBox2.TabIndex = 283
        Me.GroupBox2.TabStop = False
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(0, 533)
        Me.ProgressBar.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(494, 40)
        Me.ProgressBar.TabIndex = 284
        Me.ProgressBar.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(113, 39)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(236, 54)
        Me.Label16.TabIndex = 285
        Me.Label16.Text = "この機能を使うと" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ユーザーの希望する任意の構成で" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
    "チューニングを実行することができます。"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(113, 118)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(200, 36)
        Me.Label17.TabIndex = 286
        Me.Label17.Text = "実施する項目が多いほど" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "安定・高速化効果が高くなります。"
        '
        'Form_Custom
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(494, 573)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.DefMnt)
        Me.Controls.Add(Me.DefAdobe)
        Me.Controls.Add(Me.DefOffice)
        Me.Controls.Add(Me.DefJava)
        Me.Controls.Add(Me.DefAdobeFlash)
        Me.Controls.Add(Me.DefAdobeReader)
        Me.Controls.Add(Me.DefWinUpdate)
        Me.Controls.Add(Me.DefWMP)
        Me.Controls.Add(Me.DefReal)
        Me.Controls.Add(Me.DefQuick)
        Me.Controls.Add(Me.DefiTune)
        Me.Controls.Add(Me.DefReg)
        Me.Controls.Add(Me.DefTune)
        Me.Controls.Add(Me.AdobePanel)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CheckMnt)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.CheckTune)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.CheckAdobe)
        Me.Controls.Add(Me.CheckOffice)
        Me.Controls.Add(Me.CheckAdobeFlash)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CheckAdobeReader)
        Me.Controls.Add(Me.CheckJava)
        Me.Controls.Add(Me.CheckWinUpdate)
        Me.Controls.Add(Me.CheckWMP)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Submit)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.CheckReal)
        Me.Controls.Add(Me.CheckQuick)
        Me.Controls.Add(Me.CheckiTune)
        Me.Controls.Add(Me.CheckReg)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ProgressBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Custom"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "チューニングのカスタマイズ"
        Me.AdobePanel.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckAdobe As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckReg As System.Windows.Forms.CheckBox
    Friend WithEvents CheckiTune As System.Windows.Forms.CheckBox
    Friend WithEvents CheckQuick As System.Windows.Forms.CheckBox
    Friend WithEvents CheckReal As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Submit As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckWMP As System.Windows.Forms.CheckBox
    Friend WithEvents CheckWinUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents CheckJava As System.Windows.Forms.CheckBox
    Friend WithEvents CheckAdobeReader As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CheckAdobeFlash As System.Windows.Forms.CheckBox
    Friend WithEvents CheckOffice As System.Windows.Forms.CheckBox
    Friend WithEvents AdobePanel As System.Windows.Forms.Panel
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents CheckTune As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckMnt As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DefTune As System.Windows.Forms.CheckBox
    Friend WithEvents DefReg As System.Windows.Forms.CheckBox
    Friend WithEvents DefiTune As System.Windows.Forms.CheckBox
    Friend WithEvents DefQuick As System.Windows.Forms.CheckBox
    Friend WithEvents DefReal As System.Windows.Forms.CheckBox
    Friend WithEvents DefWMP As System.Windows.Forms.CheckBox
    Friend WithEvents DefWinUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents DefAdobeReader As System.Windows.Forms.CheckBox
    Friend WithEvents DefAdobeFlash As System.Windows.Forms.CheckBox
    Friend WithEvents DefJava As System.Windows.Forms.CheckBox
    Friend WithEvents DefOffice As System.Windows.Forms.CheckBox
    Friend WithEvents DefAdobe As System.Windows.Forms.CheckBox
    Friend WithEvents DefMnt As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
