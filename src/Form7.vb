Option Strict Off
Option Explicit On
Imports System.ComponentModel
Partial Public Class Form7
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form7))
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.ButtonBaB = New System.Windows.Forms.Button
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.LaFont1 = New System.Windows.Forms.Label
        Me.LaFont2 = New System.Windows.Forms.Label
        Me.LaFont3 = New System.Windows.Forms.Label
        Me.LaFont4 = New System.Windows.Forms.Label
        Me.LaFont5 = New System.Windows.Forms.Label
        Me.LaSiz1 = New System.Windows.Forms.Label
        Me.LaSiz2 = New System.Windows.Forms.Label
        Me.LaSiz3 = New System.Windows.Forms.Label
        Me.LaSiz4 = New System.Windows.Forms.Label
        Me.LaSiz5 = New System.Windows.Forms.Label
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ButtonBa = New System.Windows.Forms.Button
        Me.LaHyoA = New System.Windows.Forms.Label
        Me.LaHyoB = New System.Windows.Forms.Label
        Me.LaHyoC = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.DataGrid5 = New System.Windows.Forms.DataGrid
        Me.DataGrid4 = New System.Windows.Forms.DataGrid
        Me.DataGrid2 = New System.Windows.Forms.DataGrid
        Me.DataGrid3 = New System.Windows.Forms.DataGrid
        Me.TextA = New System.Windows.Forms.TextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.TextBun = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.LaSagyo = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextNo = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextUzer = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.RadioHelp = New System.Windows.Forms.RadioButton
        Me.LaHelp = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextHyodai = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGrid5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Info
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(272, 512)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(192, 29)
        Me.Label6.TabIndex = 20
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.Label20.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.Info
        Me.Label20.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label20.Location = New System.Drawing.Point(0, 630)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(1000, 76)
        Me.Label20.TabIndex = 26
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.CadetBlue
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.Info
        Me.Button1.Location = New System.Drawing.Point(384, 568)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 28)
        Me.Button1.TabIndex = 28
        Me.Button1.TabStop = False
        Me.Button1.Text = "登　録"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.SteelBlue
        Me.Button2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.Info
        Me.Button2.Location = New System.Drawing.Point(304, 568)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 28)
        Me.Button2.TabIndex = 29
        Me.Button2.TabStop = False
        Me.Button2.Text = "クリア"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.CadetBlue
        Me.Button3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.ForeColor = System.Drawing.SystemColors.Info
        Me.Button3.Location = New System.Drawing.Point(224, 568)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 28)
        Me.Button3.TabIndex = 30
        Me.Button3.TabStop = False
        Me.Button3.Text = "削　除"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.ButtonBaB)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.ButtonBa)
        Me.Panel1.Controls.Add(Me.LaHyoA)
        Me.Panel1.Controls.Add(Me.LaHyoB)
        Me.Panel1.Controls.Add(Me.LaHyoC)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.ComboBox2)
        Me.Panel1.Location = New System.Drawing.Point(480, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(492, 596)
        Me.Panel1.TabIndex = 78
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label10.Location = New System.Drawing.Point(240, 538)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 16)
        Me.Label10.TabIndex = 200
        Me.Label10.Text = "プリンター指定"
        '
        'ButtonBaB
        '
        Me.ButtonBaB.BackColor = System.Drawing.SystemColors.Info
        Me.ButtonBaB.BackgroundImage = CType(resources.GetObject("ButtonBaB.BackgroundImage"), System.Drawing.Image)
        Me.ButtonBaB.Enabled = False
        Me.ButtonBaB.Font = New System.Drawing.Font("正調祥南行書体", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonBaB.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonBaB.Location = New System.Drawing.Point(396, 16)
        Me.ButtonBaB.Name = "ButtonBaB"
        Me.ButtonBaB.Size = New System.Drawing.Size(80, 500)
        Me.ButtonBaB.TabIndex = 161
        Me.ButtonBaB.TabStop = False
        Me.ButtonBaB.Text = "　"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.Info
        Me.ComboBox1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox1.ForeColor = System.Drawing.SystemColors.MenuText
        Me.ComboBox1.Location = New System.Drawing.Point(20, 328)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(120, 23)
        Me.ComboBox1.TabIndex = 159
        Me.ComboBox1.TabStop = False
        Me.ComboBox1.Text = "文字設定表示"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LaFont1)
        Me.GroupBox3.Controls.Add(Me.LaFont2)
        Me.GroupBox3.Controls.Add(Me.LaFont3)
        Me.GroupBox3.Controls.Add(Me.LaFont4)
        Me.GroupBox3.Controls.Add(Me.LaFont5)
        Me.GroupBox3.Controls.Add(Me.LaSiz1)
        Me.GroupBox3.Controls.Add(Me.LaSiz2)
        Me.GroupBox3.Controls.Add(Me.LaSiz3)
        Me.GroupBox3.Controls.Add(Me.LaSiz4)
        Me.GroupBox3.Controls.Add(Me.LaSiz5)
        Me.GroupBox3.Controls.Add(Me.RadioButton10)
        Me.GroupBox3.Controls.Add(Me.RadioButton11)
        Me.GroupBox3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox3.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(136, 304)
        Me.GroupBox3.TabIndex = 144
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "自分流設定"
        '
        'LaFont1
        '
        Me.LaFont1.BackColor = System.Drawing.SystemColors.Info
        Me.LaFont1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LaFont1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LaFont1.Location = New System.Drawing.Point(8, 30)
        Me.LaFont1.Name = "LaFont1"
        Me.LaFont1.Size = New System.Drawing.Size(120, 18)
        Me.LaFont1.TabIndex = 144
        Me.LaFont1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LaFont2
        '
        Me.LaFont2.BackColor = System.Drawing.SystemColors.Info
        Me.LaFont2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LaFont2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LaFont2.Location = New System.Drawing.Point(8, 72)
        Me.LaFont2.Name = "LaFont2"
        Me.LaFont2.Size = New System.Drawing.Size(120, 18)
        Me.LaFont2.TabIndex = 145
        Me.LaFont2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LaFont3
        '
        Me.LaFont3.BackColor = System.Drawing.SystemColors.Info
        Me.LaFont3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LaFont3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LaFont3.Location = New System.Drawing.Point(8, 114)
        Me.LaFont3.Name = "LaFont3"
        Me.LaFont3.Size = New System.Drawing.Size(120, 18)
        Me.LaFont3.TabIndex = 146
        Me.LaFont3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LaFont4
        '
        Me.LaFont4.BackColor = System.Drawing.SystemColors.Info
        Me.LaFont4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LaFont4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LaFont4.Location = New System.Drawing.Point(8, 156)
        Me.LaFont4.Name = "LaFont4"
        Me.LaFont4.Size = New System.Drawing.Size(120, 18)
        Me.LaFont4.TabIndex = 147
        Me.LaFont4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LaFont5
        '
        Me.LaFont5.BackColor = System.Drawing.SystemColors.Info
        Me.LaFont5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LaFont5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LaFont5.Location = New System.Drawing.Point(8, 198)
        Me.LaFont5.Name = "LaFont5"
        Me.LaFont5.Size = New System.Drawing.Size(120, 18)
        Me.LaFont5.TabIndex = 148
        Me.LaFont5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LaSiz1
        '
        Me.LaSiz1.BackColor = System.Drawing.SystemColors.Info
        Me.LaSiz1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LaSiz1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LaSiz1.Location = New System.Drawing.Point(80, 48)
        Me.LaSiz1.Name = "LaSiz1"
        Me.LaSiz1.Size = New System.Drawing.Size(48, 18)
        Me.LaSiz1.TabIndex = 149
        Me.LaSiz1.Text = "0"
        Me.LaSiz1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'LaSiz2
        '
        Me.LaSiz2.BackColor = System.Drawing.SystemColors.Info
        Me.LaSiz2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LaSiz2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LaSiz2.Location = New System.Drawing.Point(80, 90)
        Me.LaSiz2.Name = "LaSiz2"
        Me.LaSiz2.Size = New System.Drawing.Size(48, 18)
        Me.LaSiz2.TabIndex = 150
        Me.LaSiz2.Text = "0"
        Me.LaSiz2.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'LaSiz3
        '
        Me.LaSiz3.BackColor = System.Drawing.SystemColors.Info
        Me.LaSiz3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LaSiz3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LaSiz3.Location = New System.Drawing.Point(80, 132)
        Me.LaSiz3.Name = "LaSiz3"
        Me.LaSiz3.Size = New System.Drawing.Size(48, 18)
        Me.LaSiz3.TabIndex = 151
        Me.LaSiz3.Text = "0"
        Me.LaSiz3.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'LaSiz4
        '
        Me.LaSiz4.BackColor = System.Drawing.SystemColors.Info
        Me.LaSiz4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LaSiz4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LaSiz4.Location = New System.Drawing.Point(80, 174)
        Me.LaSiz4.Name = "LaSiz4"
        Me.LaSiz4.Size = New System.Drawing.Size(48, 18)
        Me.LaSiz4.TabIndex = 152
        Me.LaSiz4.Text = "0"
        Me.LaSiz4.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'LaSiz5
        '
        Me.LaSiz5.BackColor = System.Drawing.SystemColors.Info
        Me.LaSiz5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LaSiz5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LaSiz5.Location = New System.Drawing.Point(80, 216)
        Me.LaSiz5.Name = "LaSiz5"
        Me.LaSiz5.Size = New System.Drawing.Size(48, 18)
        Me.LaSiz5.TabIndex = 153
        Me.LaSiz5.Text = "0"
        Me.LaSiz5.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoCheck = False
        Me.RadioButton10.Enabled = False
        Me.RadioButton10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton10.Location = New System.Drawing.Point(20, 248)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(104, 22)
        Me.RadioButton10.TabIndex = 155
        Me.RadioButton10.Text = "自分流表示"
        Me.RadioButton10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoCheck = False
        Me.RadioButton11.Enabled = False
        Me.RadioButton11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton11.Location = New System.Drawing.Point(20, 276)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(104, 22)
        Me.RadioButton11.TabIndex = 157
        Me.RadioButton11.Text = "自分流印刷"
        Me.RadioButton11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton5)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(8, 360)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(144, 168)
        Me.GroupBox1.TabIndex = 130
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "文字設定"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoCheck = False
        Me.RadioButton1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(18, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(116, 22)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "分類表示文字"
        Me.RadioButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoCheck = False
        Me.RadioButton2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(18, 52)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(116, 22)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "短冊表示文字"
        Me.RadioButton2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoCheck = False
        Me.RadioButton3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(18, 80)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(116, 22)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "選択編集画面"
        Me.RadioButton3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoCheck = False
        Me.RadioButton4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(18, 108)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(116, 22)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "印刷編集画面"
        Me.RadioButton4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoCheck = False
        Me.RadioButton5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton5.Location = New System.Drawing.Point(18, 136)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(116, 22)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.Text = "同上作者名"
        Me.RadioButton5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("有澤太楷書", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(360, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 64)
        Me.Label1.TabIndex = 67
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("有澤太楷書", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(360, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 88)
        Me.Label2.TabIndex = 70
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("有澤太楷書", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(360, 208)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 136)
        Me.Label3.TabIndex = 69
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("有澤太楷書", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(360, 360)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 136)
        Me.Label4.TabIndex = 68
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ButtonBa
        '
        Me.ButtonBa.BackColor = System.Drawing.SystemColors.Info
        Me.ButtonBa.BackgroundImage = CType(resources.GetObject("ButtonBa.BackgroundImage"), System.Drawing.Image)
        Me.ButtonBa.Enabled = False
        Me.ButtonBa.Font = New System.Drawing.Font("正調祥南行書体", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonBa.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonBa.Location = New System.Drawing.Point(276, 16)
        Me.ButtonBa.Name = "ButtonBa"
        Me.ButtonBa.Size = New System.Drawing.Size(80, 500)
        Me.ButtonBa.TabIndex = 65
        Me.ButtonBa.TabStop = False
        Me.ButtonBa.Text = "　"
        '
        'LaHyoA
        '
        Me.LaHyoA.BackColor = System.Drawing.Color.Beige
        Me.LaHyoA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaHyoA.Font = New System.Drawing.Font("有澤太楷書", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LaHyoA.ForeColor = System.Drawing.Color.Black
        Me.LaHyoA.Location = New System.Drawing.Point(216, 16)
        Me.LaHyoA.Name = "LaHyoA"
        Me.LaHyoA.Size = New System.Drawing.Size(48, 376)
        Me.LaHyoA.TabIndex = 128
        Me.LaHyoA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaHyoB
        '
        Me.LaHyoB.BackColor = System.Drawing.Color.Beige
        Me.LaHyoB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaHyoB.Font = New System.Drawing.Font("有澤太楷書", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LaHyoB.ForeColor = System.Drawing.Color.Black
        Me.LaHyoB.Location = New System.Drawing.Point(160, 16)
        Me.LaHyoB.Name = "LaHyoB"
        Me.LaHyoB.Size = New System.Drawing.Size(48, 344)
        Me.LaHyoB.TabIndex = 129
        Me.LaHyoB.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LaHyoC
        '
        Me.LaHyoC.BackColor = System.Drawing.Color.Beige
        Me.LaHyoC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaHyoC.Font = New System.Drawing.Font("有澤太楷書", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LaHyoC.ForeColor = System.Drawing.Color.Black
        Me.LaHyoC.Location = New System.Drawing.Point(169, 376)
        Me.LaHyoC.Name = "LaHyoC"
        Me.LaHyoC.Size = New System.Drawing.Size(32, 80)
        Me.LaHyoC.TabIndex = 132
        Me.LaHyoC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.CadetBlue
        Me.Button5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button5.ForeColor = System.Drawing.SystemColors.Info
        Me.Button5.Location = New System.Drawing.Point(104, 550)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(88, 28)
        Me.Button5.TabIndex = 157
        Me.Button5.TabStop = False
        Me.Button5.Text = "設定保存"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.SteelBlue
        Me.Button6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button6.ForeColor = System.Drawing.SystemColors.Info
        Me.Button6.Location = New System.Drawing.Point(40, 550)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(64, 28)
        Me.Button6.TabIndex = 158
        Me.Button6.TabStop = False
        Me.Button6.Text = "クリア"
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.Color.LightYellow
        Me.ComboBox2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ComboBox2.ItemHeight = 13
        Me.ComboBox2.Location = New System.Drawing.Point(240, 554)
        Me.ComboBox2.MaxDropDownItems = 15
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(136, 21)
        Me.ComboBox2.TabIndex = 199
        Me.ComboBox2.TabStop = False
        Me.ComboBox2.Text = "　プリンター指定"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSlateGray
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Ivory
        Me.Label7.Location = New System.Drawing.Point(664, 648)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 32)
        Me.Label7.TabIndex = 160
        Me.Label7.Text = "各 設 定"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Beige
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.DataGrid5)
        Me.Panel2.Controls.Add(Me.DataGrid4)
        Me.Panel2.Controls.Add(Me.DataGrid2)
        Me.Panel2.Controls.Add(Me.DataGrid3)
        Me.Panel2.Location = New System.Drawing.Point(64, 32)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(404, 360)
        Me.Panel2.TabIndex = 1
        '
        'DataGrid5
        '
        Me.DataGrid5.AllowSorting = False
        Me.DataGrid5.AlternatingBackColor = System.Drawing.Color.White
        Me.DataGrid5.BackColor = System.Drawing.Color.White
        Me.DataGrid5.BackgroundColor = System.Drawing.Color.Ivory
        Me.DataGrid5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid5.CaptionBackColor = System.Drawing.Color.DarkSlateBlue
        Me.DataGrid5.CaptionForeColor = System.Drawing.Color.Lavender
        Me.DataGrid5.CaptionVisible = False
        Me.DataGrid5.DataMember = ""
        Me.DataGrid5.FlatMode = True
        Me.DataGrid5.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.DataGrid5.ForeColor = System.Drawing.Color.Black
        Me.DataGrid5.GridLineColor = System.Drawing.Color.Wheat
        Me.DataGrid5.HeaderBackColor = System.Drawing.Color.CadetBlue
        Me.DataGrid5.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.DataGrid5.HeaderForeColor = System.Drawing.Color.Black
        Me.DataGrid5.LinkColor = System.Drawing.Color.DarkSlateBlue
        Me.DataGrid5.Location = New System.Drawing.Point(180, 264)
        Me.DataGrid5.Name = "DataGrid5"
        Me.DataGrid5.ParentRowsBackColor = System.Drawing.Color.Ivory
        Me.DataGrid5.ParentRowsForeColor = System.Drawing.Color.Black
        Me.DataGrid5.ReadOnly = True
        Me.DataGrid5.SelectionBackColor = System.Drawing.Color.Wheat
        Me.DataGrid5.SelectionForeColor = System.Drawing.Color.DarkSlateBlue
        Me.DataGrid5.Size = New System.Drawing.Size(199, 80)
        Me.DataGrid5.TabIndex = 91
        Me.DataGrid5.TabStop = False
        '
        'DataGrid4
        '
        Me.DataGrid4.AllowSorting = False
        Me.DataGrid4.AlternatingBackColor = System.Drawing.Color.White
        Me.DataGrid4.BackColor = System.Drawing.Color.White
        Me.DataGrid4.BackgroundColor = System.Drawing.Color.Ivory
        Me.DataGrid4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid4.CaptionBackColor = System.Drawing.Color.DarkSlateBlue
        Me.DataGrid4.CaptionForeColor = System.Drawing.Color.Lavender
        Me.DataGrid4.CaptionVisible = False
        Me.DataGrid4.DataMember = ""
        Me.DataGrid4.FlatMode = True
        Me.DataGrid4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.DataGrid4.ForeColor = System.Drawing.Color.Black
        Me.DataGrid4.GridLineColor = System.Drawing.Color.Wheat
        Me.DataGrid4.HeaderBackColor = System.Drawing.Color.CadetBlue
        Me.DataGrid4.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.DataGrid4.HeaderForeColor = System.Drawing.Color.Black
        Me.DataGrid4.LinkColor = System.Drawing.Color.DarkSlateBlue
        Me.DataGrid4.Location = New System.Drawing.Point(180, 16)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.ParentRowsBackColor = System.Drawing.Color.Ivory
        Me.DataGrid4.ParentRowsForeColor = System.Drawing.Color.Black
        Me.DataGrid4.ReadOnly = True
        Me.DataGrid4.SelectionBackColor = System.Drawing.Color.Wheat
        Me.DataGrid4.SelectionForeColor = System.Drawing.Color.DarkSlateBlue
        Me.DataGrid4.Size = New System.Drawing.Size(209, 219)
        Me.DataGrid4.TabIndex = 90
        Me.DataGrid4.TabStop = False
        '
        'DataGrid2
        '
        Me.DataGrid2.AllowSorting = False
        Me.DataGrid2.BackgroundColor = System.Drawing.Color.Ivory
        Me.DataGrid2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid2.CaptionVisible = False
        Me.DataGrid2.DataMember = ""
        Me.DataGrid2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid2.Location = New System.Drawing.Point(16, 16)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.ReadOnly = True
        Me.DataGrid2.Size = New System.Drawing.Size(144, 159)
        Me.DataGrid2.TabIndex = 89
        Me.DataGrid2.TabStop = False
        '
        'DataGrid3
        '
        Me.DataGrid3.AllowSorting = False
        Me.DataGrid3.AlternatingBackColor = System.Drawing.Color.White
        Me.DataGrid3.BackColor = System.Drawing.Color.White
        Me.DataGrid3.BackgroundColor = System.Drawing.Color.Ivory
        Me.DataGrid3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGrid3.CaptionBackColor = System.Drawing.Color.DarkSlateBlue
        Me.DataGrid3.CaptionForeColor = System.Drawing.Color.Lavender
        Me.DataGrid3.CaptionVisible = False
        Me.DataGrid3.DataMember = ""
        Me.DataGrid3.FlatMode = True
        Me.DataGrid3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.DataGrid3.ForeColor = System.Drawing.Color.Black
        Me.DataGrid3.GridLineColor = System.Drawing.Color.Wheat
        Me.DataGrid3.HeaderBackColor = System.Drawing.Color.CadetBlue
        Me.DataGrid3.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.DataGrid3.HeaderForeColor = System.Drawing.Color.Black
        Me.DataGrid3.LinkColor = System.Drawing.Color.DarkSlateBlue
        Me.DataGrid3.Location = New System.Drawing.Point(16, 184)
        Me.DataGrid3.Name = "DataGrid3"
        Me.DataGrid3.ParentRowsBackColor = System.Drawing.Color.Ivory
        Me.DataGrid3.ParentRowsForeColor = System.Drawing.Color.Black
        Me.DataGrid3.ReadOnly = True
        Me.DataGrid3.SelectionBackColor = System.Drawing.Color.Wheat
        Me.DataGrid3.SelectionForeColor = System.Drawing.Color.DarkSlateBlue
        Me.DataGrid3.Size = New System.Drawing.Size(144, 159)
        Me.DataGrid3.TabIndex = 88
        Me.DataGrid3.TabStop = False
        '
        'TextA
        '
        Me.TextA.AutoSize = False
        Me.TextA.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.TextA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextA.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.TextA.Location = New System.Drawing.Point(40, 440)
        Me.TextA.Name = "TextA"
        Me.TextA.Size = New System.Drawing.Size(16, 0)
        Me.TextA.TabIndex = 0
        Me.TextA.Text = "0"
        Me.TextA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox10.Location = New System.Drawing.Point(0, 630)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(1000, 3)
        Me.GroupBox10.TabIndex = 126
        Me.GroupBox10.TabStop = False
        '
        'TextBun
        '
        Me.TextBun.BackColor = System.Drawing.SystemColors.Info
        Me.TextBun.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBun.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBun.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TextBun.Location = New System.Drawing.Point(288, 520)
        Me.TextBun.Name = "TextBun"
        Me.TextBun.Size = New System.Drawing.Size(168, 16)
        Me.TextBun.TabIndex = 2
        Me.TextBun.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton6)
        Me.GroupBox2.Controls.Add(Me.RadioButton7)
        Me.GroupBox2.Controls.Add(Me.RadioButton8)
        Me.GroupBox2.Controls.Add(Me.RadioButton9)
        Me.GroupBox2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox2.Location = New System.Drawing.Point(232, 408)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(224, 74)
        Me.GroupBox2.TabIndex = 131
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "新規作成"
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoCheck = False
        Me.RadioButton6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton6.Location = New System.Drawing.Point(20, 20)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(80, 22)
        Me.RadioButton6.TabIndex = 0
        Me.RadioButton6.Text = "季　節"
        Me.RadioButton6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoCheck = False
        Me.RadioButton7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton7.Location = New System.Drawing.Point(20, 46)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(80, 22)
        Me.RadioButton7.TabIndex = 1
        Me.RadioButton7.Text = "項　目"
        Me.RadioButton7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoCheck = False
        Me.RadioButton8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton8.Location = New System.Drawing.Point(128, 20)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(80, 22)
        Me.RadioButton8.TabIndex = 2
        Me.RadioButton8.Text = "区　分"
        Me.RadioButton8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoCheck = False
        Me.RadioButton9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton9.Location = New System.Drawing.Point(128, 46)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(80, 22)
        Me.RadioButton9.TabIndex = 3
        Me.RadioButton9.Text = "作　者"
        Me.RadioButton9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LaSagyo
        '
        Me.LaSagyo.BackColor = System.Drawing.Color.Transparent
        Me.LaSagyo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LaSagyo.ForeColor = System.Drawing.Color.OrangeRed
        Me.LaSagyo.Location = New System.Drawing.Point(224, 492)
        Me.LaSagyo.Name = "LaSagyo"
        Me.LaSagyo.Size = New System.Drawing.Size(56, 18)
        Me.LaSagyo.TabIndex = 154
        Me.LaSagyo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Info
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(224, 512)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 29)
        Me.Label5.TabIndex = 155
        '
        'TextNo
        '
        Me.TextNo.BackColor = System.Drawing.SystemColors.Info
        Me.TextNo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextNo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TextNo.Location = New System.Drawing.Point(232, 520)
        Me.TextNo.Name = "TextNo"
        Me.TextNo.Size = New System.Drawing.Size(32, 16)
        Me.TextNo.TabIndex = 1
        Me.TextNo.Text = ""
        Me.TextNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSlateGray
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Ivory
        Me.Label8.Location = New System.Drawing.Point(256, 648)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 32)
        Me.Label8.TabIndex = 161
        Me.Label8.Text = "基本分類"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextUzer
        '
        Me.TextUzer.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.TextUzer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextUzer.Font = New System.Drawing.Font("HGP行書体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextUzer.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TextUzer.Location = New System.Drawing.Point(24, 534)
        Me.TextUzer.Name = "TextUzer"
        Me.TextUzer.Size = New System.Drawing.Size(168, 19)
        Me.TextUzer.TabIndex = 162
        Me.TextUzer.TabStop = False
        Me.TextUzer.Text = ""
        Me.TextUzer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(24, 554)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(168, 4)
        Me.GroupBox4.TabIndex = 163
        Me.GroupBox4.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.GroupBox5.Controls.Add(Me.RadioHelp)
        Me.GroupBox5.Controls.Add(Me.LaHelp)
        Me.GroupBox5.Location = New System.Drawing.Point(48, 648)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(54, 32)
        Me.GroupBox5.TabIndex = 164
        Me.GroupBox5.TabStop = False
        '
        'RadioHelp
        '
        Me.RadioHelp.AutoCheck = False
        Me.RadioHelp.BackColor = System.Drawing.Color.Transparent
        Me.RadioHelp.Location = New System.Drawing.Point(8, 13)
        Me.RadioHelp.Name = "RadioHelp"
        Me.RadioHelp.Size = New System.Drawing.Size(12, 12)
        Me.RadioHelp.TabIndex = 187
        '
        'LaHelp
        '
        Me.LaHelp.BackColor = System.Drawing.Color.Transparent
        Me.LaHelp.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LaHelp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LaHelp.Location = New System.Drawing.Point(4, 10)
        Me.LaHelp.Name = "LaHelp"
        Me.LaHelp.Size = New System.Drawing.Size(46, 20)
        Me.LaHelp.TabIndex = 130
        Me.LaHelp.Text = "   ？"
        Me.LaHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label9.Location = New System.Drawing.Point(24, 512)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 16)
        Me.Label9.TabIndex = 165
        Me.Label9.Text = "スタート画面表示お名前"
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label11.Location = New System.Drawing.Point(24, 442)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 16)
        Me.Label11.TabIndex = 175
        Me.Label11.Text = "スタート画面表題"
        '
        'TextHyodai
        '
        Me.TextHyodai.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.TextHyodai.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextHyodai.Font = New System.Drawing.Font("HGP行書体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextHyodai.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TextHyodai.Location = New System.Drawing.Point(24, 466)
        Me.TextHyodai.Name = "TextHyodai"
        Me.TextHyodai.Size = New System.Drawing.Size(168, 19)
        Me.TextHyodai.TabIndex = 173
        Me.TextHyodai.TabStop = False
        Me.TextHyodai.Text = ""
        Me.TextHyodai.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(24, 488)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(168, 4)
        Me.GroupBox6.TabIndex = 174
        Me.GroupBox6.TabStop = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.SlateGray
        Me.Button4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button4.ForeColor = System.Drawing.SystemColors.Info
        Me.Button4.Location = New System.Drawing.Point(840, 650)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(80, 28)
        Me.Button4.TabIndex = 176
        Me.Button4.TabStop = False
        Me.Button4.Text = "閉 じ る"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label12.Location = New System.Drawing.Point(40, 580)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 16)
        Me.Label12.TabIndex = 177
        Me.Label12.Text = "グループ ID"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TextBox1.Location = New System.Drawing.Point(112, 576)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(40, 23)
        Me.TextBox1.TabIndex = 178
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = ""
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Form7
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(188, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(994, 705)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TextHyodai)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.TextUzer)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextNo)
        Me.Controls.Add(Me.TextA)
        Me.Controls.Add(Me.TextBun)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LaSagyo)
        Me.Controls.Add(Me.Label20)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form7"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "　基本登録"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.DataGrid5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
