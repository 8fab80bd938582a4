Partial Class Install
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Install))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.IDBox = New System.Windows.Forms.TextBox()
        Me.PassBox = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.backPath = New System.Windows.Forms.Button()
        Me.Path = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Mail = New System.Windows.Forms.TextBox()
        Me.next1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.IDBox2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LicenseKey = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cancel = New System.Windows.Forms.Button()
        Me.TabPageB = New System.Windows.Forms.TabPage()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.nextB = New System.Windows.Forms.Button()
        Me.backB = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioCoupon = New System.Windows.Forms.RadioButton()
        Me.RadioBB = New System.Windows.Forms.RadioButton()
        Me.RadioBA = New System.Windows.Forms.RadioButton()
        Me.TabPageBA = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.nextBA = New System.Windows.Forms.Button()
        Me.backBA = New System.Windows.Forms.Button()
        Me.TabPageBB = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.nextBB = New System.Windows.Forms.Button()
        Me.backBB = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPageMail = New System.Windows.Forms.TabPage()
        Me.ParentID = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.FName = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TelNum3 = New System.Windows.Forms.TextBox()
        Me.TelNum2 = New System.Windows.Forms.TextBox()
        Me.CName = New System.Windows.Forms.TextBox()
        Me.TelNum1 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.MailConfirm = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.backMail = New System.Windows.Forms.Button()
        Me.nextMail = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabPagePath = New System.Windows.Forms.TabPage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.nextPath = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabPagePC = New System.Windows.Forms.TabPage()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Desc = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.nextPC = New System.Windows.Forms.Button()
        Me.backPC = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabPageInstall = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.IFName = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.ComName = New System.Windows.Forms.Label()
        Me.lbComName = New System.Windows.Forms.Label()
        Me.Tel = New System.Windows.Forms.Label()
        Me.lbTel = New System.Windows.Forms.Label()
        Me.lbUserID = New System.Windows.Forms.Label()
        Me.Description = New System.Windows.Forms.Label()
        Me.UserID = New System.Windows.Forms.Label()
        Me.lbInstPath = New System.Windows.Forms.Label()
        Me.License = New System.Windows.Forms.Label()
        Me.lbMailAddress = New System.Windows.Forms.Label()
        Me.MailAddress = New System.Windows.Forms.Label()
        Me.lbLicense = New System.Windows.Forms.Label()
        Me.InstPath = New System.Windows.Forms.Label()
        Me.lbDescription = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.backInstall = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.StartInstall = New System.Windows.Forms.Button()
        Me.TabPageAA = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.MailBox = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.nextAA = New System.Windows.Forms.Button()
        Me.backAA = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.RadioB = New System.Windows.Forms.RadioButton()
        Me.RadioA = New System.Windows.Forms.RadioButton()
        Me.back2 = New System.Windows.Forms.Button()
        Me.next2 = New System.Windows.Forms.Button()
        Me.TabPageA = New System.Windows.Forms.TabPage()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.RadioAB = New System.Windows.Forms.RadioButton()
        Me.RadioAA = New System.Windows.Forms.RadioButton()
        Me.backA = New System.Windows.Forms.Button()
        Me.nextA = New System.Windows.Forms.Button()
        Me.TabPageAB = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TrialPass = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TrialID = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.nextAB = New System.Windows.Forms.Button()
        Me.backAB = New System.Windows.Forms.Button()
        Me.TabPageList = New System.Windows.Forms.TabPage()
        Me.TP = New System.Windows.Forms.TextBox()
        Me.lic = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.nextList = New System.Windows.Forms.Button()
        Me.backList = New System.Windows.Forms.Button()
        Me.listLic = New System.Windows.Forms.DataGridView()
        Me.Column7 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.区分 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.RadioSaveFile = New System.Windows.Forms.RadioButton()
        Me.RadioSendMail = New System.Windows.Forms.RadioButton()
        Me.back3 = New System.Windows.Forms.Button()
        Me.next3 = New System.Windows.Forms.Button()
        Me.TabPageSetMail = New System.Windows.Forms.TabPage()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.setMail = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.nextSetMail = New System.Windows.Forms.Button()
        Me.backSetMail = New System.Windows.Forms.Button()
        Me.TabPageBoot = New System.Windows.Forms.TabPage()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.ComboParentID = New System.Windows.Forms.ComboBox()
        Me.ComboParentName = New System.Windows.Forms.ComboBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.BootKey = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.nextBoot = New System.Windows.Forms.Button()
        Me.TabPageIE = New System.Windows.Forms.TabPage()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.ConstNum2 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.ConstNum1 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.nextIE = New System.Windows.Forms.Button()
        Me.TabPageCoupon = New System.Windows.Forms.TabPage()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TextBoxMail = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.backCoupon = New System.Windows.Forms.Button()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextBoxCoupon = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.ButtonCoupon = New System.Windows.Forms.Button()
        Me.TabPagePremium = New System.Windows.Forms.TabPage()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.LicUser = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.LicProtect = New System.Windows.Forms.TextBox()
        Me.LicTune = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.listLicense = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nextBB2 = New System.Windows.Forms.Button()
        Me.backBB2 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPageB.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPageBA.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPageBB.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPageMail.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPagePath.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPagePC.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPageInstall.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPageAA.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPageA.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabPageAB.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPageList.SuspendLayout()
        CType(Me.listLic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.TabPageSetMail.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.TabPageBoot.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TabPageIE.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.TabPageCoupon.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.TabPagePremium.SuspendLayout()
        CType(Me.listLicense, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(47, 88)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 16)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "ログインパスワード"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(47, 38)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 16)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "ユーザＩＤ"
        '
        'IDBox
        '
        Me.IDBox.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.IDBox.Location = New System.Drawing.Point(193, 37)
        Me.IDBox.Margin = New System.Windows.Forms.Padding(2)
        Me.IDBox.MaxLength = 30
        Me.IDBox.Name = "IDBox"
        Me.IDBox.Size = New System.Drawing.Size(148, 19)
        Me.IDBox.TabIndex = 1
        '
        'PassBox
        '
        Me.PassBox.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.PassBox.Location = New System.Drawing.Point(193, 88)
        Me.PassBox.Margin = New System.Windows.Forms.Padding(2)
        Me.PassBox.MaxLength = 30
        Me.PassBox.Name = "PassBox"
        Me.PassBox.Size = New System.Drawing.Size(148, 19)
        Me.PassBox.TabIndex = 2
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Location = New System.Drawing.Point(21, 66)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(416, 179)
        Me.TextBox1.TabIndex = 99
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'backPath
        '
        Me.backPath.BackColor = System.Drawing.Color.Black
        Me.backPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.backPath.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.backPath.ForeColor = System.Drawing.Color.White
        Me.backPath.Location = New System.Drawing.Point(21, 253)
        Me.backPath.Margin = New System.Windows.Forms.Padding(0)
        Me.backPath.Name = "backPath"
        Me.backPath.Size = New System.Drawing.Size(206, 40)
        Me.backPath.TabIndex = 3
        Me.backPath.Text = "戻る"
        Me.backPath.UseVisualStyleBackColor = False
        '
        'Path
        '
        Me.Path.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Path.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Path.ForeColor = System.Drawing.Color.White
        Me.Path.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Path.Location = New System.Drawing.Point(135, 58)
        Me.Path.Margin = New System.Windows.Forms.Padding(2)
        Me.Path.Name = "Path"
        Me.Path.Size = New System.Drawing.Size(255, 25)
        Me.Path.TabIndex = 1
        Me.Path.Text = "C:\Program Files\Selnerel"
        Me.Path.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Path.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(16, 62)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 16)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "インストール先"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(18, 22)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 16)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "メールアドレス"
        '
        'Mail
        '
        Me.Mail.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Mail.Location = New System.Drawing.Point(193, 20)
        Me.Mail.Margin = New System.Windows.Forms.Padding(2)
        Me.Mail.MaxLength = 255
        Me.Mail.Name = "Mail"
        Me.Mail.Size = New System.Drawing.Size(148, 19)
        Me.Mail.TabIndex = 1
        '
        'next1
        '
        Me.next1.BackColor = System.Drawing.Color.Black
        Me.next1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.next1.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.next1.ForeColor = System.Drawing.Color.White
        Me.next1.Location = New System.Drawing.Point(232, 253)
        Me.next1.Margin = New System.Windows.Forms.Padding(2)
        Me.next1.Name = "next1"
        Me.next1.Size = New System.Drawing.Size(206, 40)
        Me.next1.TabIndex = 1
        Me.next1.Text = "同意する"
        Me.next1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(21, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(416, 30)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "この度は本ソフトウェアをご導入頂きありがとうございます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "これよりイン" & _
    "ストールを開始します。まずは利用同意書をご確認下さい。"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(38, 45)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(197, 15)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "インストール方法をお選びください"
        '
        'IDBox2
        '
        Me.IDBox2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.IDBox2.Location = New System.Drawing.Point(193, 37)
        Me.IDBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.IDBox2.MaxLength = 30
        Me.IDBox2.Name = "IDBox2"
        Me.IDBox2.Size = New System.Drawing.Size(148, 19)
        Me.IDBox2.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(47, 38)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 16)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "ユーザＩＤ"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(47, 88)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 16)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "ライセンスキー"
        '
        'LicenseKey
        '
        Me.LicenseKey.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.LicenseKey.Location = New System.Drawing.Point(193, 88)
        Me.LicenseKey.Margin = New System.Windows.Forms.Padding(2)
        Me.LicenseKey.MaxLength = 30
        Me.LicenseKey.Name = "LicenseKey"
        Me.LicenseKey.Size = New System.Drawing.Size(148, 19)
        Me.LicenseKey.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPageB)
        Me.TabControl1.Controls.Add(Me.TabPageBA)
        Me.TabControl1.Controls.Add(Me.TabPageBB)
        Me.TabControl1.Controls.Add(Me.TabPageMail)
        Me.TabControl1.Controls.Add(Me.TabPagePath)
        Me.TabControl1.Controls.Add(Me.TabPagePC)
        Me.TabControl1.Controls.Add(Me.TabPageInstall)
        Me.TabControl1.Controls.Add(Me.TabPageAA)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPageA)
        Me.TabControl1.Controls.Add(Me.TabPageAB)
        Me.TabControl1.Controls.Add(Me.TabPageList)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPageSetMail)
        Me.TabControl1.Controls.Add(Me.TabPageBoot)
        Me.TabControl1.Controls.Add(Me.TabPageIE)
        Me.TabControl1.Controls.Add(Me.TabPageCoupon)
        Me.TabControl1.Controls.Add(Me.TabPagePremium)
        Me.TabControl1.Location = New System.Drawing.Point(-3, -21)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(0, 3)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(462, 330)
        Me.TabControl1.TabIndex = 35
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Black
        Me.TabPage1.Controls.Add(Me.cancel)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.next1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage1.Size = New System.Drawing.Size(454, 304)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "同意"
        '
        'cancel
        '
        Me.cancel.BackColor = System.Drawing.Color.Black
        Me.cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cancel.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cancel.ForeColor = System.Drawing.Color.White
        Me.cancel.Location = New System.Drawing.Point(21, 253)
        Me.cancel.Margin = New System.Windows.Forms.Padding(2)
        Me.cancel.Name = "cancel"
        Me.cancel.Size = New System.Drawing.Size(206, 40)
        Me.cancel.TabIndex = 3
        Me.cancel.Text = "同意しない"
        Me.cancel.UseVisualStyleBackColor = False
        '
        'TabPageB
        '
        Me.TabPageB.BackColor = System.Drawing.Color.Black
        Me.TabPageB.Controls.Add(Me.Label28)
        Me.TabPageB.Controls.Add(Me.nextB)
        Me.TabPageB.Controls.Add(Me.backB)
        Me.TabPageB.Controls.Add(Me.Label5)
        Me.TabPageB.Controls.Add(Me.GroupBox3)
        Me.TabPageB.Location = New System.Drawing.Point(4, 22)
        Me.TabPageB.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPageB.Name = "TabPageB"
        Me.TabPageB.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPageB.Size = New System.Drawing.Size(454, 304)
        Me.TabPageB.TabIndex = 1
        Me.TabPageB.Text = "B"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(21, 20)
        Me.Label28.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(107, 15)
        Me.Label28.TabIndex = 48
        Me.Label28.Text = "●ライセンス認証"
        '
        'nextB
        '
        Me.nextB.BackColor = System.Drawing.Color.Black
        Me.nextB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nextB.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nextB.ForeColor = System.Drawing.Color.White
        Me.nextB.Location = New System.Drawing.Point(232, 253)
        Me.nextB.Margin = New System.Windows.Forms.Padding(0)
        Me.nextB.Name = "nextB"
        Me.nextB.Size = New System.Drawing.Size(206, 40)
        Me.nextB.TabIndex = 42
        Me.nextB.Text = "次へ"
        Me.nextB.UseVisualStyleBackColor = False
        '
        'backB
        '
        Me.backB.BackColor = System.Drawing.Color.Black
        Me.backB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.backB.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.backB.ForeColor = System.Drawing.Color.White
        Me.backB.Location = New System.Drawing.Point(21, 253)
        Me.backB.Margin = New System.Windows.Forms.Padding(0)
        Me.backB.Name = "backB"
        Me.backB.Size = New System.Drawing.Size(206, 40)
        Me.backB.TabIndex = 43
        Me.backB.Text = "戻る"
        Me.backB.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioCoupon)
        Me.GroupBox3.Controls.Add(Me.RadioBB)
        Me.GroupBox3.Controls.Add(Me.RadioBA)
        Me.GroupBox3.Location = New System.Drawing.Point(24, 82)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Size = New System.Drawing.Size(414, 138)
        Me.GroupBox3.TabIndex = 47
        Me.GroupBox3.TabStop = False
        '
        'RadioCoupon
        '
        Me.RadioCoupon.AutoSize = True
        Me.RadioCoupon.Checked = True
        Me.RadioCoupon.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioCoupon.Location = New System.Drawing.Point(17, 21)
        Me.RadioCoupon.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioCoupon.Name = "RadioCoupon"
        Me.RadioCoupon.Size = New System.Drawing.Size(389, 20)
        Me.RadioCoupon.TabIndex = 47
        Me.RadioCoupon.TabStop = True
        Me.RadioCoupon.Text = "試用版をインストールする（ユーザー登録不要・自動生成）"
        Me.RadioCoupon.UseVisualStyleBackColor = True
        '
        'RadioBB
        '
        Me.RadioBB.AutoSize = True
        Me.RadioBB.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioBB.Location = New System.Drawing.Point(17, 106)
        Me.RadioBB.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioBB.Name = "RadioBB"
        Me.RadioBB.Size = New System.Drawing.Size(380, 20)
        Me.RadioBB.TabIndex = 46
        Me.RadioBB.Text = "保有しているユーザーIDとログインパスワードでインストール"
        Me.RadioBB.UseVisualStyleBackColor = True
        '
        'RadioBA
        '
        Me.RadioBA.AutoSize = True
        Me.RadioBA.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioBA.Location = New System.Drawing.Point(17, 64)
        Me.RadioBA.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioBA.Name = "RadioBA"
        Me.RadioBA.Size = New System.Drawing.Size(356, 20)
        Me.RadioBA.TabIndex = 45
        Me.RadioBA.Text = "保有しているユーザーIDとライセンスキーでインストール"
        Me.RadioBA.UseVisualStyleBackColor = True
        '
        'TabPageBA
        '
        Me.TabPageBA.BackColor = System.Drawing.Color.Black
        Me.TabPageBA.Controls.Add(Me.Label13)
        Me.TabPageBA.Controls.Add(Me.Label12)
        Me.TabPageBA.Controls.Add(Me.GroupBox1)
        Me.TabPageBA.Controls.Add(Me.Label8)
        Me.TabPageBA.Controls.Add(Me.nextBA)
        Me.TabPageBA.Controls.Add(Me.backBA)
        Me.TabPageBA.Location = New System.Drawing.Point(4, 22)
        Me.TabPageBA.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPageBA.Name = "TabPageBA"
        Me.TabPageBA.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPageBA.Size = New System.Drawing.Size(454, 304)
        Me.TabPageBA.TabIndex = 3
        Me.TabPageBA.Text = "BA"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(36, 228)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(359, 15)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "ライセンスキーが分からない場合は「戻る」をクリックしてください"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(36, 48)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(393, 15)
        Me.Label12.TabIndex = 45
        Me.Label12.Text = "ユーザーIDとライセンスキーを入力して「次へ」ボタンを押して下さい。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.LicenseKey)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.IDBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(21, 79)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(417, 138)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(21, 20)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 15)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "●ライセンス認証"
        '
        'nextBA
        '
        Me.nextBA.BackColor = System.Drawing.Color.Black
        Me.nextBA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nextBA.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nextBA.ForeColor = System.Drawing.Color.White
        Me.nextBA.Location = New System.Drawing.Point(232, 253)
        Me.nextBA.Margin = New System.Windows.Forms.Padding(0)
        Me.nextBA.Name = "nextBA"
        Me.nextBA.Size = New System.Drawing.Size(206, 40)
        Me.nextBA.TabIndex = 3
        Me.nextBA.Text = "次へ"
        Me.nextBA.UseVisualStyleBackColor = False
        '
        'backBA
        '
        Me.backBA.BackColor = System.Drawing.Color.Black
        Me.backBA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.backBA.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.backBA.ForeColor = System.Drawing.Color.White
        Me.backBA.Location = New System.Drawing.Point(21, 253)
        Me.backBA.Margin = New System.Windows.Forms.Padding(0)
        Me.backBA.Name = "backBA"
        Me.backBA.Size = New System.Drawing.Size(206, 40)
        Me.backBA.TabIndex = 4
        Me.backBA.Text = "戻る"
        Me.backBA.UseVisualStyleBackColor = False
        '
        'TabPageBB
        '
        Me.TabPageBB.BackColor = System.Drawing.Color.Black
        Me.TabPageBB.Controls.Add(Me.Label21)
        Me.TabPageBB.Controls.Add(Me.nextBB)
        Me.TabPageBB.Controls.Add(Me.backBB)
        Me.TabPageBB.Controls.Add(Me.GroupBox2)
        Me.TabPageBB.Controls.Add(Me.Label3)
        Me.TabPageBB.Location = New System.Drawing.Point(4, 22)
        Me.TabPageBB.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPageBB.Name = "TabPageBB"
        Me.TabPageBB.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPageBB.Size = New System.Drawing.Size(454, 304)
        Me.TabPageBB.TabIndex = 2
        Me.TabPageBB.Text = "BB"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(36, 48)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(416, 15)
        Me.Label21.TabIndex = 42
        Me.Label21.Text = "ユーザーIDとログインパスワードを入力して「次へ」ボタンを押して下さい。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'nextBB
        '
        Me.nextBB.BackColor = System.Drawing.Color.Black
        Me.nextBB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nextBB.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nextBB.ForeColor = System.Drawing.Color.White
        Me.nextBB.Location = New System.Drawing.Point(232, 253)
        Me.nextBB.Margin = New System.Windows.Forms.Padding(0)
        Me.nextBB.Name = "nextBB"
        Me.nextBB.Size = New System.Drawing.Size(206, 40)
        Me.nextBB.TabIndex = 3
        Me.nextBB.Text = "次へ"
        Me.nextBB.UseVisualStyleBackColor = False
        '
        'backBB
        '
        Me.backBB.BackColor = System.Drawing.Color.Black
        Me.backBB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.backBB.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.backBB.ForeColor = System.Drawing.Color.White
        Me.backBB.Location = New System.Drawing.Point(21, 253)
        Me.backBB.Margin = New System.Windows.Forms.Padding(0)
        Me.backBB.Name = "backBB"
        Me.backBB.Size = New System.Drawing.Size(206, 40)
        Me.backBB.TabIndex = 4
        Me.backBB.Text = "戻る"
        Me.backBB.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.IDBox)
        Me.GroupBox2.Controls.Add(Me.PassBox)
        Me.GroupBox2.Location = New System.Drawing.Point(21, 79)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(417, 138)
        Me.GroupBox2.TabIndex = 41
        Me.GroupBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(21, 20)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 15)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "●ライセンスキーの確認"
        '
        'TabPageMail
        '
        Me.TabPageMail.BackColor = System.Drawing.Color.Black
        Me.TabPageMail.Controls.Add(Me.ParentID)
        Me.TabPageMail.Controls.Add(Me.Label23)
        Me.TabPageMail.Controls.Add(Me.GroupBox4)
        Me.TabPageMail.Controls.Add(Me.backMail)
        Me.TabPageMail.Controls.Add(Me.nextMail)
        Me.TabPageMail.Controls.Add(Me.Label9)
        Me.TabPageMail.Location = New System.Drawing.Point(4, 22)
        Me.TabPageMail.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPageMail.Name = "TabPageMail"
        Me.TabPageMail.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPageMail.Size = New System.Drawing.Size(454, 304)
        Me.TabPageMail.TabIndex = 4
        Me.TabPageMail.Text = "Mail"
        '
        'ParentID
        '
        Me.ParentID.AutoSize = True
        Me.ParentID.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ParentID.ForeColor = System.Drawing.Color.Black
        Me.ParentID.Location = New System.Drawing.Point(39, 229)
        Me.ParentID.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ParentID.Name = "ParentID"
        Me.ParentID.Size = New System.Drawing.Size(0, 16)
        Me.ParentID.TabIndex = 53
        Me.ParentID.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(39, 46)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(412, 30)
        Me.Label23.TabIndex = 50
        Me.Label23.Text = "連絡用のメールアドレスを入力して下さい。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "アカウント情報を忘れてしまった場" & _
    "合に情報を再送するのに必要です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.FName)
        Me.GroupBox4.Controls.Add(Me.Label57)
        Me.GroupBox4.Controls.Add(Me.TelNum3)
        Me.GroupBox4.Controls.Add(Me.TelNum2)
        Me.GroupBox4.Controls.Add(Me.CName)
        Me.GroupBox4.Controls.Add(Me.TelNum1)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Mail)
        Me.GroupBox4.Controls.Add(Me.MailConfirm)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Location = New System.Drawing.Point(21, 79)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Size = New System.Drawing.Size(417, 172)
        Me.GroupBox4.TabIndex = 49
        Me.GroupBox4.TabStop = False
        '
        'FName
        '
        Me.FName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.FName.Location = New System.Drawing.Point(193, 138)
        Me.FName.Margin = New System.Windows.Forms.Padding(2)
        Me.FName.MaxLength = 255
        Me.FName.Name = "FName"
        Me.FName.Size = New System.Drawing.Size(148, 19)
        Me.FName.TabIndex = 53
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.White
        Me.Label57.Location = New System.Drawing.Point(18, 139)
        Me.Label57.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(93, 16)
        Me.Label57.TabIndex = 54
        Me.Label57.Text = "導入担当者"
        '
        'TelNum3
        '
        Me.TelNum3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TelNum3.Location = New System.Drawing.Point(295, 79)
        Me.TelNum3.Margin = New System.Windows.Forms.Padding(2)
        Me.TelNum3.MaxLength = 4
        Me.TelNum3.Name = "TelNum3"
        Me.TelNum3.Size = New System.Drawing.Size(42, 19)
        Me.TelNum3.TabIndex = 5
        '
        'TelNum2
        '
        Me.TelNum2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TelNum2.Location = New System.Drawing.Point(244, 79)
        Me.TelNum2.Margin = New System.Windows.Forms.Padding(2)
        Me.TelNum2.MaxLength = 4
        Me.TelNum2.Name = "TelNum2"
        Me.TelNum2.Size = New System.Drawing.Size(42, 19)
        Me.TelNum2.TabIndex = 4
        '
        'CName
        '
        Me.CName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.CName.Location = New System.Drawing.Point(193, 109)
        Me.CName.Margin = New System.Windows.Forms.Padding(2)
        Me.CName.MaxLength = 255
        Me.CName.Name = "CName"
        Me.CName.Size = New System.Drawing.Size(148, 19)
        Me.CName.TabIndex = 6
        '
        'TelNum1
        '
        Me.TelNum1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TelNum1.Location = New System.Drawing.Point(193, 79)
        Me.TelNum1.Margin = New System.Windows.Forms.Padding(2)
        Me.TelNum1.MaxLength = 4
        Me.TelNum1.Name = "TelNum1"
        Me.TelNum1.Size = New System.Drawing.Size(42, 19)
        Me.TelNum1.TabIndex = 3
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(18, 110)
        Me.Label38.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(59, 16)
        Me.Label38.TabIndex = 50
        Me.Label38.Text = "法人名"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(18, 81)
        Me.Label37.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(162, 16)
        Me.Label37.TabIndex = 49
        Me.Label37.Text = "電話番号（入力必須）"
        '
        'MailConfirm
        '
        Me.MailConfirm.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MailConfirm.Location = New System.Drawing.Point(193, 49)
        Me.MailConfirm.Margin = New System.Windows.Forms.Padding(2)
        Me.MailConfirm.MaxLength = 255
        Me.MailConfirm.Name = "MailConfirm"
        Me.MailConfirm.Size = New System.Drawing.Size(148, 19)
        Me.MailConfirm.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(18, 50)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(169, 16)
        Me.Label16.TabIndex = 48
        Me.Label16.Text = "メールアドレス（確認用）"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(232, 81)
        Me.Label39.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(17, 16)
        Me.Label39.TabIndex = 51
        Me.Label39.Text = "-"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(284, 81)
        Me.Label40.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(17, 16)
        Me.Label40.TabIndex = 52
        Me.Label40.Text = "-"
        '
        'backMail
        '
        Me.backMail.BackColor = System.Drawing.Color.Black
        Me.backMail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.backMail.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.backMail.ForeColor = System.Drawing.Color.White
        Me.backMail.Location = New System.Drawing.Point(21, 253)
        Me.backMail.Margin = New System.Windows.Forms.Padding(0)
        Me.backMail.Name = "backMail"
        Me.backMail.Size = New System.Drawing.Size(206, 40)
        Me.backMail.TabIndex = 7
        Me.backMail.Text = "戻る"
        Me.backMail.UseVisualStyleBackColor = False
        '
        'nextMail
        '
        Me.nextMail.BackColor = System.Drawing.Color.Black
        Me.nextMail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nextMail.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nextMail.ForeColor = System.Drawing.Color.White
        Me.nextMail.Location = New System.Drawing.Point(232, 253)
        Me.nextMail.Margin = New System.Windows.Forms.Padding(0)
        Me.nextMail.Name = "nextMail"
        Me.nextMail.Size = New System.Drawing.Size(206, 40)
        Me.nextMail.TabIndex = 8
        Me.nextMail.Text = "次へ"
        Me.nextMail.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(21, 20)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 15)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = "●連絡先登録"
        '
        'TabPagePath
        '
        Me.TabPagePath.BackColor = System.Drawing.Color.Black
        Me.TabPagePath.Controls.Add(Me.Label24)
        Me.TabPagePath.Controls.Add(Me.GroupBox5)
        Me.TabPagePath.Controls.Add(Me.nextPath)
        Me.TabPagePath.Controls.Add(Me.Label10)
        Me.TabPagePath.Controls.Add(Me.backPath)
        Me.TabPagePath.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePath.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPagePath.Name = "TabPagePath"
        Me.TabPagePath.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPagePath.Size = New System.Drawing.Size(454, 304)
        Me.TabPagePath.TabIndex = 5
        Me.TabPagePath.Text = "Path"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(37, 46)
        Me.Label24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(279, 30)
        Me.Label24.TabIndex = 51
        Me.Label24.Text = "インストール先を変更する必要がある場合には" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "下記のフォルダ欄をクリックして変更して下さい。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Path)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Location = New System.Drawing.Point(21, 79)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Size = New System.Drawing.Size(417, 138)
        Me.GroupBox5.TabIndex = 50
        Me.GroupBox5.TabStop = False
        '
        'nextPath
        '
        Me.nextPath.BackColor = System.Drawing.Color.Black
        Me.nextPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nextPath.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nextPath.ForeColor = System.Drawing.Color.White
        Me.nextPath.Location = New System.Drawing.Point(232, 253)
        Me.nextPath.Margin = New System.Windows.Forms.Padding(0)
        Me.nextPath.Name = "nextPath"
        Me.nextPath.Size = New System.Drawing.Size(206, 40)
        Me.nextPath.TabIndex = 2
        Me.nextPath.Text = "次へ"
        Me.nextPath.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(21, 20)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(190, 15)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = "●インストール先フォルダの指定"
        '
        'TabPagePC
        '
        Me.TabPagePC.BackColor = System.Drawing.Color.Black
        Me.TabPagePC.Controls.Add(Me.Label25)
        Me.TabPagePC.Controls.Add(Me.GroupBox6)
        Me.TabPagePC.Controls.Add(Me.nextPC)
        Me.TabPagePC.Controls.Add(Me.backPC)
        Me.TabPagePC.Controls.Add(Me.Label19)
        Me.TabPagePC.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePC.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPagePC.Name = "TabPagePC"
        Me.TabPagePC.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPagePC.Size = New System.Drawing.Size(454, 304)
        Me.TabPagePC.TabIndex = 7
        Me.TabPagePC.Text = "PC"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(37, 48)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(253, 30)
        Me.Label25.TabIndex = 57
        Me.Label25.Text = "複数のPCに本ソフトウェアを導入する場合" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "個体を識別するのに必要です。"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Desc)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Location = New System.Drawing.Point(21, 79)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox6.Size = New System.Drawing.Size(417, 138)
        Me.GroupBox6.TabIndex = 56
        Me.GroupBox6.TabStop = False
        '
        'Desc
        '
        Me.Desc.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Desc.Location = New System.Drawing.Point(176, 61)
        Me.Desc.Margin = New System.Windows.Forms.Padding(2)
        Me.Desc.MaxLength = 30
        Me.Desc.Name = "Desc"
        Me.Desc.Size = New System.Drawing.Size(203, 19)
        Me.Desc.TabIndex = 49
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(16, 62)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(125, 16)
        Me.Label20.TabIndex = 51
        Me.Label20.Text = "パソコンの識別名"
        '
        'nextPC
        '
        Me.nextPC.BackColor = System.Drawing.Color.Black
        Me.nextPC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nextPC.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nextPC.ForeColor = System.Drawing.Color.White
        Me.nextPC.Location = New System.Drawing.Point(232, 253)
        Me.nextPC.Margin = New System.Windows.Forms.Padding(0)
        Me.nextPC.Name = "nextPC"
        Me.nextPC.Size = New System.Drawing.Size(206, 40)
        Me.nextPC.TabIndex = 54
        Me.nextPC.Text = "次へ"
        Me.nextPC.UseVisualStyleBackColor = False
        '
        'backPC
        '
        Me.backPC.BackColor = System.Drawing.Color.Black
        Me.backPC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.backPC.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.backPC.ForeColor = System.Drawing.Color.White
        Me.backPC.Location = New System.Drawing.Point(21, 253)
        Me.backPC.Margin = New System.Windows.Forms.Padding(0)
        Me.backPC.Name = "backPC"
        Me.backPC.Size = New System.Drawing.Size(206, 40)
        Me.backPC.TabIndex = 55
        Me.backPC.Text = "戻る"
        Me.backPC.UseVisualStyleBackColor = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(21, 20)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(123, 15)
        Me.Label19.TabIndex = 52
        Me.Label19.Text = "●パソコンの識別名"
        '
        'TabPageInstall
        '
        Me.TabPageInstall.BackColor = System.Drawing.Color.Black
        Me.TabPageInstall.Controls.Add(Me.GroupBox7)
        Me.TabPageInstall.Controls.Add(Me.Label17)
        Me.TabPageInstall.Controls.Add(Me.backInstall)
        Me.TabPageInstall.Controls.Add(Me.Label11)
        Me.TabPageInstall.Controls.Add(Me.StartInstall)
        Me.TabPageInstall.Location = New System.Drawing.Point(4, 22)
        Me.TabPageInstall.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPageInstall.Name = "TabPageInstall"
        Me.TabPageInstall.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPageInstall.Size = New System.Drawing.Size(454, 304)
        Me.TabPageInstall.TabIndex = 6
        Me.TabPageInstall.Text = "Inst"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.IFName)
        Me.GroupBox7.Controls.Add(Me.Label59)
        Me.GroupBox7.Controls.Add(Me.ComName)
        Me.GroupBox7.Controls.Add(Me.lbComName)
        Me.GroupBox7.Controls.Add(Me.Tel)
        Me.GroupBox7.Controls.Add(Me.lbTel)
        Me.GroupBox7.Controls.Add(Me.lbUserID)
        Me.GroupBox7.Controls.Add(Me.Description)
        Me.GroupBox7.Controls.Add(Me.UserID)
        Me.GroupBox7.Controls.Add(Me.lbInstPath)
        Me.GroupBox7.Controls.Add(Me.License)
        Me.GroupBox7.Controls.Add(Me.lbMailAddress)
        Me.GroupBox7.Controls.Add(Me.MailAddress)
        Me.GroupBox7.Controls.Add(Me.lbLicense)
        Me.GroupBox7.Controls.Add(Me.InstPath)
        Me.GroupBox7.Controls.Add(Me.lbDescription)
        Me.GroupBox7.Location = New System.Drawing.Point(21, 68)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox7.Size = New System.Drawing.Size(417, 177)
        Me.GroupBox7.TabIndex = 57
        Me.GroupBox7.TabStop = False
        '
        'IFName
        '
        Me.IFName.AutoSize = True
        Me.IFName.Font = New System.Drawing.Font("MS UI Gothic", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.IFName.Location = New System.Drawing.Point(149, 157)
        Me.IFName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.IFName.Name = "IFName"
        Me.IFName.Size = New System.Drawing.Size(0, 14)
        Me.IFName.TabIndex = 61
        Me.IFName.Visible = False
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("MS UI Gothic", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label59.Location = New System.Drawing.Point(38, 157)
        Me.Label59.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(67, 14)
        Me.Label59.TabIndex = 60
        Me.Label59.Text = "導入担当"
        Me.Label59.Visible = False
        '
        'ComName
        '
        Me.ComName.AutoSize = True
        Me.ComName.Font = New System.Drawing.Font("MS UI Gothic", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComName.Location = New System.Drawing.Point(280, 134)
        Me.ComName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ComName.Name = "ComName"
        Me.ComName.Size = New System.Drawing.Size(0, 14)
        Me.ComName.TabIndex = 59
        '
        'lbComName
        '
        Me.lbComName.AutoSize = True
        Me.lbComName.Font = New System.Drawing.Font("MS UI Gothic", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbComName.Location = New System.Drawing.Point(221, 134)
        Me.lbComName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbComName.Name = "lbComName"
        Me.lbComName.Size = New System.Drawing.Size(52, 14)
        Me.lbComName.TabIndex = 58
        Me.lbComName.Text = "法人名"
        '
        'Tel
        '
        Me.Tel.AutoSize = True
        Me.Tel.Font = New System.Drawing.Font("MS UI Gothic", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tel.Location = New System.Drawing.Point(150, 133)
        Me.Tel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Tel.Name = "Tel"
        Me.Tel.Size = New System.Drawing.Size(0, 14)
        Me.Tel.TabIndex = 57
        '
        'lbTel
        '
        Me.lbTel.AutoSize = True
        Me.lbTel.Font = New System.Drawing.Font("MS UI Gothic", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbTel.Location = New System.Drawing.Point(38, 134)
        Me.lbTel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbTel.Name = "lbTel"
        Me.lbTel.Size = New System.Drawing.Size(67, 14)
        Me.lbTel.TabIndex = 56
        Me.lbTel.Text = "電話番号"
        '
        'lbUserID
        '
        Me.lbUserID.AutoSize = True
        Me.lbUserID.Font = New System.Drawing.Font("MS UI Gothic", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbUserID.Location = New System.Drawing.Point(38, 14)
        Me.lbUserID.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbUserID.Name = "lbUserID"
        Me.lbUserID.Size = New System.Drawing.Size(70, 14)
        Me.lbUserID.TabIndex = 51
        Me.lbUserID.Text = "ユーザーID"
        '
        'Description
        '
        Me.Description.AutoSize = True
        Me.Description.Font = New System.Drawing.Font("MS UI Gothic", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Description.Location = New System.Drawing.Point(150, 85)
        Me.Description.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Description.Name = "Description"
        Me.Description.Size = New System.Drawing.Size(0, 14)
        Me.Description.TabIndex = 55
        '
        'UserID
        '
        Me.UserID.AutoSize = True
        Me.UserID.Font = New System.Drawing.Font("MS UI Gothic", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.UserID.Location = New System.Drawing.Point(150, 13)
        Me.UserID.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.UserID.Name = "UserID"
        Me.UserID.Size = New System.Drawing.Size(0, 14)
        Me.UserID.TabIndex = 44
        '
        'lbInstPath
        '
        Me.lbInstPath.AutoSize = True
        Me.lbInstPath.Font = New System.Drawing.Font("MS UI Gothic", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbInstPath.Location = New System.Drawing.Point(38, 62)
        Me.lbInstPath.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbInstPath.Name = "lbInstPath"
        Me.lbInstPath.Size = New System.Drawing.Size(91, 14)
        Me.lbInstPath.TabIndex = 54
        Me.lbInstPath.Text = "インストール先"
        '
        'License
        '
        Me.License.AutoSize = True
        Me.License.Font = New System.Drawing.Font("MS UI Gothic", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.License.Location = New System.Drawing.Point(150, 37)
        Me.License.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.License.Name = "License"
        Me.License.Size = New System.Drawing.Size(0, 14)
        Me.License.TabIndex = 45
        '
        'lbMailAddress
        '
        Me.lbMailAddress.AutoSize = True
        Me.lbMailAddress.Font = New System.Drawing.Font("MS UI Gothic", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbMailAddress.Location = New System.Drawing.Point(38, 110)
        Me.lbMailAddress.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbMailAddress.Name = "lbMailAddress"
        Me.lbMailAddress.Size = New System.Drawing.Size(89, 14)
        Me.lbMailAddress.TabIndex = 53
        Me.lbMailAddress.Text = "メールアドレス"
        '
        'MailAddress
        '
        Me.MailAddress.AutoSize = True
        Me.MailAddress.Font = New System.Drawing.Font("MS UI Gothic", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MailAddress.Location = New System.Drawing.Point(150, 109)
        Me.MailAddress.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.MailAddress.Name = "MailAddress"
        Me.MailAddress.Size = New System.Drawing.Size(0, 14)
        Me.MailAddress.TabIndex = 46
        '
        'lbLicense
        '
        Me.lbLicense.AutoSize = True
        Me.lbLicense.Font = New System.Drawing.Font("MS UI Gothic", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbLicense.Location = New System.Drawing.Point(38, 38)
        Me.lbLicense.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbLicense.Name = "lbLicense"
        Me.lbLicense.Size = New System.Drawing.Size(88, 14)
        Me.lbLicense.TabIndex = 52
        Me.lbLicense.Text = "ライセンスキー"
        '
        'InstPath
        '
        Me.InstPath.AutoSize = True
        Me.InstPath.Font = New System.Drawing.Font("MS UI Gothic", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.InstPath.Location = New System.Drawing.Point(150, 61)
        Me.InstPath.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.InstPath.Name = "InstPath"
        Me.InstPath.Size = New System.Drawing.Size(0, 14)
        Me.InstPath.TabIndex = 47
        '
        'lbDescription
        '
        Me.lbDescription.AutoSize = True
        Me.lbDescription.Font = New System.Drawing.Font("MS UI Gothic", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbDescription.Location = New System.Drawing.Point(38, 86)
        Me.lbDescription.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbDescription.Name = "lbDescription"
        Me.lbDescription.Size = New System.Drawing.Size(111, 14)
        Me.lbDescription.TabIndex = 50
        Me.lbDescription.Text = "パソコンの識別名"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(34, 49)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(380, 15)
        Me.Label17.TabIndex = 49
        Me.Label17.Text = "「インストール」ボタンをクリックしてインストールを開始してください。"
        '
        'backInstall
        '
        Me.backInstall.BackColor = System.Drawing.Color.Black
        Me.backInstall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.backInstall.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.backInstall.ForeColor = System.Drawing.Color.White
        Me.backInstall.Location = New System.Drawing.Point(21, 253)
        Me.backInstall.Margin = New System.Windows.Forms.Padding(0)
        Me.backInstall.Name = "backInstall"
        Me.backInstall.Size = New System.Drawing.Size(206, 40)
        Me.backInstall.TabIndex = 5
        Me.backInstall.Text = "戻る"
        Me.backInstall.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(21, 20)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 15)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "●インストール"
        '
        'StartInstall
        '
        Me.StartInstall.BackColor = System.Drawing.Color.Black
        Me.StartInstall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.StartInstall.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StartInstall.ForeColor = System.Drawing.Color.White
        Me.StartInstall.Location = New System.Drawing.Point(232, 253)
        Me.StartInstall.Margin = New System.Windows.Forms.Padding(0)
        Me.StartInstall.Name = "StartInstall"
        Me.StartInstall.Size = New System.Drawing.Size(206, 40)
        Me.StartInstall.TabIndex = 4
        Me.StartInstall.Text = "インストール"
        Me.StartInstall.UseVisualStyleBackColor = False
        '
        'TabPageAA
        '
        Me.TabPageAA.BackColor = System.Drawing.Color.Black
        Me.TabPageAA.Controls.Add(Me.Label26)
        Me.TabPageAA.Controls.Add(Me.GroupBox8)
        Me.TabPageAA.Controls.Add(Me.Label29)
        Me.TabPageAA.Controls.Add(Me.nextAA)
        Me.TabPageAA.Controls.Add(Me.backAA)
        Me.TabPageAA.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAA.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPageAA.Name = "TabPageAA"
        Me.TabPageAA.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPageAA.Size = New System.Drawing.Size(454, 304)
        Me.TabPageAA.TabIndex = 9
        Me.TabPageAA.Text = "AA"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(36, 48)
        Me.Label26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(301, 15)
        Me.Label26.TabIndex = 48
        Me.Label26.Text = "登録時に使用したメールアドレスを入力してください"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label27)
        Me.GroupBox8.Controls.Add(Me.MailBox)
        Me.GroupBox8.Location = New System.Drawing.Point(21, 79)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox8.Size = New System.Drawing.Size(417, 138)
        Me.GroupBox8.TabIndex = 47
        Me.GroupBox8.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(38, 66)
        Me.Label27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(100, 16)
        Me.Label27.TabIndex = 21
        Me.Label27.Text = "メールアドレス"
        '
        'MailBox
        '
        Me.MailBox.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.MailBox.Location = New System.Drawing.Point(162, 65)
        Me.MailBox.Margin = New System.Windows.Forms.Padding(2)
        Me.MailBox.MaxLength = 30
        Me.MailBox.Name = "MailBox"
        Me.MailBox.Size = New System.Drawing.Size(240, 19)
        Me.MailBox.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(21, 20)
        Me.Label29.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(142, 15)
        Me.Label29.TabIndex = 46
        Me.Label29.Text = "●メールアドレスの入力"
        '
        'nextAA
        '
        Me.nextAA.BackColor = System.Drawing.Color.Black
        Me.nextAA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nextAA.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nextAA.ForeColor = System.Drawing.Color.White
        Me.nextAA.Location = New System.Drawing.Point(232, 253)
        Me.nextAA.Margin = New System.Windows.Forms.Padding(0)
        Me.nextAA.Name = "nextAA"
        Me.nextAA.Size = New System.Drawing.Size(206, 40)
        Me.nextAA.TabIndex = 44
        Me.nextAA.Text = "次へ"
        Me.nextAA.UseVisualStyleBackColor = False
        '
        'backAA
        '
        Me.backAA.BackColor = System.Drawing.Color.Black
        Me.backAA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.backAA.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.backAA.ForeColor = System.Drawing.Color.White
        Me.backAA.Location = New System.Drawing.Point(21, 253)
        Me.backAA.Margin = New System.Windows.Forms.Padding(0)
        Me.backAA.Name = "backAA"
        Me.backAA.Size = New System.Drawing.Size(206, 40)
        Me.backAA.TabIndex = 45
        Me.backAA.Text = "戻る"
        Me.backAA.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Black
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.GroupBox10)
        Me.TabPage2.Controls.Add(Me.back2)
        Me.TabPage2.Controls.Add(Me.next2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage2.Size = New System.Drawing.Size(454, 304)
        Me.TabPage2.TabIndex = 10
        Me.TabPage2.Text = "2"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(21, 20)
        Me.Label30.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(162, 15)
        Me.Label30.TabIndex = 50
        Me.Label30.Text = "●製品版・試用版の選択"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.RadioB)
        Me.GroupBox10.Controls.Add(Me.RadioA)
        Me.GroupBox10.Location = New System.Drawing.Point(21, 79)
        Me.GroupBox10.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox10.Size = New System.Drawing.Size(414, 138)
        Me.GroupBox10.TabIndex = 49
        Me.GroupBox10.TabStop = False
        '
        'RadioB
        '
        Me.RadioB.AutoSize = True
        Me.RadioB.Checked = True
        Me.RadioB.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioB.Location = New System.Drawing.Point(106, 86)
        Me.RadioB.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioB.Name = "RadioB"
        Me.RadioB.Size = New System.Drawing.Size(185, 20)
        Me.RadioB.TabIndex = 46
        Me.RadioB.TabStop = True
        Me.RadioB.Text = "製品版をインストールする"
        Me.RadioB.UseVisualStyleBackColor = True
        '
        'RadioA
        '
        Me.RadioA.AutoSize = True
        Me.RadioA.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioA.Location = New System.Drawing.Point(106, 40)
        Me.RadioA.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioA.Name = "RadioA"
        Me.RadioA.Size = New System.Drawing.Size(185, 20)
        Me.RadioA.TabIndex = 45
        Me.RadioA.Text = "試用版をインストールする"
        Me.RadioA.UseVisualStyleBackColor = True
        '
        'back2
        '
        Me.back2.BackColor = System.Drawing.Color.Black
        Me.back2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.back2.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.back2.ForeColor = System.Drawing.Color.White
        Me.back2.Location = New System.Drawing.Point(21, 253)
        Me.back2.Margin = New System.Windows.Forms.Padding(2)
        Me.back2.Name = "back2"
        Me.back2.Size = New System.Drawing.Size(206, 40)
        Me.back2.TabIndex = 5
        Me.back2.Text = "戻る"
        Me.back2.UseVisualStyleBackColor = False
        '
        'next2
        '
        Me.next2.BackColor = System.Drawing.Color.Black
        Me.next2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.next2.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.next2.ForeColor = System.Drawing.Color.White
        Me.next2.Location = New System.Drawing.Point(232, 253)
        Me.next2.Margin = New System.Windows.Forms.Padding(2)
        Me.next2.Name = "next2"
        Me.next2.Size = New System.Drawing.Size(206, 40)
        Me.next2.TabIndex = 4
        Me.next2.Text = "次へ"
        Me.next2.UseVisualStyleBackColor = False
        '
        'TabPageA
        '
        Me.TabPageA.BackColor = System.Drawing.Color.Black
        Me.TabPageA.Controls.Add(Me.Label34)
        Me.TabPageA.Controls.Add(Me.GroupBox11)
        Me.TabPageA.Controls.Add(Me.backA)
        Me.TabPageA.Controls.Add(Me.nextA)
        Me.TabPageA.Location = New System.Drawing.Point(4, 22)
        Me.TabPageA.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPageA.Name = "TabPageA"
        Me.TabPageA.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPageA.Size = New System.Drawing.Size(454, 304)
        Me.TabPageA.TabIndex = 11
        Me.TabPageA.Text = "A"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(21, 20)
        Me.Label34.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(107, 15)
        Me.Label34.TabIndex = 51
        Me.Label34.Text = "●ライセンス認証"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.RadioAB)
        Me.GroupBox11.Controls.Add(Me.RadioAA)
        Me.GroupBox11.Location = New System.Drawing.Point(21, 79)
        Me.GroupBox11.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox11.Size = New System.Drawing.Size(414, 138)
        Me.GroupBox11.TabIndex = 48
        Me.GroupBox11.TabStop = False
        '
        'RadioAB
        '
        Me.RadioAB.AutoSize = True
        Me.RadioAB.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioAB.Location = New System.Drawing.Point(106, 86)
        Me.RadioAB.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioAB.Name = "RadioAB"
        Me.RadioAB.Size = New System.Drawing.Size(255, 20)
        Me.RadioAB.TabIndex = 46
        Me.RadioAB.Text = "ユーザーID・ログインパスワードで認証"
        Me.RadioAB.UseVisualStyleBackColor = True
        '
        'RadioAA
        '
        Me.RadioAA.AutoSize = True
        Me.RadioAA.Checked = True
        Me.RadioAA.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioAA.Location = New System.Drawing.Point(106, 40)
        Me.RadioAA.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioAA.Name = "RadioAA"
        Me.RadioAA.Size = New System.Drawing.Size(156, 20)
        Me.RadioAA.TabIndex = 45
        Me.RadioAA.TabStop = True
        Me.RadioAA.Text = "メールアドレスで認証"
        Me.RadioAA.UseVisualStyleBackColor = True
        '
        'backA
        '
        Me.backA.BackColor = System.Drawing.Color.Black
        Me.backA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.backA.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.backA.ForeColor = System.Drawing.Color.White
        Me.backA.Location = New System.Drawing.Point(21, 253)
        Me.backA.Margin = New System.Windows.Forms.Padding(2)
        Me.backA.Name = "backA"
        Me.backA.Size = New System.Drawing.Size(206, 40)
        Me.backA.TabIndex = 5
        Me.backA.Text = "戻る"
        Me.backA.UseVisualStyleBackColor = False
        '
        'nextA
        '
        Me.nextA.BackColor = System.Drawing.Color.Black
        Me.nextA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nextA.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nextA.ForeColor = System.Drawing.Color.White
        Me.nextA.Location = New System.Drawing.Point(232, 253)
        Me.nextA.Margin = New System.Windows.Forms.Padding(2)
        Me.nextA.Name = "nextA"
        Me.nextA.Size = New System.Drawing.Size(206, 40)
        Me.nextA.TabIndex = 4
        Me.nextA.Text = "次へ"
        Me.nextA.UseVisualStyleBackColor = False
        '
        'TabPageAB
        '
        Me.TabPageAB.BackColor = System.Drawing.Color.Black
        Me.TabPageAB.Controls.Add(Me.GroupBox9)
        Me.TabPageAB.Controls.Add(Me.Label33)
        Me.TabPageAB.Controls.Add(Me.nextAB)
        Me.TabPageAB.Controls.Add(Me.backAB)
        Me.TabPageAB.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAB.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPageAB.Name = "TabPageAB"
        Me.TabPageAB.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPageAB.Size = New System.Drawing.Size(454, 304)
        Me.TabPageAB.TabIndex = 12
        Me.TabPageAB.Text = "AB"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label31)
        Me.GroupBox9.Controls.Add(Me.TrialPass)
        Me.GroupBox9.Controls.Add(Me.Label32)
        Me.GroupBox9.Controls.Add(Me.TrialID)
        Me.GroupBox9.Location = New System.Drawing.Point(21, 79)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox9.Size = New System.Drawing.Size(417, 138)
        Me.GroupBox9.TabIndex = 52
        Me.GroupBox9.TabStop = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(38, 87)
        Me.Label31.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(75, 16)
        Me.Label31.TabIndex = 23
        Me.Label31.Text = "パスワード"
        '
        'TrialPass
        '
        Me.TrialPass.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TrialPass.Location = New System.Drawing.Point(162, 86)
        Me.TrialPass.Margin = New System.Windows.Forms.Padding(2)
        Me.TrialPass.MaxLength = 30
        Me.TrialPass.Name = "TrialPass"
        Me.TrialPass.Size = New System.Drawing.Size(240, 19)
        Me.TrialPass.TabIndex = 22
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(38, 43)
        Me.Label32.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(80, 16)
        Me.Label32.TabIndex = 21
        Me.Label32.Text = "ユーザーID"
        '
        'TrialID
        '
        Me.TrialID.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TrialID.Location = New System.Drawing.Point(162, 42)
        Me.TrialID.Margin = New System.Windows.Forms.Padding(2)
        Me.TrialID.MaxLength = 30
        Me.TrialID.Name = "TrialID"
        Me.TrialID.Size = New System.Drawing.Size(240, 19)
        Me.TrialID.TabIndex = 1
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(21, 20)
        Me.Label33.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(237, 15)
        Me.Label33.TabIndex = 51
        Me.Label33.Text = "●ユーザーIDとログインパスワードの入力"
        '
        'nextAB
        '
        Me.nextAB.BackColor = System.Drawing.Color.Black
        Me.nextAB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nextAB.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nextAB.ForeColor = System.Drawing.Color.White
        Me.nextAB.Location = New System.Drawing.Point(232, 253)
        Me.nextAB.Margin = New System.Windows.Forms.Padding(0)
        Me.nextAB.Name = "nextAB"
        Me.nextAB.Size = New System.Drawing.Size(206, 40)
        Me.nextAB.TabIndex = 49
        Me.nextAB.Text = "次へ"
        Me.nextAB.UseVisualStyleBackColor = False
        '
        'backAB
        '
        Me.backAB.BackColor = System.Drawing.Color.Black
        Me.backAB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.backAB.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.backAB.ForeColor = System.Drawing.Color.White
        Me.backAB.Location = New System.Drawing.Point(21, 253)
        Me.backAB.Margin = New System.Windows.Forms.Padding(0)
        Me.backAB.Name = "backAB"
        Me.backAB.Size = New System.Drawing.Size(206, 40)
        Me.backAB.TabIndex = 50
        Me.backAB.Text = "戻る"
        Me.backAB.UseVisualStyleBackColor = False
        '
        'TabPageList
        '
        Me.TabPageList.BackColor = System.Drawing.Color.Black
        Me.TabPageList.Controls.Add(Me.TP)
        Me.TabPageList.Controls.Add(Me.lic)
        Me.TabPageList.Controls.Add(Me.Label41)
        Me.TabPageList.Controls.Add(Me.Label36)
        Me.TabPageList.Controls.Add(Me.nextList)
        Me.TabPageList.Controls.Add(Me.backList)
        Me.TabPageList.Controls.Add(Me.listLic)
        Me.TabPageList.Controls.Add(Me.Label35)
        Me.TabPageList.Location = New System.Drawing.Point(4, 22)
        Me.TabPageList.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPageList.Name = "TabPageList"
        Me.TabPageList.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPageList.Size = New System.Drawing.Size(454, 304)
        Me.TabPageList.TabIndex = 13
        Me.TabPageList.Text = "List"
        '
        'TP
        '
        Me.TP.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TP.Location = New System.Drawing.Point(379, 225)
        Me.TP.Name = "TP"
        Me.TP.Size = New System.Drawing.Size(59, 25)
        Me.TP.TabIndex = 59
        Me.TP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TP.Visible = False
        '
        'lic
        '
        Me.lic.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lic.Location = New System.Drawing.Point(232, 225)
        Me.lic.Name = "lic"
        Me.lic.Size = New System.Drawing.Size(141, 25)
        Me.lic.TabIndex = 58
        Me.lic.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(87, 229)
        Me.Label41.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(140, 15)
        Me.Label41.TabIndex = 57
        Me.Label41.Text = "使用するライセンスキー"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(32, 51)
        Me.Label36.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(410, 15)
        Me.Label36.TabIndex = 56
        Me.Label36.Text = "使用するライセンスの行をダブルクリックしてライセンスを選択してください"
        '
        'nextList
        '
        Me.nextList.BackColor = System.Drawing.Color.Black
        Me.nextList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nextList.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nextList.ForeColor = System.Drawing.Color.White
        Me.nextList.Location = New System.Drawing.Point(232, 253)
        Me.nextList.Margin = New System.Windows.Forms.Padding(0)
        Me.nextList.Name = "nextList"
        Me.nextList.Size = New System.Drawing.Size(206, 40)
        Me.nextList.TabIndex = 54
        Me.nextList.Text = "次へ"
        Me.nextList.UseVisualStyleBackColor = False
        '
        'backList
        '
        Me.backList.BackColor = System.Drawing.Color.Black
        Me.backList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.backList.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.backList.ForeColor = System.Drawing.Color.White
        Me.backList.Location = New System.Drawing.Point(21, 253)
        Me.backList.Margin = New System.Windows.Forms.Padding(0)
        Me.backList.Name = "backList"
        Me.backList.Size = New System.Drawing.Size(206, 40)
        Me.backList.TabIndex = 55
        Me.backList.Text = "戻る"
        Me.backList.UseVisualStyleBackColor = False
        '
        'listLic
        '
        Me.listLic.AllowUserToAddRows = False
        Me.listLic.AllowUserToDeleteRows = False
        Me.listLic.AllowUserToResizeRows = False
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.listLic.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.listLic.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.listLic.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12, Me.区分})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.listLic.DefaultCellStyle = DataGridViewCellStyle23
        Me.listLic.Location = New System.Drawing.Point(21, 79)
        Me.listLic.Margin = New System.Windows.Forms.Padding(2)
        Me.listLic.Name = "listLic"
        Me.listLic.RowHeadersVisible = False
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.Black
        Me.listLic.RowsDefaultCellStyle = DataGridViewCellStyle26
        Me.listLic.RowTemplate.Height = 24
        Me.listLic.Size = New System.Drawing.Size(417, 147)
        Me.listLic.TabIndex = 53
        '
        'Column7
        '
        Me.Column7.HeaderText = "選択"
        Me.Column7.Name = "Column7"
        Me.Column7.Visible = False
        Me.Column7.Width = 50
        '
        'Column8
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column8.HeaderText = "種別"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 72
        '
        'Column9
        '
        Me.Column9.FillWeight = 130.0!
        Me.Column9.HeaderText = "ライセンスキー"
        Me.Column9.Name = "Column9"
        '
        'Column10
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column10.HeaderText = "適用"
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 75
        '
        'Column11
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column11.HeaderText = "適用日"
        Me.Column11.Name = "Column11"
        Me.Column11.Width = 75
        '
        'Column12
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column12.HeaderText = "終了日"
        Me.Column12.Name = "Column12"
        Me.Column12.Width = 75
        '
        '区分
        '
        Me.区分.HeaderText = "区分"
        Me.区分.Name = "区分"
        Me.区分.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(21, 20)
        Me.Label35.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(119, 15)
        Me.Label35.TabIndex = 52
        Me.Label35.Text = "●ライセンスの選択"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Black
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.TabPage3.Controls.Add(Me.GroupBox12)
        Me.TabPage3.Controls.Add(Me.back3)
        Me.TabPage3.Controls.Add(Me.next3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(454, 304)
        Me.TabPage3.TabIndex = 14
        Me.TabPage3.Text = "3"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(21, 20)
        Me.Label42.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(200, 15)
        Me.Label42.TabIndex = 54
        Me.Label42.Text = "●ライセンス情報の受け取り方法"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.RadioSaveFile)
        Me.GroupBox12.Controls.Add(Me.RadioSendMail)
        Me.GroupBox12.Location = New System.Drawing.Point(21, 79)
        Me.GroupBox12.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox12.Size = New System.Drawing.Size(414, 138)
        Me.GroupBox12.TabIndex = 53
        Me.GroupBox12.TabStop = False
        '
        'RadioSaveFile
        '
        Me.RadioSaveFile.AutoSize = True
        Me.RadioSaveFile.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioSaveFile.Location = New System.Drawing.Point(37, 85)
        Me.RadioSaveFile.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioSaveFile.Name = "RadioSaveFile"
        Me.RadioSaveFile.Size = New System.Drawing.Size(219, 20)
        Me.RadioSaveFile.TabIndex = 46
        Me.RadioSaveFile.Text = "ファイルとしてデスクトップに保存"
        Me.RadioSaveFile.UseVisualStyleBackColor = True
        '
        'RadioSendMail
        '
        Me.RadioSendMail.AutoSize = True
        Me.RadioSendMail.Checked = True
        Me.RadioSendMail.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioSendMail.Location = New System.Drawing.Point(37, 39)
        Me.RadioSendMail.Margin = New System.Windows.Forms.Padding(2)
        Me.RadioSendMail.Name = "RadioSendMail"
        Me.RadioSendMail.Size = New System.Drawing.Size(250, 20)
        Me.RadioSendMail.TabIndex = 45
        Me.RadioSendMail.TabStop = True
        Me.RadioSendMail.Text = "メールで受け取る（要メールアドレス）"
        Me.RadioSendMail.UseVisualStyleBackColor = True
        '
        'back3
        '
        Me.back3.BackColor = System.Drawing.Color.Black
        Me.back3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.back3.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.back3.ForeColor = System.Drawing.Color.White
        Me.back3.Location = New System.Drawing.Point(21, 253)
        Me.back3.Margin = New System.Windows.Forms.Padding(2)
        Me.back3.Name = "back3"
        Me.back3.Size = New System.Drawing.Size(206, 40)
        Me.back3.TabIndex = 52
        Me.back3.Text = "戻る"
        Me.back3.UseVisualStyleBackColor = False
        '
        'next3
        '
        Me.next3.BackColor = System.Drawing.Color.Black
        Me.next3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.next3.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.next3.ForeColor = System.Drawing.Color.White
        Me.next3.Location = New System.Drawing.Point(232, 253)
        Me.next3.Margin = New System.Windows.Forms.Padding(2)
        Me.next3.Name = "next3"
        Me.next3.Size = New System.Drawing.Size(206, 40)
        Me.next3.TabIndex = 51
        Me.next3.Text = "次へ"
        Me.next3.UseVisualStyleBackColor = False
        '
        'TabPageSetMail
        '
        Me.TabPageSetMail.BackColor = System.Drawing.Color.Black
        Me.TabPageSetMail.Controls.Add(Me.Label43)
        Me.TabPageSetMail.Controls.Add(Me.GroupBox13)
        Me.TabPageSetMail.Controls.Add(Me.Label45)
        Me.TabPageSetMail.Controls.Add(Me.nextSetMail)
        Me.TabPageSetMail.Controls.Add(Me.backSetMail)
        Me.TabPageSetMail.Location = New System.Drawing.Point(4, 22)
        Me.TabPageSetMail.Name = "TabPageSetMail"
        Me.TabPageSetMail.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSetMail.Size = New System.Drawing.Size(454, 304)
        Me.TabPageSetMail.TabIndex = 15
        Me.TabPageSetMail.Text = "setMail"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(36, 48)
        Me.Label43.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(301, 15)
        Me.Label43.TabIndex = 53
        Me.Label43.Text = "登録時に使用したメールアドレスを入力してください"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label44)
        Me.GroupBox13.Controls.Add(Me.setMail)
        Me.GroupBox13.Location = New System.Drawing.Point(21, 79)
        Me.GroupBox13.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox13.Size = New System.Drawing.Size(417, 138)
        Me.GroupBox13.TabIndex = 52
        Me.GroupBox13.TabStop = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(38, 66)
        Me.Label44.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(100, 16)
        Me.Label44.TabIndex = 21
        Me.Label44.Text = "メールアドレス"
        '
        'setMail
        '
        Me.setMail.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.setMail.Location = New System.Drawing.Point(162, 65)
        Me.setMail.Margin = New System.Windows.Forms.Padding(2)
        Me.setMail.MaxLength = 30
        Me.setMail.Name = "setMail"
        Me.setMail.Size = New System.Drawing.Size(240, 19)
        Me.setMail.TabIndex = 1
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(21, 20)
        Me.Label45.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(142, 15)
        Me.Label45.TabIndex = 51
        Me.Label45.Text = "●メールアドレスの入力"
        '
        'nextSetMail
        '
        Me.nextSetMail.BackColor = System.Drawing.Color.Black
        Me.nextSetMail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nextSetMail.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nextSetMail.ForeColor = System.Drawing.Color.White
        Me.nextSetMail.Location = New System.Drawing.Point(232, 253)
        Me.nextSetMail.Margin = New System.Windows.Forms.Padding(0)
        Me.nextSetMail.Name = "nextSetMail"
        Me.nextSetMail.Size = New System.Drawing.Size(206, 40)
        Me.nextSetMail.TabIndex = 49
        Me.nextSetMail.Text = "次へ"
        Me.nextSetMail.UseVisualStyleBackColor = False
        '
        'backSetMail
        '
        Me.backSetMail.BackColor = System.Drawing.Color.Black
        Me.backSetMail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.backSetMail.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.backSetMail.ForeColor = System.Drawing.Color.White
        Me.backSetMail.Location = New System.Drawing.Point(21, 253)
        Me.backSetMail.Margin = New System.Windows.Forms.Padding(0)
        Me.backSetMail.Name = "backSetMail"
        Me.backSetMail.Size = New System.Drawing.Size(206, 40)
        Me.backSetMail.TabIndex = 50
        Me.backSetMail.Text = "戻る"
        Me.backSetMail.UseVisualStyleBackColor = False
        '
        'TabPageBoot
        '
        Me.TabPageBoot.BackColor = System.Drawing.Color.Black
        Me.TabPageBoot.Controls.Add(Me.GroupBox18)
        Me.TabPageBoot.Controls.Add(Me.Label46)
        Me.TabPageBoot.Controls.Add(Me.GroupBox14)
        Me.TabPageBoot.Controls.Add(Me.Label48)
        Me.TabPageBoot.Controls.Add(Me.nextBoot)
        Me.TabPageBoot.Location = New System.Drawing.Point(4, 22)
        Me.TabPageBoot.Name = "TabPageBoot"
        Me.TabPageBoot.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageBoot.Size = New System.Drawing.Size(454, 304)
        Me.TabPageBoot.TabIndex = 16
        Me.TabPageBoot.Text = "Boot"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.ComboParentID)
        Me.GroupBox18.Controls.Add(Me.ComboParentName)
        Me.GroupBox18.Controls.Add(Me.Label63)
        Me.GroupBox18.Location = New System.Drawing.Point(21, 165)
        Me.GroupBox18.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox18.Size = New System.Drawing.Size(417, 73)
        Me.GroupBox18.TabIndex = 54
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Visible = False
        '
        'ComboParentID
        '
        Me.ComboParentID.FormattingEnabled = True
        Me.ComboParentID.Location = New System.Drawing.Point(160, 53)
        Me.ComboParentID.Name = "ComboParentID"
        Me.ComboParentID.Size = New System.Drawing.Size(248, 20)
        Me.ComboParentID.TabIndex = 23
        Me.ComboParentID.Visible = False
        '
        'ComboParentName
        '
        Me.ComboParentName.FormattingEnabled = True
        Me.ComboParentName.Location = New System.Drawing.Point(160, 31)
        Me.ComboParentName.Name = "ComboParentName"
        Me.ComboParentName.Size = New System.Drawing.Size(248, 20)
        Me.ComboParentName.TabIndex = 22
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.White
        Me.Label63.Location = New System.Drawing.Point(36, 30)
        Me.Label63.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(58, 16)
        Me.Label63.TabIndex = 21
        Me.Label63.Text = "販社ID"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.White
        Me.Label46.Location = New System.Drawing.Point(36, 48)
        Me.Label46.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(232, 15)
        Me.Label46.TabIndex = 53
        Me.Label46.Text = "指定された起動キーを入力してください"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label47)
        Me.GroupBox14.Controls.Add(Me.BootKey)
        Me.GroupBox14.Location = New System.Drawing.Point(21, 79)
        Me.GroupBox14.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox14.Size = New System.Drawing.Size(417, 73)
        Me.GroupBox14.TabIndex = 52
        Me.GroupBox14.TabStop = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.White
        Me.Label47.Location = New System.Drawing.Point(36, 30)
        Me.Label47.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(70, 16)
        Me.Label47.TabIndex = 21
        Me.Label47.Text = "起動キー"
        '
        'BootKey
        '
        Me.BootKey.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.BootKey.Location = New System.Drawing.Point(160, 29)
        Me.BootKey.Margin = New System.Windows.Forms.Padding(2)
        Me.BootKey.MaxLength = 30
        Me.BootKey.Name = "BootKey"
        Me.BootKey.Size = New System.Drawing.Size(240, 19)
        Me.BootKey.TabIndex = 1
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.Location = New System.Drawing.Point(21, 20)
        Me.Label48.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(76, 15)
        Me.Label48.TabIndex = 51
        Me.Label48.Text = "●起動キー"
        '
        'nextBoot
        '
        Me.nextBoot.BackColor = System.Drawing.Color.Black
        Me.nextBoot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nextBoot.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nextBoot.ForeColor = System.Drawing.Color.White
        Me.nextBoot.Location = New System.Drawing.Point(21, 253)
        Me.nextBoot.Margin = New System.Windows.Forms.Padding(0)
        Me.nextBoot.Name = "nextBoot"
        Me.nextBoot.Size = New System.Drawing.Size(417, 40)
        Me.nextBoot.TabIndex = 49
        Me.nextBoot.Text = "次へ"
        Me.nextBoot.UseVisualStyleBackColor = False
        '
        'TabPageIE
        '
        Me.TabPageIE.BackColor = System.Drawing.Color.Black
        Me.TabPageIE.Controls.Add(Me.Label49)
        Me.TabPageIE.Controls.Add(Me.GroupBox15)
        Me.TabPageIE.Controls.Add(Me.Label51)
        Me.TabPageIE.Controls.Add(Me.nextIE)
        Me.TabPageIE.Location = New System.Drawing.Point(4, 22)
        Me.TabPageIE.Name = "TabPageIE"
        Me.TabPageIE.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageIE.Size = New System.Drawing.Size(454, 304)
        Me.TabPageIE.TabIndex = 17
        Me.TabPageIE.Text = "IE"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Location = New System.Drawing.Point(36, 48)
        Me.Label49.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(168, 15)
        Me.Label49.TabIndex = 53
        Me.Label49.Text = "工事番号を入力して下さい"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label52)
        Me.GroupBox15.Controls.Add(Me.ConstNum2)
        Me.GroupBox15.Controls.Add(Me.Label50)
        Me.GroupBox15.Controls.Add(Me.ConstNum1)
        Me.GroupBox15.Location = New System.Drawing.Point(21, 79)
        Me.GroupBox15.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox15.Size = New System.Drawing.Size(417, 138)
        Me.GroupBox15.TabIndex = 52
        Me.GroupBox15.TabStop = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.White
        Me.Label52.Location = New System.Drawing.Point(38, 91)
        Me.Label52.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(145, 16)
        Me.Label52.TabIndex = 23
        Me.Label52.Text = "工事番号（再入力）"
        '
        'ConstNum2
        '
        Me.ConstNum2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.ConstNum2.Location = New System.Drawing.Point(195, 90)
        Me.ConstNum2.Margin = New System.Windows.Forms.Padding(2)
        Me.ConstNum2.MaxLength = 30
        Me.ConstNum2.Name = "ConstNum2"
        Me.ConstNum2.Size = New System.Drawing.Size(207, 19)
        Me.ConstNum2.TabIndex = 22
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.Location = New System.Drawing.Point(38, 46)
        Me.Label50.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(76, 16)
        Me.Label50.TabIndex = 21
        Me.Label50.Text = "工事番号"
        '
        'ConstNum1
        '
        Me.ConstNum1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.ConstNum1.Location = New System.Drawing.Point(195, 45)
        Me.ConstNum1.Margin = New System.Windows.Forms.Padding(2)
        Me.ConstNum1.MaxLength = 30
        Me.ConstNum1.Name = "ConstNum1"
        Me.ConstNum1.Size = New System.Drawing.Size(207, 19)
        Me.ConstNum1.TabIndex = 1
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.White
        Me.Label51.Location = New System.Drawing.Point(21, 20)
        Me.Label51.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(112, 15)
        Me.Label51.TabIndex = 51
        Me.Label51.Text = "●導入管理情報"
        '
        'nextIE
        '
        Me.nextIE.BackColor = System.Drawing.Color.Black
        Me.nextIE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.nextIE.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nextIE.ForeColor = System.Drawing.Color.White
        Me.nextIE.Location = New System.Drawing.Point(21, 253)
        Me.nextIE.Margin = New System.Windows.Forms.Padding(0)
        Me.nextIE.Name = "nextIE"
        Me.nextIE.Size = New System.Drawing.Size(417, 40)
        Me.nextIE.TabIndex = 49
        Me.nextIE.Text = "インストール"
        Me.nextIE.UseVisualStyleBackColor = False
        '
        'TabPageCoupon
        '
        Me.TabPageCoupon.BackColor = System.Drawing.Color.Black
        Me.TabPageCoupon.Controls.Add(Me.GroupBox17)
        Me.TabPageCoupon.Controls.Add(Me.Label53)
        Me.TabPageCoupon.Controls.Add(Me.backCoupon)
        Me.TabPageCoupon.Controls.Add(Me.GroupBox16)
        Me.TabPageCoupon.Controls.Add(Me.Label55)
        Me.TabPageCoupon.Controls.Add(Me.ButtonCoupon)
        Me.TabPageCoupon.Location = New System.Drawing.Point(4, 22)
        Me.TabPageCoupon.Name = "TabPageCoupon"
        Me.TabPageCoupon.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCoupon.Size = New System.Drawing.Size(454, 304)
        Me.TabPageCoupon.TabIndex = 18
        Me.TabPageCoupon.Text = "Coupon"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label56)
        Me.GroupBox17.Controls.Add(Me.TextBoxMail)
        Me.GroupBox17.Location = New System.Drawing.Point(21, 158)
        Me.GroupBox17.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox17.Size = New System.Drawing.Size(417, 73)
        Me.GroupBox17.TabIndex = 60
        Me.GroupBox17.TabStop = False
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.White
        Me.Label56.Location = New System.Drawing.Point(38, 32)
        Me.Label56.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(100, 16)
        Me.Label56.TabIndex = 21
        Me.Label56.Text = "メールアドレス"
        '
        'TextBoxMail
        '
        Me.TextBoxMail.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBoxMail.Location = New System.Drawing.Point(162, 31)
        Me.TextBoxMail.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxMail.MaxLength = 30
        Me.TextBoxMail.Name = "TextBoxMail"
        Me.TextBoxMail.Size = New System.Drawing.Size(240, 19)
        Me.TextBoxMail.TabIndex = 1
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.White
        Me.Label53.Location = New System.Drawing.Point(21, 134)
        Me.Label53.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(353, 15)
        Me.Label53.TabIndex = 59
        Me.Label53.Text = "●メールアドレスをお持ちの方は入力してください（オプション）"
        '
        'backCoupon
        '
        Me.backCoupon.BackColor = System.Drawing.Color.Black
        Me.backCoupon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.backCoupon.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.backCoupon.ForeColor = System.Drawing.Color.White
        Me.backCoupon.Location = New System.Drawing.Point(21, 253)
        Me.backCoupon.Margin = New System.Windows.Forms.Padding(0)
        Me.backCoupon.Name = "backCoupon"
        Me.backCoupon.Size = New System.Drawing.Size(206, 40)
        Me.backCoupon.TabIndex = 58
        Me.backCoupon.Text = "戻る"
        Me.backCoupon.UseVisualStyleBackColor = False
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Label54)
        Me.GroupBox16.Controls.Add(Me.TextBoxCoupon)
        Me.GroupBox16.Location = New System.Drawing.Point(21, 41)
        Me.GroupBox16.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox16.Size = New System.Drawing.Size(417, 74)
        Me.GroupBox16.TabIndex = 56
        Me.GroupBox16.TabStop = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.White
        Me.Label54.Location = New System.Drawing.Point(38, 32)
        Me.Label54.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(100, 16)
        Me.Label54.TabIndex = 21
        Me.Label54.Text = "クーポンコード"
        '
        'TextBoxCoupon
        '
        Me.TextBoxCoupon.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBoxCoupon.Location = New System.Drawing.Point(162, 31)
        Me.TextBoxCoupon.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxCoupon.MaxLength = 30
        Me.TextBoxCoupon.Name = "TextBoxCoupon"
        Me.TextBoxCoupon.Size = New System.Drawing.Size(240, 19)
        Me.TextBoxCoupon.TabIndex = 1
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.White
        Me.Label55.Location = New System.Drawing.Point(21, 20)
        Me.Label55.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(275, 15)
        Me.Label55.TabIndex = 55
        Me.Label55.Text = "●クーポンコードを入力してください（オプション）"
        '
        'ButtonCoupon
        '
        Me.ButtonCoupon.BackColor = System.Drawing.Color.Black
        Me.ButtonCoupon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCoupon.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonCoupon.ForeColor = System.Drawing.Color.White
        Me.ButtonCoupon.Location = New System.Drawing.Point(232, 253)
        Me.ButtonCoupon.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonCoupon.Name = "ButtonCoupon"
        Me.ButtonCoupon.Size = New System.Drawing.Size(206, 40)
        Me.ButtonCoupon.TabIndex = 54
        Me.ButtonCoupon.Text = "次へ"
        Me.ButtonCoupon.UseVisualStyleBackColor = False
        '
        'TabPagePremium
        '
        Me.TabPagePremium.BackColor = System.Drawing.Color.Black
        Me.TabPagePremium.Controls.Add(Me.Label61)
        Me.TabPagePremium.Controls.Add(Me.LicUser)
        Me.TabPagePremium.Controls.Add(Me.Button1)
        Me.TabPagePremium.Controls.Add(Me.Label62)
        Me.TabPagePremium.Controls.Add(Me.Label60)
        Me.TabPagePremium.Controls.Add(Me.Label58)
        Me.TabPagePremium.Controls.Add(Me.LicProtect)
        Me.TabPagePremium.Controls.Add(Me.LicTune)
        Me.TabPagePremium.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePremium.Name = "TabPagePremium"
        Me.TabPagePremium.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePremium.Size = New System.Drawing.Size(454, 304)
        Me.TabPagePremium.TabIndex = 19
        Me.TabPagePremium.Text = "Premium"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label61.Location = New System.Drawing.Point(40, 72)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(60, 23)
        Me.Label61.TabIndex = 61
        Me.Label61.Text = "UserID"
        '
        'LicUser
        '
        Me.LicUser.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LicUser.Location = New System.Drawing.Point(209, 69)
        Me.LicUser.Name = "LicUser"
        Me.LicUser.Size = New System.Drawing.Size(207, 30)
        Me.LicUser.TabIndex = 60
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Black
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(209, 248)
        Me.Button1.Margin = New System.Windows.Forms.Padding(0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(207, 40)
        Me.Button1.TabIndex = 59
        Me.Button1.Text = "インストール"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.White
        Me.Label62.Location = New System.Drawing.Point(19, 16)
        Me.Label62.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(119, 15)
        Me.Label62.TabIndex = 58
        Me.Label62.Text = "●ライセンスの入力"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label60.Location = New System.Drawing.Point(40, 199)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(63, 23)
        Me.Label60.TabIndex = 3
        Me.Label60.Text = "Protect"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label58.Location = New System.Drawing.Point(40, 135)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(46, 23)
        Me.Label58.TabIndex = 2
        Me.Label58.Text = "Tune"
        '
        'LicProtect
        '
        Me.LicProtect.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LicProtect.Location = New System.Drawing.Point(209, 196)
        Me.LicProtect.Name = "LicProtect"
        Me.LicProtect.Size = New System.Drawing.Size(207, 30)
        Me.LicProtect.TabIndex = 1
        '
        'LicTune
        '
        Me.LicTune.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LicTune.Location = New System.Drawing.Point(209, 132)
        Me.LicTune.Name = "LicTune"
        Me.LicTune.Size = New System.Drawing.Size(207, 30)
        Me.LicTune.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(48, 60)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(520, 19)
        Me.Label22.TabIndex = 43
        Me.Label22.Text = "適用するライセンスにチェックを入れ「次へ」ボタンをクリックしてください。"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(28, 25)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(154, 19)
        Me.Label18.TabIndex = 41
        Me.Label18.Text = "●ライセンスの選択"
        '
        'listLicense
        '
        Me.listLicense.AllowUserToAddRows = False
        Me.listLicense.AllowUserToDeleteRows = False
        Me.listLicense.AllowUserToResizeRows = False
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
        Me.listLicense.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle18
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.listLicense.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.listLicense.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.listLicense.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column3, Me.Column2, Me.Column4, Me.Column5, Me.Column6})
        Me.listLicense.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listLicense.Location = New System.Drawing.Point(26, 0)
        Me.listLicense.Name = "listLicense"
        Me.listLicense.RowHeadersVisible = False
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        Me.listLicense.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.listLicense.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.listLicense.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.listLicense.RowTemplate.Height = 24
        Me.listLicense.Size = New System.Drawing.Size(558, 170)
        Me.listLicense.TabIndex = 4
        '
        'Column1
        '
        Me.Column1.HeaderText = "選択"
        Me.Column1.Name = "Column1"
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.Width = 50
        '
        'Column3
        '
        Me.Column3.HeaderText = "種別"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 80
        '
        'Column2
        '
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle22
        Me.Column2.HeaderText = "ライセンスキー"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 110
        '
        'Column4
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column4.HeaderText = "適用"
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle21
        Me.Column5.HeaderText = "適用日"
        Me.Column5.Name = "Column5"
        '
        'Column6
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle24
        Me.Column6.HeaderText = "終了日"
        Me.Column6.Name = "Column6"
        '
        'nextBB2
        '
        Me.nextBB2.Location = New System.Drawing.Point(0, 0)
        Me.nextBB2.Name = "nextBB2"
        Me.nextBB2.Size = New System.Drawing.Size(75, 23)
        Me.nextBB2.TabIndex = 0
        '
        'backBB2
        '
        Me.backBB2.Location = New System.Drawing.Point(0, 0)
        Me.backBB2.Name = "backBB2"
        Me.backBB2.Size = New System.Drawing.Size(75, 23)
        Me.backBB2.TabIndex = 0
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(-3, 308)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(2)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(462, 24)
        Me.ProgressBar1.TabIndex = 43
        Me.ProgressBar1.Value = 10
        '
        'Install
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(456, 330)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Install"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "インストーラー"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPageB.ResumeLayout(False)
        Me.TabPageB.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPageBA.ResumeLayout(False)
        Me.TabPageBA.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPageBB.ResumeLayout(False)
        Me.TabPageBB.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPageMail.ResumeLayout(False)
        Me.TabPageMail.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPagePath.ResumeLayout(False)
        Me.TabPagePath.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPagePC.ResumeLayout(False)
        Me.TabPagePC.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPageInstall.ResumeLayout(False)
        Me.TabPageInstall.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPageAA.ResumeLayout(False)
        Me.TabPageAA.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPageA.ResumeLayout(False)
        Me.TabPageA.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabPageAB.ResumeLayout(False)
        Me.TabPageAB.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabPageList.ResumeLayout(False)
        Me.TabPageList.PerformLayout()
        CType(Me.listLic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabPageSetMail.ResumeLayout(False)
        Me.TabPageSetMail.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.TabPageBoot.ResumeLayout(False)
        Me.TabPageBoot.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.TabPageIE.ResumeLayout(False)
        Me.TabPageIE.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.TabPageCoupon.ResumeLayout(False)
        Me.TabPageCoupon.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.TabPagePremium.ResumeLayout(False)
        Me.TabPagePremium.PerformLayout()
        CType(Me.listLicense, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
