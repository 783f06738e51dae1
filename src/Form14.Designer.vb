Partial Class Form14
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextA As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents LaKasuZ As System.Windows.Forms.Label
    Friend WithEvents LaKensu As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents LaKaisu As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents LaImNa1 As System.Windows.Forms.Label
    Friend WithEvents LaImNa2 As System.Windows.Forms.Label
    Friend WithEvents LaImNa3 As System.Windows.Forms.Label
    Friend WithEvents LaImNa4 As System.Windows.Forms.Label
    Friend WithEvents LaImNa5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form14))
        Panel1 = New System.Windows.Forms.Panel
        PictureBox1 = New System.Windows.Forms.PictureBox
        PictureBox2 = New System.Windows.Forms.PictureBox
        PictureBox3 = New System.Windows.Forms.PictureBox
        PictureBox4 = New System.Windows.Forms.PictureBox
        PictureBox5 = New System.Windows.Forms.PictureBox
        TextA = New System.Windows.Forms.TextBox
        Timer1 = New System.Windows.Forms.Timer(components)
        Panel2 = New System.Windows.Forms.Panel
        Button4 = New System.Windows.Forms.Button
        Button3 = New System.Windows.Forms.Button
        Button2 = New System.Windows.Forms.Button
        PrintButton = New System.Windows.Forms.Button
        GroupBox1 = New System.Windows.Forms.GroupBox
        Panel5 = New System.Windows.Forms.Panel
        Label4 = New System.Windows.Forms.Label
        Label3 = New System.Windows.Forms.Label
        LaKasuZ = New System.Windows.Forms.Label
        LaKensu = New System.Windows.Forms.Label
        Label31 = New System.Windows.Forms.Label
        LaKaisu = New System.Windows.Forms.Label
        Label33 = New System.Windows.Forms.Label
        GroupBox2 = New System.Windows.Forms.GroupBox
        Button1 = New System.Windows.Forms.Button
        NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Label2 = New System.Windows.Forms.Label
        Label1 = New System.Windows.Forms.Label
        OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Panel3 = New System.Windows.Forms.Panel
        LaImNa1 = New System.Windows.Forms.Label
        LaImNa2 = New System.Windows.Forms.Label
        LaImNa3 = New System.Windows.Forms.Label
        LaImNa4 = New System.Windows.Forms.Label
        LaImNa5 = New System.Windows.Forms.Label
        GroupBox3 = New System.Windows.Forms.GroupBox
        RadioButton1 = New System.Windows.Forms.RadioButton
        Label5 = New System.Windows.Forms.Label
        Label6 = New System.Windows.Forms.Label
        Label7 = New System.Windows.Forms.Label
        Panel1.SuspendLayout()
        Panel2.SuspendLayout()
        GroupBox1.SuspendLayout()
        Panel5.SuspendLayout()
        GroupBox2.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Panel3.SuspendLayout()
        GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Panel1.BackColor = System.Drawing.Color.White
        Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Panel1.Controls.Add(PictureBox1)
        Panel1.Controls.Add(PictureBox2)
        Panel1.Controls.Add(PictureBox3)
        Panel1.Controls.Add(PictureBox4)
        Panel1.Controls.Add(PictureBox5)
        Panel1.Location = New System.Drawing.Point(48, 36)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(760, 574)
        Panel1.TabIndex = 5
        '
        'PictureBox1
        '
        PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        PictureBox1.Location = New System.Drawing.Point(624, 30)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New System.Drawing.Size(86, 514)
        PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox1.TabIndex = 6
        PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        PictureBox2.Location = New System.Drawing.Point(482, 30)
        PictureBox2.Name = "PictureBox2"
        PictureBox2.Size = New System.Drawing.Size(86, 514)
        PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox2.TabIndex = 5
        PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        PictureBox3.Location = New System.Drawing.Point(340, 30)
        PictureBox3.Name = "PictureBox3"
        PictureBox3.Size = New System.Drawing.Size(86, 514)
        PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox3.TabIndex = 7
        PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        PictureBox4.Location = New System.Drawing.Point(198, 30)
        PictureBox4.Name = "PictureBox4"
        PictureBox4.Size = New System.Drawing.Size(86, 514)
        PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox4.TabIndex = 8
        PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        PictureBox5.Location = New System.Drawing.Point(56, 30)
        PictureBox5.Name = "PictureBox5"
        PictureBox5.Size = New System.Drawing.Size(86, 514)
        PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox5.TabIndex = 9
        PictureBox5.TabStop = False
        '
        'TextA
        '
        TextA.AutoSize = False
        TextA.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(188, Byte), Integer))
        TextA.BorderStyle = System.Windows.Forms.BorderStyle.None
        TextA.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        TextA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(188, Byte), Integer))
        TextA.Location = New System.Drawing.Point(8, 568)
        TextA.Name = "TextA"
        TextA.Size = New System.Drawing.Size(16, 0)
        TextA.TabIndex = 127
        TextA.Text = "0"
        TextA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel2
        '
        Panel2.Controls.Add(Button4)
        Panel2.Controls.Add(Button3)
        Panel2.Controls.Add(Button2)
        Panel2.Controls.Add(PrintButton)
        Panel2.Location = New System.Drawing.Point(840, 424)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(112, 176)
        Panel2.TabIndex = 197
        '
        'Button4
        '
        Button4.BackColor = System.Drawing.Color.SlateGray
        Button4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Button4.ForeColor = System.Drawing.SystemColors.Info
        Button4.Location = New System.Drawing.Point(16, 128)
        Button4.Name = "Button4"
        Button4.Size = New System.Drawing.Size(80, 30)
        Button4.TabIndex = 184
        Button4.TabStop = False
        Button4.Text = "閉 じ る"
        '
        'Button3
        '
        Button3.BackColor = System.Drawing.Color.LightSlateGray
        Button3.Enabled = False
        Button3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Button3.ForeColor = System.Drawing.SystemColors.Info
        Button3.Location = New System.Drawing.Point(16, 88)
        Button3.Name = "Button3"
        Button3.Size = New System.Drawing.Size(80, 30)
        Button3.TabIndex = 183
        Button3.TabStop = False
        Button3.Text = "前 の 句"
        '
        'Button2
        '
        Button2.BackColor = System.Drawing.Color.LightSlateGray
        Button2.Enabled = False
        Button2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Button2.ForeColor = System.Drawing.SystemColors.Info
        Button2.Location = New System.Drawing.Point(16, 56)
        Button2.Name = "Button2"
        Button2.Size = New System.Drawing.Size(80, 30)
        Button2.TabIndex = 182
        Button2.TabStop = False
        Button2.Text = "次 の 句"
        '
        'PrintButton
        '
        PrintButton.BackColor = System.Drawing.Color.SteelBlue
        PrintButton.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        PrintButton.ForeColor = System.Drawing.SystemColors.Info
        PrintButton.Location = New System.Drawing.Point(8, 8)
        PrintButton.Name = "PrintButton"
        PrintButton.Size = New System.Drawing.Size(96, 30)
        PrintButton.TabIndex = 181
        PrintButton.TabStop = False
        PrintButton.Text = "印刷表示"
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Panel5)
        GroupBox1.Location = New System.Drawing.Point(832, 64)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(120, 160)
        GroupBox1.TabIndex = 201
        GroupBox1.TabStop = False
        '
        'Panel5
        '
        Panel5.Controls.Add(Label4)
        Panel5.Controls.Add(Label3)
        Panel5.Controls.Add(LaKasuZ)
        Panel5.Controls.Add(LaKensu)
        Panel5.Controls.Add(Label31)
        Panel5.Controls.Add(LaKaisu)
        Panel5.Controls.Add(Label33)
        Panel5.Location = New System.Drawing.Point(4, 8)
        Panel5.Name = "Panel5"
        Panel5.Size = New System.Drawing.Size(110, 144)
        Panel5.TabIndex = 0
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.SystemColors.Info
        Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Label4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label4.ForeColor = System.Drawing.SystemColors.Highlight
        Label4.Location = New System.Drawing.Point(38, 120)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(40, 18)
        Label4.TabIndex = 190
        Label4.Text = "0"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label3.ForeColor = System.Drawing.Color.MediumBlue
        Label3.Location = New System.Drawing.Point(20, 104)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(80, 12)
        Label3.TabIndex = 189
        Label3.Text = "画像サンプル"
        Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaKasuZ
        '
        LaKasuZ.BackColor = System.Drawing.SystemColors.Info
        LaKasuZ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        LaKasuZ.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        LaKasuZ.ForeColor = System.Drawing.SystemColors.Highlight
        LaKasuZ.Location = New System.Drawing.Point(4, 26)
        LaKasuZ.Name = "LaKasuZ"
        LaKasuZ.Size = New System.Drawing.Size(48, 18)
        LaKasuZ.TabIndex = 188
        LaKasuZ.Text = "0"
        LaKasuZ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaKensu
        '
        LaKensu.BackColor = System.Drawing.SystemColors.Info
        LaKensu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        LaKensu.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        LaKensu.ForeColor = System.Drawing.SystemColors.Highlight
        LaKensu.Location = New System.Drawing.Point(32, 72)
        LaKensu.Name = "LaKensu"
        LaKensu.Size = New System.Drawing.Size(48, 18)
        LaKensu.TabIndex = 183
        LaKensu.Text = "0"
        LaKensu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Label31.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label31.ForeColor = System.Drawing.SystemColors.Highlight
        Label31.Location = New System.Drawing.Point(32, 56)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(46, 12)
        Label31.TabIndex = 184
        Label31.Text = "俳句数"
        Label31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaKaisu
        '
        LaKaisu.BackColor = System.Drawing.SystemColors.Info
        LaKaisu.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        LaKaisu.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        LaKaisu.ForeColor = System.Drawing.SystemColors.Highlight
        LaKaisu.Location = New System.Drawing.Point(58, 26)
        LaKaisu.Name = "LaKaisu"
        LaKaisu.Size = New System.Drawing.Size(48, 18)
        LaKaisu.TabIndex = 185
        LaKaisu.Text = "0"
        LaKaisu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Label33.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label33.ForeColor = System.Drawing.SystemColors.Highlight
        Label33.Location = New System.Drawing.Point(12, 10)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(86, 12)
        Label33.TabIndex = 187
        Label33.Text = "頁 数      表 示"
        '
        'GroupBox2
        '
        GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(188, Byte), Integer))
        GroupBox2.Controls.Add(Button1)
        GroupBox2.Controls.Add(NumericUpDown2)
        GroupBox2.Controls.Add(NumericUpDown1)
        GroupBox2.Controls.Add(Label2)
        GroupBox2.Controls.Add(Label1)
        GroupBox2.Location = New System.Drawing.Point(828, 280)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(134, 128)
        GroupBox2.TabIndex = 203
        GroupBox2.TabStop = False
        '
        'Button1
        '
        Button1.BackColor = System.Drawing.Color.CadetBlue
        Button1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Button1.ForeColor = System.Drawing.SystemColors.Info
        Button1.Location = New System.Drawing.Point(20, 84)
        Button1.Name = "Button1"
        Button1.Size = New System.Drawing.Size(96, 30)
        Button1.TabIndex = 181
        Button1.TabStop = False
        Button1.Text = "俳句表示"
        '
        'NumericUpDown2
        '
        NumericUpDown2.BackColor = System.Drawing.Color.Ivory
        NumericUpDown2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NumericUpDown2.Location = New System.Drawing.Point(66, 48)
        NumericUpDown2.Name = "NumericUpDown2"
        NumericUpDown2.ReadOnly = True
        NumericUpDown2.Size = New System.Drawing.Size(56, 22)
        NumericUpDown2.TabIndex = 167
        NumericUpDown2.TabStop = False
        NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        NumericUpDown2.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'NumericUpDown1
        '
        NumericUpDown1.BackColor = System.Drawing.Color.Ivory
        NumericUpDown1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        NumericUpDown1.Location = New System.Drawing.Point(66, 16)
        NumericUpDown1.Name = "NumericUpDown1"
        NumericUpDown1.ReadOnly = True
        NumericUpDown1.Size = New System.Drawing.Size(56, 22)
        NumericUpDown1.TabIndex = 166
        NumericUpDown1.TabStop = False
        NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        NumericUpDown1.Value = New Decimal(New Integer() {28, 0, 0, 0})
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Label2.Location = New System.Drawing.Point(4, 52)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(64, 16)
        Label2.TabIndex = 7
        Label2.Text = "上下調整"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Label1.Location = New System.Drawing.Point(4, 20)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(64, 16)
        Label1.TabIndex = 6
        Label1.Text = "左右調整"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Panel3.Controls.Add(LaImNa1)
        Panel3.Controls.Add(LaImNa2)
        Panel3.Controls.Add(LaImNa3)
        Panel3.Controls.Add(LaImNa4)
        Panel3.Controls.Add(LaImNa5)
        Panel3.Location = New System.Drawing.Point(48, 8)
        Panel3.Name = "Panel3"
        Panel3.Size = New System.Drawing.Size(760, 24)
        Panel3.TabIndex = 205
        Panel3.Visible = False
        '
        'LaImNa1
        '
        LaImNa1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LaImNa1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        LaImNa1.ForeColor = System.Drawing.Color.Black
        LaImNa1.Location = New System.Drawing.Point(616, 4)
        LaImNa1.Name = "LaImNa1"
        LaImNa1.Size = New System.Drawing.Size(136, 16)
        LaImNa1.TabIndex = 205
        '
        'LaImNa2
        '
        LaImNa2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LaImNa2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        LaImNa2.ForeColor = System.Drawing.Color.Black
        LaImNa2.Location = New System.Drawing.Point(467, 4)
        LaImNa2.Name = "LaImNa2"
        LaImNa2.Size = New System.Drawing.Size(136, 16)
        LaImNa2.TabIndex = 206
        '
        'LaImNa3
        '
        LaImNa3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LaImNa3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        LaImNa3.ForeColor = System.Drawing.Color.Black
        LaImNa3.Location = New System.Drawing.Point(322, 4)
        LaImNa3.Name = "LaImNa3"
        LaImNa3.Size = New System.Drawing.Size(132, 16)
        LaImNa3.TabIndex = 207
        '
        'LaImNa4
        '
        LaImNa4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LaImNa4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        LaImNa4.ForeColor = System.Drawing.Color.Black
        LaImNa4.Location = New System.Drawing.Point(173, 4)
        LaImNa4.Name = "LaImNa4"
        LaImNa4.Size = New System.Drawing.Size(136, 16)
        LaImNa4.TabIndex = 208
        '
        'LaImNa5
        '
        LaImNa5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        LaImNa5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        LaImNa5.ForeColor = System.Drawing.Color.Black
        LaImNa5.Location = New System.Drawing.Point(24, 4)
        LaImNa5.Name = "LaImNa5"
        LaImNa5.Size = New System.Drawing.Size(136, 16)
        LaImNa5.TabIndex = 209
        '
        'GroupBox3
        '
        GroupBox3.Controls.Add(RadioButton1)
        GroupBox3.Location = New System.Drawing.Point(848, 232)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(88, 40)
        GroupBox3.TabIndex = 206
        GroupBox3.TabStop = False
        '
        'RadioButton1
        '
        RadioButton1.AutoCheck = False
        RadioButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(188, Byte), Integer))
        RadioButton1.CausesValidation = False
        RadioButton1.Checked = True
        RadioButton1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        RadioButton1.ForeColor = System.Drawing.Color.MidnightBlue
        RadioButton1.Location = New System.Drawing.Point(10, 11)
        RadioButton1.Name = "RadioButton1"
        RadioButton1.Size = New System.Drawing.Size(72, 26)
        RadioButton1.TabIndex = 203
        RadioButton1.Text = "作 者"
        RadioButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label5.ForeColor = System.Drawing.Color.MidnightBlue
        Label5.Location = New System.Drawing.Point(168, 624)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(536, 16)
        Label5.TabIndex = 207
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Label6.Location = New System.Drawing.Point(824, 20)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(136, 16)
        Label6.TabIndex = 208
        Label6.Text = "修正表示選択画面で"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Label7.Location = New System.Drawing.Point(824, 40)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(136, 16)
        Label7.TabIndex = 209
        Label7.Text = "選択した句を表示印刷"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form14
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(994, 655)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Label5)
        Me.Controls.Add(GroupBox3)
        Me.Controls.Add(Panel3)
        Me.Controls.Add(GroupBox2)
        Me.Controls.Add(TextA)
        Me.Controls.Add(GroupBox1)
        Me.Controls.Add(Panel2)
        Me.Controls.Add(Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form14"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "　五句印刷"
        Panel1.ResumeLayout(False)
        Panel2.ResumeLayout(False)
        GroupBox1.ResumeLayout(False)
        Panel5.ResumeLayout(False)
        GroupBox2.ResumeLayout(False)
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Panel3.ResumeLayout(False)
        GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
