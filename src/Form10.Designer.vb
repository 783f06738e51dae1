Partial Class Form10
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

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents TextA As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LabelX As System.Windows.Forms.Label
    Friend WithEvents LabelY As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents Labo4 As System.Windows.Forms.Label
    Friend WithEvents Labo3 As System.Windows.Forms.Label
    Friend WithEvents Labo2 As System.Windows.Forms.Label
    Friend WithEvents Labo1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LaHelp As System.Windows.Forms.Label
    Friend WithEvents RadioHelp As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents LaImNameB As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents LaImNameA As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form10))
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.TextA = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PrintButton = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.LabelY = New System.Windows.Forms.Label
        Me.LabelX = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.Labo1 = New System.Windows.Forms.Label
        Me.Labo2 = New System.Windows.Forms.Label
        Me.Labo3 = New System.Windows.Forms.Label
        Me.Labo4 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.LaImNameB = New System.Windows.Forms.Label
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.LaImNameA = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadioHelp = New System.Windows.Forms.RadioButton
        Me.LaHelp = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        'GroupBox10
        Me.GroupBox10.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox10.Location = New System.Drawing.Point(756, 0)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(3, 710)
        Me.GroupBox10.TabIndex = 125
        Me.GroupBox10.TabStop = False
        'TextA
        Me.TextA.AutoSize = False
        Me.TextA.BackColor = System.Drawing.Color.White
        Me.TextA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextA.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextA.ForeColor = System.Drawing.Color.White
        Me.TextA.Location = New System.Drawing.Point(184, 560)
        Me.TextA.Name = "TextA"
        Me.TextA.Size = New System.Drawing.Size(16, 0)
        Me.TextA.TabIndex = 127
        Me.TextA.Text = "0"
        Me.TextA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Panel5
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(216, Byte), CType(216, Byte), CType(188, Byte))
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.Button4)
        Me.Panel5.Controls.Add(Me.Panel2)
        Me.Panel5.Controls.Add(Me.LabelY)
        Me.Panel5.Controls.Add(Me.LabelX)
        Me.Panel5.Controls.Add(Me.GroupBox2)
        Me.Panel5.Controls.Add(Me.ComboBox1)
        Me.Panel5.Controls.Add(Me.LaImNameB)
        Me.Panel5.Controls.Add(Me.ComboBox5)
        Me.Panel5.Controls.Add(Me.ComboBox4)
        Me.Panel5.Controls.Add(Me.ComboBox3)
        Me.Panel5.Controls.Add(Me.GroupBox4)
        Me.Panel5.Controls.Add(Me.LaImNameA)
        Me.Panel5.Controls.Add(Me.GroupBox3)
        Me.Panel5.Location = New System.Drawing.Point(756, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(244, 715)
        Me.Panel5.TabIndex = 171
        'Label7
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(184, 352)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 16)
        Me.Label7.TabIndex = 186
        Me.Label7.Visible = False
        'Label8
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(184, 368)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 16)
        Me.Label8.TabIndex = 187
        Me.Label8.Visible = False
        'Label9
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(184, 384)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 16)
        Me.Label9.TabIndex = 188
        Me.Label9.Visible = False
        'Label10
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(184, 400)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.TabIndex = 189
        Me.Label10.Visible = False
        'Label11
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(184, 416)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 16)
        Me.Label11.TabIndex = 190
        Me.Label11.Visible = False
        'Button4
        Me.Button4.BackColor = System.Drawing.Color.SlateGray
        Me.Button4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button4.ForeColor = System.Drawing.SystemColors.Info
        Me.Button4.Location = New System.Drawing.Point(90, 648)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(80, 28)
        Me.Button4.TabIndex = 197
        Me.Button4.TabStop = False
        Me.Button4.Text = "閉 じ る"
        'Panel2
        Me.Panel2.Controls.Add(Me.PrintButton)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Location = New System.Drawing.Point(40, 396)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(144, 96)
        Me.Panel2.TabIndex = 196
        'PrintButton
        Me.PrintButton.BackColor = System.Drawing.Color.CadetBlue
        Me.PrintButton.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PrintButton.ForeColor = System.Drawing.SystemColors.Info
        Me.PrintButton.Location = New System.Drawing.Point(16, 48)
        Me.PrintButton.Name = "PrintButton"
        Me.PrintButton.Size = New System.Drawing.Size(116, 34)
        Me.PrintButton.TabIndex = 181
        Me.PrintButton.TabStop = False
        Me.PrintButton.Text = "印 刷 表 示"
        'Button5
        Me.Button5.BackColor = System.Drawing.Color.SteelBlue
        Me.Button5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button5.ForeColor = System.Drawing.SystemColors.Info
        Me.Button5.Location = New System.Drawing.Point(24, 12)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(96, 30)
        Me.Button5.TabIndex = 180
        Me.Button5.TabStop = False
        Me.Button5.Text = "文字表示"
        Me.Button5.Visible = False
        'LabelY
        Me.LabelY.BackColor = System.Drawing.Color.Beige
        Me.LabelY.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelY.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelY.Location = New System.Drawing.Point(120, 32)
        Me.LabelY.Name = "LabelY"
        Me.LabelY.Size = New System.Drawing.Size(48, 18)
        Me.LabelY.TabIndex = 192
        Me.LabelY.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.LabelY.Visible = False
        'LabelX
        Me.LabelX.BackColor = System.Drawing.Color.Beige
        Me.LabelX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelX.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelX.Location = New System.Drawing.Point(48, 32)
        Me.LabelX.Name = "LabelX"
        Me.LabelX.Size = New System.Drawing.Size(48, 18)
        Me.LabelX.TabIndex = 191
        Me.LabelX.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.LabelX.Visible = False
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Controls.Add(Me.RadioButton5)
        Me.GroupBox2.Controls.Add(Me.RadioButton6)
        Me.GroupBox2.Controls.Add(Me.Labo1)
        Me.GroupBox2.Controls.Add(Me.Labo2)
        Me.GroupBox2.Controls.Add(Me.Labo3)
        Me.GroupBox2.Controls.Add(Me.Labo4)
        Me.GroupBox2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox2.Location = New System.Drawing.Point(32, 104)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(156, 128)
        Me.GroupBox2.TabIndex = 194
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "レェイアウト"
        'RadioButton3
        Me.RadioButton3.AutoCheck = False
        Me.RadioButton3.BackColor = System.Drawing.Color.LightYellow
        Me.RadioButton3.Location = New System.Drawing.Point(34, 26)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(16, 16)
        Me.RadioButton3.TabIndex = 183
        'RadioButton4
        Me.RadioButton4.AutoCheck = False
        Me.RadioButton4.BackColor = System.Drawing.Color.OldLace
        Me.RadioButton4.Location = New System.Drawing.Point(34, 50)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(16, 16)
        Me.RadioButton4.TabIndex = 184
        'RadioButton5
        Me.RadioButton5.AutoCheck = False
        Me.RadioButton5.BackColor = System.Drawing.Color.MintCream
        Me.RadioButton5.Location = New System.Drawing.Point(34, 75)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(16, 16)
        Me.RadioButton5.TabIndex = 185
        'RadioButton6
        Me.RadioButton6.AutoCheck = False
        Me.RadioButton6.BackColor = System.Drawing.Color.Beige
        Me.RadioButton6.Location = New System.Drawing.Point(34, 99)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(16, 12)
        Me.RadioButton6.TabIndex = 186
        'Labo1
        Me.Labo1.BackColor = System.Drawing.Color.LightYellow
        Me.Labo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Labo1.Location = New System.Drawing.Point(24, 22)
        Me.Labo1.Name = "Labo1"
        Me.Labo1.Size = New System.Drawing.Size(110, 22)
        Me.Labo1.TabIndex = 0
        Me.Labo1.Text = "　　文字枠 A"
        Me.Labo1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        'Labo2
        Me.Labo2.BackColor = System.Drawing.Color.OldLace
        Me.Labo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Labo2.Location = New System.Drawing.Point(24, 46)
        Me.Labo2.Name = "Labo2"
        Me.Labo2.Size = New System.Drawing.Size(110, 22)
        Me.Labo2.TabIndex = 1
        Me.Labo2.Text = "　　文字枠 B"
        Me.Labo2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        'Labo3
        Me.Labo3.BackColor = System.Drawing.Color.MintCream
        Me.Labo3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Labo3.Location = New System.Drawing.Point(24, 70)
        Me.Labo3.Name = "Labo3"
        Me.Labo3.Size = New System.Drawing.Size(110, 22)
        Me.Labo3.TabIndex = 2
        Me.Labo3.Text = "　　文字枠 C"
        Me.Labo3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        'Labo4
        Me.Labo4.BackColor = System.Drawing.Color.Beige
        Me.Labo4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Labo4.Location = New System.Drawing.Point(24, 94)
        Me.Labo4.Name = "Labo4"
        Me.Labo4.Size = New System.Drawing.Size(110, 22)
        Me.Labo4.TabIndex = 3
        Me.Labo4.Text = "　 写 真 枠 "
        Me.Labo4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        'ComboBox1
        Me.ComboBox1.BackColor = System.Drawing.Color.LightYellow
        Me.ComboBox1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ComboBox1.ItemHeight = 15
        Me.ComboBox1.Location = New System.Drawing.Point(48, 300)
        Me.ComboBox1.MaxDropDownItems = 15
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(130, 23)
        Me.ComboBox1.TabIndex = 193
        Me.ComboBox1.TabStop = False
        'LaImNameB
        Me.LaImNameB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaImNameB.Location = New System.Drawing.Point(192, 664)
        Me.LaImNameB.Name = "LaImNameB"
        Me.LaImNameB.Size = New System.Drawing.Size(40, 16)
        Me.LaImNameB.TabIndex = 185
        Me.LaImNameB.Visible = False
        'ComboBox5
        Me.ComboBox5.BackColor = System.Drawing.Color.SlateGray
        Me.ComboBox5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox5.ForeColor = System.Drawing.Color.Ivory
        Me.ComboBox5.ItemHeight = 16
        Me.ComboBox5.Location = New System.Drawing.Point(48, 64)
        Me.ComboBox5.MaxDropDownItems = 15
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(130, 24)
        Me.ComboBox5.TabIndex = 184
        Me.ComboBox5.TabStop = False
        Me.ComboBox5.Text = " 袋綴じ用印刷"
        'ComboBox4
        Me.ComboBox4.BackColor = System.Drawing.Color.LightYellow
        Me.ComboBox4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ComboBox4.ItemHeight = 15
        Me.ComboBox4.Location = New System.Drawing.Point(48, 344)
        Me.ComboBox4.MaxDropDownItems = 15
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(130, 23)
        Me.ComboBox4.TabIndex = 183
        Me.ComboBox4.TabStop = False
        'ComboBox3
        Me.ComboBox3.BackColor = System.Drawing.Color.LightYellow
        Me.ComboBox3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ComboBox3.ItemHeight = 15
        Me.ComboBox3.Location = New System.Drawing.Point(48, 256)
        Me.ComboBox3.MaxDropDownItems = 15
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(130, 23)
        Me.ComboBox3.TabIndex = 174
        Me.ComboBox3.TabStop = False
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.Button3)
        Me.GroupBox4.Controls.Add(Me.RadioButton1)
        Me.GroupBox4.Controls.Add(Me.RadioButton2)
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Location = New System.Drawing.Point(40, 492)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(148, 138)
        Me.GroupBox4.TabIndex = 172
        Me.GroupBox4.TabStop = False
        'Button3
        Me.Button3.BackColor = System.Drawing.Color.CadetBlue
        Me.Button3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.ForeColor = System.Drawing.SystemColors.Info
        Me.Button3.Location = New System.Drawing.Point(16, 92)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(116, 34)
        Me.Button3.TabIndex = 185
        Me.Button3.TabStop = False
        Me.Button3.Text = "表示を保存"
        'RadioButton1
        Me.RadioButton1.AutoCheck = False
        Me.RadioButton1.BackColor = System.Drawing.Color.SteelBlue
        Me.RadioButton1.Location = New System.Drawing.Point(26, 58)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(16, 16)
        Me.RadioButton1.TabIndex = 182
        'RadioButton2
        Me.RadioButton2.AutoCheck = False
        Me.RadioButton2.BackColor = System.Drawing.Color.CadetBlue
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(26, 25)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(16, 16)
        Me.RadioButton2.TabIndex = 181
        'Button1
        Me.Button1.BackColor = System.Drawing.Color.SteelBlue
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.Info
        Me.Button1.Location = New System.Drawing.Point(16, 50)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(116, 34)
        Me.Button1.TabIndex = 165
        Me.Button1.TabStop = False
        Me.Button1.Text = "   縦書表紙"
        'Button2
        Me.Button2.BackColor = System.Drawing.Color.CadetBlue
        Me.Button2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.Info
        Me.Button2.Location = New System.Drawing.Point(16, 16)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(116, 34)
        Me.Button2.TabIndex = 163
        Me.Button2.TabStop = False
        Me.Button2.Text = "   横書表紙"
        'LaImNameA
        Me.LaImNameA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LaImNameA.Location = New System.Drawing.Point(192, 648)
        Me.LaImNameA.Name = "LaImNameA"
        Me.LaImNameA.Size = New System.Drawing.Size(40, 16)
        Me.LaImNameA.TabIndex = 174
        Me.LaImNameA.Visible = False
        'GroupBox3
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.RadioHelp)
        Me.GroupBox3.Controls.Add(Me.LaHelp)
        Me.GroupBox3.Location = New System.Drawing.Point(24, 644)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(54, 32)
        Me.GroupBox3.TabIndex = 195
        Me.GroupBox3.TabStop = False
        'RadioHelp
        Me.RadioHelp.AutoCheck = False
        Me.RadioHelp.BackColor = System.Drawing.Color.Transparent
        Me.RadioHelp.Location = New System.Drawing.Point(8, 13)
        Me.RadioHelp.Name = "RadioHelp"
        Me.RadioHelp.Size = New System.Drawing.Size(12, 12)
        Me.RadioHelp.TabIndex = 187
        'LaHelp
        Me.LaHelp.BackColor = System.Drawing.Color.Transparent
        Me.LaHelp.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LaHelp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LaHelp.Location = New System.Drawing.Point(4, 10)
        Me.LaHelp.Name = "LaHelp"
        Me.LaHelp.Size = New System.Drawing.Size(46, 20)
        Me.LaHelp.TabIndex = 130
        Me.LaHelp.Text = "   ？"
        Me.LaHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Panel1
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(210, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(512, 686)
        Me.Panel1.TabIndex = 172
        'TextBox3
        Me.TextBox3.BackColor = System.Drawing.Color.MintCream
        Me.TextBox3.Font = New System.Drawing.Font("有澤太楷書", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TextBox3.Location = New System.Drawing.Point(144, 576)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(200, 26)
        Me.TextBox3.TabIndex = 173
        Me.TextBox3.Text = ""
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'TextBox2
        Me.TextBox2.BackColor = System.Drawing.Color.OldLace
        Me.TextBox2.Font = New System.Drawing.Font("有澤太楷書", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TextBox2.Location = New System.Drawing.Point(136, 176)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(208, 39)
        Me.TextBox2.TabIndex = 172
        Me.TextBox2.Text = ""
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'TextBox1
        Me.TextBox1.BackColor = System.Drawing.Color.LightYellow
        Me.TextBox1.Font = New System.Drawing.Font("有澤太楷書", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.TextBox1.Location = New System.Drawing.Point(160, 96)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(160, 28)
        Me.TextBox1.TabIndex = 171
        Me.TextBox1.Text = ""
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'PictureBox1
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(72, 280)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(344, 248)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 170
        Me.PictureBox1.TabStop = False
        'Panel3
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Location = New System.Drawing.Point(210, 12)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(512, 686)
        Me.Panel3.TabIndex = 173
        'Label3
        Me.Label3.BackColor = System.Drawing.Color.MintCream
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(128, 144)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 176)
        Me.Label3.TabIndex = 174
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label2
        Me.Label2.BackColor = System.Drawing.Color.OldLace
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(232, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 232)
        Me.Label2.TabIndex = 173
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label1
        Me.Label1.BackColor = System.Drawing.Color.LightYellow
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(336, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 176)
        Me.Label1.TabIndex = 172
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'PictureBox2
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(56, 344)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(368, 264)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 171
        Me.PictureBox2.TabStop = False
        'GroupBox1
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Location = New System.Drawing.Point(168, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(3, 710)
        Me.GroupBox1.TabIndex = 174
        Me.GroupBox1.TabStop = False
        'Panel4
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(216, Byte), CType(216, Byte), CType(188, Byte))
        Me.Panel4.Controls.Add(Me.PictureBox3)
        Me.Panel4.Controls.Add(Me.PictureBox4)
        Me.Panel4.Controls.Add(Me.PictureBox5)
        Me.Panel4.Controls.Add(Me.PictureBox6)
        Me.Panel4.Controls.Add(Me.PictureBox7)
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(166, 715)
        Me.Panel4.TabIndex = 175
        'PictureBox3
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(216, Byte), CType(216, Byte), CType(188, Byte))
        Me.PictureBox3.Location = New System.Drawing.Point(20, 32)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(130, 130)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 176
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        'PictureBox4
        Me.PictureBox4.Location = New System.Drawing.Point(20, 300)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(130, 130)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 177
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        'PictureBox5
        Me.PictureBox5.Location = New System.Drawing.Point(20, 434)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(130, 130)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 178
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        'PictureBox6
        Me.PictureBox6.Location = New System.Drawing.Point(20, 568)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(130, 130)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 179
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        'PictureBox7
        Me.PictureBox7.Location = New System.Drawing.Point(20, 166)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(130, 130)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 180
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Visible = False
        'Form10
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(994, 711)
        Me.Controls.Add(Me.TextA)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form10"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "　表紙印刷"
        Me.Panel5.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
