<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.ComboBox1 = New System.Windows.Forms.ComboBox()
    Me.TextBox1 = New System.Windows.Forms.TextBox()
    Me.TextBox2 = New System.Windows.Forms.TextBox()
    Me.ComboBox2 = New System.Windows.Forms.ComboBox()
    Me.ComboBox3 = New System.Windows.Forms.ComboBox()
    Me.ComboBox4 = New System.Windows.Forms.ComboBox()
    Me.ComboBox5 = New System.Windows.Forms.ComboBox()
    Me.ComboBox6 = New System.Windows.Forms.ComboBox()
    Me.ComboBox7 = New System.Windows.Forms.ComboBox()
    Me.ComboBox8 = New System.Windows.Forms.ComboBox()
    Me.ComboBox9 = New System.Windows.Forms.ComboBox()
    Me.ComboBox10 = New System.Windows.Forms.ComboBox()
    Me.ComboBox11 = New System.Windows.Forms.ComboBox()
    Me.ComboBox12 = New System.Windows.Forms.ComboBox()
    Me.ComboBox13 = New System.Windows.Forms.ComboBox()
    Me.ComboBox14 = New System.Windows.Forms.ComboBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.RadioButton3 = New System.Windows.Forms.RadioButton()
    Me.RadioButton2 = New System.Windows.Forms.RadioButton()
    Me.RadioButton1 = New System.Windows.Forms.RadioButton()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.RadioButton4 = New System.Windows.Forms.RadioButton()
    Me.RadioButton5 = New System.Windows.Forms.RadioButton()
    Me.RadioButton6 = New System.Windows.Forms.RadioButton()
    Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    Me.RadioButton8 = New System.Windows.Forms.RadioButton()
    Me.RadioButton7 = New System.Windows.Forms.RadioButton()
    Me.CheckBox1 = New System.Windows.Forms.CheckBox()
    Me.CheckBox2 = New System.Windows.Forms.CheckBox()
    Me.TextBox3 = New System.Windows.Forms.TextBox()
    Me.TextBox4 = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
    Me.ComboBox18 = New System.Windows.Forms.ComboBox()
    Me.ComboBox21 = New System.Windows.Forms.ComboBox()
    Me.ComboBox25 = New System.Windows.Forms.ComboBox()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.ComboBox26 = New System.Windows.Forms.ComboBox()
    Me.Label35 = New System.Windows.Forms.Label()
    Me.Label75 = New System.Windows.Forms.Label()
    Me.ComboBox32 = New System.Windows.Forms.ComboBox()
    Me.ComboBox30 = New System.Windows.Forms.ComboBox()
    Me.Label36 = New System.Windows.Forms.Label()
    Me.ComboBox28 = New System.Windows.Forms.ComboBox()
    Me.Label37 = New System.Windows.Forms.Label()
    Me.ComboBox34 = New System.Windows.Forms.ComboBox()
    Me.Label38 = New System.Windows.Forms.Label()
    Me.ComboBox27 = New System.Windows.Forms.ComboBox()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.ComboBox19 = New System.Windows.Forms.ComboBox()
    Me.ComboBox20 = New System.Windows.Forms.ComboBox()
    Me.ComboBox22 = New System.Windows.Forms.ComboBox()
    Me.ComboBox23 = New System.Windows.Forms.ComboBox()
    Me.ComboBox17 = New System.Windows.Forms.ComboBox()
    Me.Label41 = New System.Windows.Forms.Label()
    Me.ComboBox29 = New System.Windows.Forms.ComboBox()
    Me.ComboBox31 = New System.Windows.Forms.ComboBox()
    Me.ComboBox33 = New System.Windows.Forms.ComboBox()
    Me.ComboBox16 = New System.Windows.Forms.ComboBox()
    Me.ComboBox35 = New System.Windows.Forms.ComboBox()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.ComboBox36 = New System.Windows.Forms.ComboBox()
    Me.ComboBox15 = New System.Windows.Forms.ComboBox()
    Me.ComboBox37 = New System.Windows.Forms.ComboBox()
    Me.Label40 = New System.Windows.Forms.Label()
    Me.ComboBox38 = New System.Windows.Forms.ComboBox()
    Me.ComboBox24 = New System.Windows.Forms.ComboBox()
    Me.Button2 = New System.Windows.Forms.Button()
    Me.Button1 = New System.Windows.Forms.Button()
    Me.CheckBox4 = New System.Windows.Forms.CheckBox()
    Me.CheckBox5 = New System.Windows.Forms.CheckBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.TextBox5 = New System.Windows.Forms.TextBox()
    Me.TextBox6 = New System.Windows.Forms.TextBox()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.CheckBox3 = New System.Windows.Forms.CheckBox()
    Me.Button3 = New System.Windows.Forms.Button()
    Me.RadioButton9 = New System.Windows.Forms.RadioButton()
    Me.RadioButton10 = New System.Windows.Forms.RadioButton()
    Me.RadioButton11 = New System.Windows.Forms.RadioButton()
    Me.RadioButton12 = New System.Windows.Forms.RadioButton()
    Me.RadioButton13 = New System.Windows.Forms.RadioButton()
    Me.CheckBox6 = New System.Windows.Forms.CheckBox()
    Me.PictureBox2 = New System.Windows.Forms.PictureBox()
    Me.Button4 = New System.Windows.Forms.Button()
    Me.GroupBox4 = New System.Windows.Forms.GroupBox()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.TextBox7 = New System.Windows.Forms.TextBox()
    Me.RadioButton15 = New System.Windows.Forms.RadioButton()
    Me.RadioButton14 = New System.Windows.Forms.RadioButton()
    Me.GroupBox5 = New System.Windows.Forms.GroupBox()
    Me.RadioButton17 = New System.Windows.Forms.RadioButton()
    Me.RadioButton16 = New System.Windows.Forms.RadioButton()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    Me.TableLayoutPanel4.SuspendLayout()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox4.SuspendLayout()
    Me.GroupBox5.SuspendLayout()
    Me.SuspendLayout()
    '
    'PictureBox1
    '
    Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(653, 540)
    Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.PictureBox1.TabIndex = 0
    Me.PictureBox1.TabStop = False
    '
    'ComboBox1
    '
    Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox1.FormattingEnabled = True
    Me.ComboBox1.Items.AddRange(New Object() {"A", "B", "C", "D", "E"})
    Me.ComboBox1.Location = New System.Drawing.Point(167, 26)
    Me.ComboBox1.Name = "ComboBox1"
    Me.ComboBox1.Size = New System.Drawing.Size(46, 20)
    Me.ComboBox1.TabIndex = 1
    '
    'TextBox1
    '
    Me.TextBox1.Enabled = False
    Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.TextBox1.Location = New System.Drawing.Point(204, 69)
    Me.TextBox1.Name = "TextBox1"
    Me.TextBox1.Size = New System.Drawing.Size(38, 19)
    Me.TextBox1.TabIndex = 2
    Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'TextBox2
    '
    Me.TextBox2.Enabled = False
    Me.TextBox2.ImeMode = System.Windows.Forms.ImeMode.Disable
    Me.TextBox2.Location = New System.Drawing.Point(204, 192)
    Me.TextBox2.Name = "TextBox2"
    Me.TextBox2.Size = New System.Drawing.Size(38, 19)
    Me.TextBox2.TabIndex = 3
    Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'ComboBox2
    '
    Me.ComboBox2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.ComboBox2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox2.FormattingEnabled = True
    Me.ComboBox2.Items.AddRange(New Object() {"LGS50", "LGS65", "LGS75", "LGS90", "LGS100", "LGS125", "LGS□20", "LGS□25", "LGS□40", "LGS□45", "LGS□50", "LGS□65", "LGS□90", "LGS□100"})
    Me.ComboBox2.Location = New System.Drawing.Point(412, 129)
    Me.ComboBox2.Name = "ComboBox2"
    Me.ComboBox2.Size = New System.Drawing.Size(80, 20)
    Me.ComboBox2.TabIndex = 4
    '
    'ComboBox3
    '
    Me.ComboBox3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.ComboBox3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox3.FormattingEnabled = True
    Me.ComboBox3.Items.AddRange(New Object() {"", "耐水PB", "PB", "ケイカル", "合板", "GB-R", "GB-S", "GB-L", "GB-D", "GB-F", "GB-NC"})
    Me.ComboBox3.Location = New System.Drawing.Point(412, 169)
    Me.ComboBox3.Name = "ComboBox3"
    Me.ComboBox3.Size = New System.Drawing.Size(80, 20)
    Me.ComboBox3.TabIndex = 5
    '
    'ComboBox4
    '
    Me.ComboBox4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.ComboBox4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox4.Enabled = False
    Me.ComboBox4.FormattingEnabled = True
    Me.ComboBox4.Items.AddRange(New Object() {"", "耐水PB", "PB", "ケイカル", "合板", "GB-R", "GB-S", "GB-L", "GB-D", "GB-F", "GB-NC"})
    Me.ComboBox4.Location = New System.Drawing.Point(412, 192)
    Me.ComboBox4.Name = "ComboBox4"
    Me.ComboBox4.Size = New System.Drawing.Size(80, 20)
    Me.ComboBox4.TabIndex = 6
    '
    'ComboBox5
    '
    Me.ComboBox5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.ComboBox5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox5.Enabled = False
    Me.ComboBox5.FormattingEnabled = True
    Me.ComboBox5.Items.AddRange(New Object() {"", "耐水PB", "PB", "ケイカル", "合板", "GB-R", "GB-S", "GB-L", "GB-D", "GB-F", "GB-NC"})
    Me.ComboBox5.Location = New System.Drawing.Point(412, 216)
    Me.ComboBox5.Name = "ComboBox5"
    Me.ComboBox5.Size = New System.Drawing.Size(80, 20)
    Me.ComboBox5.TabIndex = 7
    '
    'ComboBox6
    '
    Me.ComboBox6.AutoCompleteCustomSource.AddRange(New String() {"12.5", "9.5"})
    Me.ComboBox6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.ComboBox6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox6.Enabled = False
    Me.ComboBox6.FormattingEnabled = True
    Me.ComboBox6.Items.AddRange(New Object() {"2.3", "2.5", "3", "4", "5", "5.5", "6", "8", "9", "9.5", "10", "12", "12.5", "15", "18", "21", "24", "28", "35"})
    Me.ComboBox6.Location = New System.Drawing.Point(499, 169)
    Me.ComboBox6.Name = "ComboBox6"
    Me.ComboBox6.Size = New System.Drawing.Size(63, 20)
    Me.ComboBox6.TabIndex = 8
    '
    'ComboBox7
    '
    Me.ComboBox7.AutoCompleteCustomSource.AddRange(New String() {"12.5", "9.5"})
    Me.ComboBox7.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.ComboBox7.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox7.Enabled = False
    Me.ComboBox7.FormattingEnabled = True
    Me.ComboBox7.Items.AddRange(New Object() {"2.3", "2.5", "3", "4", "5", "5.5", "6", "8", "9", "9.5", "10", "12", "12.5", "15", "18", "21", "24", "28", "35"})
    Me.ComboBox7.Location = New System.Drawing.Point(499, 192)
    Me.ComboBox7.Name = "ComboBox7"
    Me.ComboBox7.Size = New System.Drawing.Size(63, 20)
    Me.ComboBox7.TabIndex = 9
    '
    'ComboBox8
    '
    Me.ComboBox8.AutoCompleteCustomSource.AddRange(New String() {"12.5", "9.5"})
    Me.ComboBox8.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.ComboBox8.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox8.Enabled = False
    Me.ComboBox8.FormattingEnabled = True
    Me.ComboBox8.Items.AddRange(New Object() {"2.3", "2.5", "3", "4", "5", "5.5", "6", "8", "9", "9.5", "10", "12", "12.5", "15", "18", "21", "24", "28", "35"})
    Me.ComboBox8.Location = New System.Drawing.Point(499, 216)
    Me.ComboBox8.Name = "ComboBox8"
    Me.ComboBox8.Size = New System.Drawing.Size(63, 20)
    Me.ComboBox8.TabIndex = 10
    '
    'ComboBox9
    '
    Me.ComboBox9.AutoCompleteCustomSource.AddRange(New String() {"12.5", "9.5"})
    Me.ComboBox9.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.ComboBox9.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox9.Enabled = False
    Me.ComboBox9.FormattingEnabled = True
    Me.ComboBox9.Items.AddRange(New Object() {"2.3", "2.5", "3", "4", "5", "5.5", "6", "8", "9", "9.5", "10", "12", "12.5", "15", "18", "21", "24", "28", "35"})
    Me.ComboBox9.Location = New System.Drawing.Point(499, 90)
    Me.ComboBox9.Name = "ComboBox9"
    Me.ComboBox9.Size = New System.Drawing.Size(63, 20)
    Me.ComboBox9.TabIndex = 16
    '
    'ComboBox10
    '
    Me.ComboBox10.AutoCompleteCustomSource.AddRange(New String() {"12.5", "9.5"})
    Me.ComboBox10.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.ComboBox10.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox10.Enabled = False
    Me.ComboBox10.FormattingEnabled = True
    Me.ComboBox10.Items.AddRange(New Object() {"2.3", "2.5", "3", "4", "5", "5.5", "6", "8", "9", "9.5", "10", "12", "12.5", "15", "18", "21", "24", "28", "35"})
    Me.ComboBox10.Location = New System.Drawing.Point(499, 66)
    Me.ComboBox10.Name = "ComboBox10"
    Me.ComboBox10.Size = New System.Drawing.Size(63, 20)
    Me.ComboBox10.TabIndex = 15
    '
    'ComboBox11
    '
    Me.ComboBox11.AutoCompleteCustomSource.AddRange(New String() {"12.5", "9.5"})
    Me.ComboBox11.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.ComboBox11.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox11.Enabled = False
    Me.ComboBox11.FormattingEnabled = True
    Me.ComboBox11.Items.AddRange(New Object() {"2.3", "2.5", "3", "4", "5", "5.5", "6", "8", "9", "9.5", "10", "12", "12.5", "15", "18", "21", "24", "28", "35"})
    Me.ComboBox11.Location = New System.Drawing.Point(499, 43)
    Me.ComboBox11.Name = "ComboBox11"
    Me.ComboBox11.Size = New System.Drawing.Size(63, 20)
    Me.ComboBox11.TabIndex = 14
    '
    'ComboBox12
    '
    Me.ComboBox12.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.ComboBox12.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox12.FormattingEnabled = True
    Me.ComboBox12.Items.AddRange(New Object() {"", "耐水PB", "PB", "ケイカル", "合板", "GB-R", "GB-S", "GB-L", "GB-D", "GB-F", "GB-NC"})
    Me.ComboBox12.Location = New System.Drawing.Point(412, 90)
    Me.ComboBox12.Name = "ComboBox12"
    Me.ComboBox12.Size = New System.Drawing.Size(80, 20)
    Me.ComboBox12.TabIndex = 13
    '
    'ComboBox13
    '
    Me.ComboBox13.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.ComboBox13.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox13.Enabled = False
    Me.ComboBox13.FormattingEnabled = True
    Me.ComboBox13.Items.AddRange(New Object() {"", "耐水PB", "PB", "ケイカル", "合板", "GB-R", "GB-S", "GB-L", "GB-D", "GB-F", "GB-NC"})
    Me.ComboBox13.Location = New System.Drawing.Point(412, 66)
    Me.ComboBox13.Name = "ComboBox13"
    Me.ComboBox13.Size = New System.Drawing.Size(80, 20)
    Me.ComboBox13.TabIndex = 12
    '
    'ComboBox14
    '
    Me.ComboBox14.AutoCompleteCustomSource.AddRange(New String() {"なし", "耐水PB", "PB", "ケイカル", "合板"})
    Me.ComboBox14.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
    Me.ComboBox14.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox14.Enabled = False
    Me.ComboBox14.FormattingEnabled = True
    Me.ComboBox14.Items.AddRange(New Object() {"", "耐水PB", "PB", "ケイカル", "合板", "GB-R", "GB-S", "GB-L", "GB-D", "GB-F", "GB-NC"})
    Me.ComboBox14.Location = New System.Drawing.Point(412, 43)
    Me.ComboBox14.Name = "ComboBox14"
    Me.ComboBox14.Size = New System.Drawing.Size(80, 20)
    Me.ComboBox14.TabIndex = 11
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.Color.White
    Me.Label1.Location = New System.Drawing.Point(98, 29)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(63, 12)
    Me.Label1.TabIndex = 17
    Me.Label1.Text = "基点の指定"
    '
    'GroupBox1
    '
    Me.GroupBox1.BackColor = System.Drawing.Color.White
    Me.GroupBox1.Controls.Add(Me.RadioButton3)
    Me.GroupBox1.Controls.Add(Me.RadioButton2)
    Me.GroupBox1.Controls.Add(Me.RadioButton1)
    Me.GroupBox1.Location = New System.Drawing.Point(58, 299)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(102, 83)
    Me.GroupBox1.TabIndex = 19
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "左の指定"
    '
    'RadioButton3
    '
    Me.RadioButton3.AutoSize = True
    Me.RadioButton3.Location = New System.Drawing.Point(15, 61)
    Me.RadioButton3.Name = "RadioButton3"
    Me.RadioButton3.Size = New System.Drawing.Size(71, 16)
    Me.RadioButton3.TabIndex = 2
    Me.RadioButton3.Text = "開口補強"
    Me.RadioButton3.UseVisualStyleBackColor = True
    '
    'RadioButton2
    '
    Me.RadioButton2.AutoSize = True
    Me.RadioButton2.Location = New System.Drawing.Point(15, 40)
    Me.RadioButton2.Name = "RadioButton2"
    Me.RadioButton2.Size = New System.Drawing.Size(76, 16)
    Me.RadioButton2.TabIndex = 1
    Me.RadioButton2.Text = "図と逆向き"
    Me.RadioButton2.UseVisualStyleBackColor = True
    '
    'RadioButton1
    '
    Me.RadioButton1.AutoSize = True
    Me.RadioButton1.Checked = True
    Me.RadioButton1.Location = New System.Drawing.Point(15, 18)
    Me.RadioButton1.Name = "RadioButton1"
    Me.RadioButton1.Size = New System.Drawing.Size(76, 16)
    Me.RadioButton1.TabIndex = 0
    Me.RadioButton1.TabStop = True
    Me.RadioButton1.Text = "図と同向き"
    Me.RadioButton1.UseVisualStyleBackColor = True
    '
    'GroupBox2
    '
    Me.GroupBox2.BackColor = System.Drawing.Color.White
    Me.GroupBox2.Controls.Add(Me.RadioButton4)
    Me.GroupBox2.Controls.Add(Me.RadioButton5)
    Me.GroupBox2.Controls.Add(Me.RadioButton6)
    Me.GroupBox2.Location = New System.Drawing.Point(524, 299)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(102, 83)
    Me.GroupBox2.TabIndex = 20
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "右の指定"
    '
    'RadioButton4
    '
    Me.RadioButton4.AutoSize = True
    Me.RadioButton4.Location = New System.Drawing.Point(15, 61)
    Me.RadioButton4.Name = "RadioButton4"
    Me.RadioButton4.Size = New System.Drawing.Size(71, 16)
    Me.RadioButton4.TabIndex = 2
    Me.RadioButton4.Text = "開口補強"
    Me.RadioButton4.UseVisualStyleBackColor = True
    '
    'RadioButton5
    '
    Me.RadioButton5.AutoSize = True
    Me.RadioButton5.Location = New System.Drawing.Point(15, 40)
    Me.RadioButton5.Name = "RadioButton5"
    Me.RadioButton5.Size = New System.Drawing.Size(76, 16)
    Me.RadioButton5.TabIndex = 1
    Me.RadioButton5.Text = "図と逆向き"
    Me.RadioButton5.UseVisualStyleBackColor = True
    '
    'RadioButton6
    '
    Me.RadioButton6.AutoSize = True
    Me.RadioButton6.Checked = True
    Me.RadioButton6.Location = New System.Drawing.Point(15, 18)
    Me.RadioButton6.Name = "RadioButton6"
    Me.RadioButton6.Size = New System.Drawing.Size(76, 16)
    Me.RadioButton6.TabIndex = 0
    Me.RadioButton6.TabStop = True
    Me.RadioButton6.Text = "図と同向き"
    Me.RadioButton6.UseVisualStyleBackColor = True
    '
    'GroupBox3
    '
    Me.GroupBox3.BackColor = System.Drawing.Color.White
    Me.GroupBox3.Controls.Add(Me.RadioButton8)
    Me.GroupBox3.Controls.Add(Me.RadioButton7)
    Me.GroupBox3.Location = New System.Drawing.Point(290, 299)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(102, 83)
    Me.GroupBox3.TabIndex = 21
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "中間の指定"
    '
    'RadioButton8
    '
    Me.RadioButton8.AutoSize = True
    Me.RadioButton8.Location = New System.Drawing.Point(15, 40)
    Me.RadioButton8.Name = "RadioButton8"
    Me.RadioButton8.Size = New System.Drawing.Size(76, 16)
    Me.RadioButton8.TabIndex = 1
    Me.RadioButton8.Text = "図と逆向き"
    Me.RadioButton8.UseVisualStyleBackColor = True
    '
    'RadioButton7
    '
    Me.RadioButton7.AutoSize = True
    Me.RadioButton7.Checked = True
    Me.RadioButton7.Location = New System.Drawing.Point(15, 18)
    Me.RadioButton7.Name = "RadioButton7"
    Me.RadioButton7.Size = New System.Drawing.Size(76, 16)
    Me.RadioButton7.TabIndex = 0
    Me.RadioButton7.TabStop = True
    Me.RadioButton7.Text = "図と同向き"
    Me.RadioButton7.UseVisualStyleBackColor = True
    '
    'CheckBox1
    '
    Me.CheckBox1.AutoSize = True
    Me.CheckBox1.BackColor = System.Drawing.Color.White
    Me.CheckBox1.Location = New System.Drawing.Point(219, 399)
    Me.CheckBox1.Name = "CheckBox1"
    Me.CheckBox1.Size = New System.Drawing.Size(48, 16)
    Me.CheckBox1.TabIndex = 22
    Me.CheckBox1.Text = "作図"
    Me.CheckBox1.UseVisualStyleBackColor = False
    '
    'CheckBox2
    '
    Me.CheckBox2.AutoSize = True
    Me.CheckBox2.BackColor = System.Drawing.Color.White
    Me.CheckBox2.Location = New System.Drawing.Point(219, 491)
    Me.CheckBox2.Name = "CheckBox2"
    Me.CheckBox2.Size = New System.Drawing.Size(48, 16)
    Me.CheckBox2.TabIndex = 23
    Me.CheckBox2.Text = "作図"
    Me.CheckBox2.UseVisualStyleBackColor = False
    '
    'TextBox3
    '
    Me.TextBox3.ForeColor = System.Drawing.Color.Red
    Me.TextBox3.Location = New System.Drawing.Point(262, 397)
    Me.TextBox3.Name = "TextBox3"
    Me.TextBox3.Size = New System.Drawing.Size(319, 19)
    Me.TextBox3.TabIndex = 24
    '
    'TextBox4
    '
    Me.TextBox4.ForeColor = System.Drawing.Color.Red
    Me.TextBox4.Location = New System.Drawing.Point(262, 489)
    Me.TextBox4.Name = "TextBox4"
    Me.TextBox4.Size = New System.Drawing.Size(319, 19)
    Me.TextBox4.TabIndex = 25
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.BackColor = System.Drawing.Color.White
    Me.Label2.ForeColor = System.Drawing.Color.Red
    Me.Label2.Location = New System.Drawing.Point(260, 268)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(229, 12)
    Me.Label2.TabIndex = 27
    Me.Label2.Text = "作図方向は、指示点１から指示点２方向です。"
    '
    'TableLayoutPanel4
    '
    Me.TableLayoutPanel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.TableLayoutPanel4.BackColor = System.Drawing.Color.Transparent
    Me.TableLayoutPanel4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
    Me.TableLayoutPanel4.ColumnCount = 5
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
    Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox18, 4, 3)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox21, 1, 1)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox25, 2, 1)
    Me.TableLayoutPanel4.Controls.Add(Me.Label8, 0, 3)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox26, 3, 1)
    Me.TableLayoutPanel4.Controls.Add(Me.Label35, 3, 0)
    Me.TableLayoutPanel4.Controls.Add(Me.Label75, 0, 1)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox32, 3, 5)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox30, 2, 5)
    Me.TableLayoutPanel4.Controls.Add(Me.Label36, 1, 0)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox28, 1, 5)
    Me.TableLayoutPanel4.Controls.Add(Me.Label37, 2, 0)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox34, 4, 5)
    Me.TableLayoutPanel4.Controls.Add(Me.Label38, 4, 0)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox27, 4, 1)
    Me.TableLayoutPanel4.Controls.Add(Me.Label9, 0, 2)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox19, 1, 2)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox20, 2, 2)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox22, 3, 2)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox23, 4, 2)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox17, 3, 3)
    Me.TableLayoutPanel4.Controls.Add(Me.Label41, 0, 6)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox29, 1, 6)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox31, 2, 6)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox33, 3, 6)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox16, 2, 3)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox35, 4, 6)
    Me.TableLayoutPanel4.Controls.Add(Me.Label10, 0, 4)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox36, 2, 4)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox15, 1, 3)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox37, 3, 4)
    Me.TableLayoutPanel4.Controls.Add(Me.Label40, 0, 5)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox38, 4, 4)
    Me.TableLayoutPanel4.Controls.Add(Me.ComboBox24, 1, 4)
    Me.TableLayoutPanel4.Cursor = System.Windows.Forms.Cursors.Default
    Me.TableLayoutPanel4.Location = New System.Drawing.Point(671, 12)
    Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
    Me.TableLayoutPanel4.RowCount = 7
    Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
    Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
    Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
    Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
    Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
    Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
    Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
    Me.TableLayoutPanel4.Size = New System.Drawing.Size(389, 187)
    Me.TableLayoutPanel4.TabIndex = 94
    '
    'ComboBox18
    '
    Me.ComboBox18.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.ComboBox18.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox18.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox18.FormattingEnabled = True
    Me.ComboBox18.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
    Me.ComboBox18.Location = New System.Drawing.Point(312, 79)
    Me.ComboBox18.Name = "ComboBox18"
    Me.ComboBox18.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox18.TabIndex = 128
    '
    'ComboBox21
    '
    Me.ComboBox21.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox21.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox21.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox21.ForeColor = System.Drawing.SystemColors.WindowText
    Me.ComboBox21.FormattingEnabled = True
    Me.ComboBox21.Items.AddRange(New Object() {"１", "２", "３", "４", "５", "６", "７", "８", "補助色"})
    Me.ComboBox21.Location = New System.Drawing.Point(78, 25)
    Me.ComboBox21.Name = "ComboBox21"
    Me.ComboBox21.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox21.TabIndex = 60
    '
    'ComboBox25
    '
    Me.ComboBox25.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox25.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox25.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox25.FormattingEnabled = True
    Me.ComboBox25.Items.AddRange(New Object() {"実　　　線", "点　　線１", "点　　線２", "点　　線３", "一点鎖１", "一点鎖２", "二点鎖１", "二点鎖２", "補助線種"})
    Me.ComboBox25.Location = New System.Drawing.Point(156, 25)
    Me.ComboBox25.Name = "ComboBox25"
    Me.ComboBox25.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox25.TabIndex = 62
    '
    'Label8
    '
    Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.Label8.Location = New System.Drawing.Point(4, 82)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(67, 14)
    Me.Label8.TabIndex = 91
    Me.Label8.Text = "グラスウール"
    '
    'ComboBox26
    '
    Me.ComboBox26.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox26.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox26.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox26.FormattingEnabled = True
    Me.ComboBox26.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
    Me.ComboBox26.Location = New System.Drawing.Point(234, 25)
    Me.ComboBox26.Name = "ComboBox26"
    Me.ComboBox26.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox26.TabIndex = 63
    '
    'Label35
    '
    Me.Label35.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.Label35.AutoSize = True
    Me.Label35.Location = New System.Drawing.Point(234, 5)
    Me.Label35.Name = "Label35"
    Me.Label35.Size = New System.Drawing.Size(71, 12)
    Me.Label35.TabIndex = 66
    Me.Label35.Text = "グループレイヤ"
    '
    'Label75
    '
    Me.Label75.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.Label75.Location = New System.Drawing.Point(4, 29)
    Me.Label75.Name = "Label75"
    Me.Label75.Size = New System.Drawing.Size(55, 12)
    Me.Label75.TabIndex = 61
    Me.Label75.Text = "ＬＧＳ"
    '
    'ComboBox32
    '
    Me.ComboBox32.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox32.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox32.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox32.FormattingEnabled = True
    Me.ComboBox32.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
    Me.ComboBox32.Location = New System.Drawing.Point(234, 133)
    Me.ComboBox32.Name = "ComboBox32"
    Me.ComboBox32.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox32.TabIndex = 85
    '
    'ComboBox30
    '
    Me.ComboBox30.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox30.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox30.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox30.FormattingEnabled = True
    Me.ComboBox30.Items.AddRange(New Object() {"実　　　線", "点　　線１", "点　　線２", "点　　線３", "一点鎖１", "一点鎖２", "二点鎖１", "二点鎖２", "補助線種"})
    Me.ComboBox30.Location = New System.Drawing.Point(156, 133)
    Me.ComboBox30.Name = "ComboBox30"
    Me.ComboBox30.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox30.TabIndex = 83
    '
    'Label36
    '
    Me.Label36.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.Label36.AutoSize = True
    Me.Label36.Location = New System.Drawing.Point(78, 5)
    Me.Label36.Name = "Label36"
    Me.Label36.Size = New System.Drawing.Size(69, 12)
    Me.Label36.TabIndex = 64
    Me.Label36.Text = "線　　　　　色"
    '
    'ComboBox28
    '
    Me.ComboBox28.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox28.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox28.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox28.FormattingEnabled = True
    Me.ComboBox28.Items.AddRange(New Object() {"１", "２", "３", "４", "５", "６", "７", "８", "補助色"})
    Me.ComboBox28.Location = New System.Drawing.Point(78, 133)
    Me.ComboBox28.Name = "ComboBox28"
    Me.ComboBox28.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox28.TabIndex = 81
    '
    'Label37
    '
    Me.Label37.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.Label37.AutoSize = True
    Me.Label37.Location = New System.Drawing.Point(156, 5)
    Me.Label37.Name = "Label37"
    Me.Label37.Size = New System.Drawing.Size(69, 12)
    Me.Label37.TabIndex = 65
    Me.Label37.Text = "線　　　　　種"
    '
    'ComboBox34
    '
    Me.ComboBox34.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.ComboBox34.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox34.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox34.FormattingEnabled = True
    Me.ComboBox34.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
    Me.ComboBox34.Location = New System.Drawing.Point(312, 133)
    Me.ComboBox34.Name = "ComboBox34"
    Me.ComboBox34.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox34.TabIndex = 87
    '
    'Label38
    '
    Me.Label38.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.Label38.AutoSize = True
    Me.Label38.Location = New System.Drawing.Point(312, 5)
    Me.Label38.Name = "Label38"
    Me.Label38.Size = New System.Drawing.Size(69, 12)
    Me.Label38.TabIndex = 77
    Me.Label38.Text = "レ　　 イ　　ヤ"
    '
    'ComboBox27
    '
    Me.ComboBox27.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.ComboBox27.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox27.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox27.FormattingEnabled = True
    Me.ComboBox27.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
    Me.ComboBox27.Location = New System.Drawing.Point(312, 25)
    Me.ComboBox27.Name = "ComboBox27"
    Me.ComboBox27.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox27.TabIndex = 78
    '
    'Label9
    '
    Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.Label9.Location = New System.Drawing.Point(4, 56)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(55, 12)
    Me.Label9.TabIndex = 61
    Me.Label9.Text = "ランナー"
    '
    'ComboBox19
    '
    Me.ComboBox19.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox19.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox19.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox19.ForeColor = System.Drawing.SystemColors.WindowText
    Me.ComboBox19.FormattingEnabled = True
    Me.ComboBox19.Items.AddRange(New Object() {"１", "２", "３", "４", "５", "６", "７", "８", "補助色"})
    Me.ComboBox19.Location = New System.Drawing.Point(78, 52)
    Me.ComboBox19.Name = "ComboBox19"
    Me.ComboBox19.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox19.TabIndex = 60
    '
    'ComboBox20
    '
    Me.ComboBox20.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox20.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox20.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox20.FormattingEnabled = True
    Me.ComboBox20.Items.AddRange(New Object() {"実　　　線", "点　　線１", "点　　線２", "点　　線３", "一点鎖１", "一点鎖２", "二点鎖１", "二点鎖２", "補助線種"})
    Me.ComboBox20.Location = New System.Drawing.Point(156, 52)
    Me.ComboBox20.Name = "ComboBox20"
    Me.ComboBox20.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox20.TabIndex = 62
    '
    'ComboBox22
    '
    Me.ComboBox22.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox22.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox22.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox22.FormattingEnabled = True
    Me.ComboBox22.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
    Me.ComboBox22.Location = New System.Drawing.Point(234, 52)
    Me.ComboBox22.Name = "ComboBox22"
    Me.ComboBox22.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox22.TabIndex = 63
    '
    'ComboBox23
    '
    Me.ComboBox23.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.ComboBox23.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox23.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox23.FormattingEnabled = True
    Me.ComboBox23.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
    Me.ComboBox23.Location = New System.Drawing.Point(312, 52)
    Me.ComboBox23.Name = "ComboBox23"
    Me.ComboBox23.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox23.TabIndex = 78
    '
    'ComboBox17
    '
    Me.ComboBox17.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox17.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox17.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox17.FormattingEnabled = True
    Me.ComboBox17.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
    Me.ComboBox17.Location = New System.Drawing.Point(234, 79)
    Me.ComboBox17.Name = "ComboBox17"
    Me.ComboBox17.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox17.TabIndex = 94
    '
    'Label41
    '
    Me.Label41.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.Label41.Location = New System.Drawing.Point(4, 164)
    Me.Label41.Name = "Label41"
    Me.Label41.Size = New System.Drawing.Size(67, 14)
    Me.Label41.TabIndex = 90
    Me.Label41.Text = "仕上表記"
    '
    'ComboBox29
    '
    Me.ComboBox29.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox29.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox29.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox29.FormattingEnabled = True
    Me.ComboBox29.Items.AddRange(New Object() {"文字種１", "文字種２", "文字種３", "文字種４", "文字種５", "文字種６", "文字種７", "文字種８", "文字種９", "文字種10"})
    Me.ComboBox29.Location = New System.Drawing.Point(78, 161)
    Me.ComboBox29.Name = "ComboBox29"
    Me.ComboBox29.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox29.TabIndex = 82
    '
    'ComboBox31
    '
    Me.ComboBox31.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox31.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox31.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox31.FormattingEnabled = True
    Me.ComboBox31.Items.AddRange(New Object() {"実　　　線", "点　　線１", "点　　線２", "点　　線３", "一点鎖１", "一点鎖２", "二点鎖１", "二点鎖２", "補助線種"})
    Me.ComboBox31.Location = New System.Drawing.Point(156, 161)
    Me.ComboBox31.Name = "ComboBox31"
    Me.ComboBox31.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox31.TabIndex = 84
    Me.ComboBox31.Visible = False
    '
    'ComboBox33
    '
    Me.ComboBox33.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox33.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox33.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox33.FormattingEnabled = True
    Me.ComboBox33.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
    Me.ComboBox33.Location = New System.Drawing.Point(234, 161)
    Me.ComboBox33.Name = "ComboBox33"
    Me.ComboBox33.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox33.TabIndex = 86
    '
    'ComboBox16
    '
    Me.ComboBox16.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox16.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox16.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox16.FormattingEnabled = True
    Me.ComboBox16.Items.AddRange(New Object() {"実　　　線", "点　　線１", "点　　線２", "点　　線３", "一点鎖１", "一点鎖２", "二点鎖１", "二点鎖２", "補助線種"})
    Me.ComboBox16.Location = New System.Drawing.Point(156, 79)
    Me.ComboBox16.Name = "ComboBox16"
    Me.ComboBox16.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox16.TabIndex = 93
    '
    'ComboBox35
    '
    Me.ComboBox35.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.ComboBox35.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox35.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox35.FormattingEnabled = True
    Me.ComboBox35.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
    Me.ComboBox35.Location = New System.Drawing.Point(312, 161)
    Me.ComboBox35.Name = "ComboBox35"
    Me.ComboBox35.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox35.TabIndex = 88
    '
    'Label10
    '
    Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.Label10.Location = New System.Drawing.Point(4, 109)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(67, 14)
    Me.Label10.TabIndex = 90
    Me.Label10.Text = "下地材"
    '
    'ComboBox36
    '
    Me.ComboBox36.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox36.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox36.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox36.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox36.FormattingEnabled = True
    Me.ComboBox36.Items.AddRange(New Object() {"実　　　線", "点　　線１", "点　　線２", "点　　線３", "一点鎖１", "一点鎖２", "二点鎖１", "二点鎖２", "補助線種"})
    Me.ComboBox36.Location = New System.Drawing.Point(156, 106)
    Me.ComboBox36.Name = "ComboBox36"
    Me.ComboBox36.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox36.TabIndex = 84
    '
    'ComboBox15
    '
    Me.ComboBox15.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox15.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox15.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox15.FormattingEnabled = True
    Me.ComboBox15.Items.AddRange(New Object() {"１", "２", "３", "４", "５", "６", "７", "８", "補助色"})
    Me.ComboBox15.Location = New System.Drawing.Point(78, 79)
    Me.ComboBox15.Name = "ComboBox15"
    Me.ComboBox15.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox15.TabIndex = 92
    '
    'ComboBox37
    '
    Me.ComboBox37.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox37.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox37.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox37.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox37.FormattingEnabled = True
    Me.ComboBox37.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
    Me.ComboBox37.Location = New System.Drawing.Point(234, 106)
    Me.ComboBox37.Name = "ComboBox37"
    Me.ComboBox37.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox37.TabIndex = 86
    '
    'Label40
    '
    Me.Label40.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.Label40.Location = New System.Drawing.Point(4, 137)
    Me.Label40.Name = "Label40"
    Me.Label40.Size = New System.Drawing.Size(55, 12)
    Me.Label40.TabIndex = 89
    Me.Label40.Text = "仕上材"
    '
    'ComboBox38
    '
    Me.ComboBox38.Anchor = System.Windows.Forms.AnchorStyles.Left
    Me.ComboBox38.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox38.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox38.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox38.FormattingEnabled = True
    Me.ComboBox38.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "A", "B", "C", "D", "E", "F"})
    Me.ComboBox38.Location = New System.Drawing.Point(312, 106)
    Me.ComboBox38.Name = "ComboBox38"
    Me.ComboBox38.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox38.TabIndex = 88
    '
    'ComboBox24
    '
    Me.ComboBox24.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ComboBox24.BackColor = System.Drawing.SystemColors.Window
    Me.ComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.ComboBox24.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.ComboBox24.FormattingEnabled = True
    Me.ComboBox24.Items.AddRange(New Object() {"１", "２", "３", "４", "５", "６", "７", "８", "補助色"})
    Me.ComboBox24.Location = New System.Drawing.Point(78, 106)
    Me.ComboBox24.Name = "ComboBox24"
    Me.ComboBox24.Size = New System.Drawing.Size(71, 20)
    Me.ComboBox24.TabIndex = 81
    '
    'Button2
    '
    Me.Button2.Location = New System.Drawing.Point(888, 529)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(76, 23)
    Me.Button2.TabIndex = 117
    Me.Button2.Text = "中　止"
    Me.Button2.UseVisualStyleBackColor = True
    '
    'Button1
    '
    Me.Button1.Location = New System.Drawing.Point(806, 529)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(76, 23)
    Me.Button1.TabIndex = 116
    Me.Button1.Text = "実　行"
    Me.Button1.UseVisualStyleBackColor = True
    '
    'CheckBox4
    '
    Me.CheckBox4.AutoSize = True
    Me.CheckBox4.BackColor = System.Drawing.Color.White
    Me.CheckBox4.Location = New System.Drawing.Point(115, 399)
    Me.CheckBox4.Name = "CheckBox4"
    Me.CheckBox4.Size = New System.Drawing.Size(98, 16)
    Me.CheckBox4.TabIndex = 119
    Me.CheckBox4.Text = "LGSサイズ記入"
    Me.CheckBox4.UseVisualStyleBackColor = False
    '
    'CheckBox5
    '
    Me.CheckBox5.AutoSize = True
    Me.CheckBox5.BackColor = System.Drawing.Color.White
    Me.CheckBox5.Location = New System.Drawing.Point(115, 491)
    Me.CheckBox5.Name = "CheckBox5"
    Me.CheckBox5.Size = New System.Drawing.Size(98, 16)
    Me.CheckBox5.TabIndex = 120
    Me.CheckBox5.Text = "LGSサイズ記入"
    Me.CheckBox5.UseVisualStyleBackColor = False
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.BackColor = System.Drawing.Color.White
    Me.Label4.Location = New System.Drawing.Point(612, 404)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(49, 12)
    Me.Label4.TabIndex = 122
    Me.Label4.Text = "指示点２"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.BackColor = System.Drawing.Color.White
    Me.Label5.Location = New System.Drawing.Point(18, 404)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(49, 12)
    Me.Label5.TabIndex = 123
    Me.Label5.Text = "指示点１"
    '
    'TextBox5
    '
    Me.TextBox5.Location = New System.Drawing.Point(73, 524)
    Me.TextBox5.Name = "TextBox5"
    Me.TextBox5.Size = New System.Drawing.Size(36, 19)
    Me.TextBox5.TabIndex = 124
    '
    'TextBox6
    '
    Me.TextBox6.Location = New System.Drawing.Point(590, 526)
    Me.TextBox6.Name = "TextBox6"
    Me.TextBox6.Size = New System.Drawing.Size(36, 19)
    Me.TextBox6.TabIndex = 125
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.BackColor = System.Drawing.Color.White
    Me.Label6.Location = New System.Drawing.Point(18, 509)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(91, 12)
    Me.Label6.TabIndex = 126
    Me.Label6.Text = "基点とLGSの離れ"
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.BackColor = System.Drawing.Color.White
    Me.Label7.Location = New System.Drawing.Point(537, 511)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(91, 12)
    Me.Label7.TabIndex = 127
    Me.Label7.Text = "基点とLGSの離れ"
    '
    'CheckBox3
    '
    Me.CheckBox3.AutoSize = True
    Me.CheckBox3.BackColor = System.Drawing.Color.White
    Me.CheckBox3.Location = New System.Drawing.Point(499, 131)
    Me.CheckBox3.Name = "CheckBox3"
    Me.CheckBox3.Size = New System.Drawing.Size(84, 16)
    Me.CheckBox3.TabIndex = 128
    Me.CheckBox3.Text = "断熱材作図"
    Me.CheckBox3.UseVisualStyleBackColor = False
    '
    'Button3
    '
    Me.Button3.Location = New System.Drawing.Point(582, 127)
    Me.Button3.Name = "Button3"
    Me.Button3.Size = New System.Drawing.Size(75, 23)
    Me.Button3.TabIndex = 129
    Me.Button3.Text = "中外入替"
    Me.Button3.UseVisualStyleBackColor = True
    '
    'RadioButton9
    '
    Me.RadioButton9.AutoSize = True
    Me.RadioButton9.BackColor = System.Drawing.Color.White
    Me.RadioButton9.Location = New System.Drawing.Point(228, 29)
    Me.RadioButton9.Name = "RadioButton9"
    Me.RadioButton9.Size = New System.Drawing.Size(14, 13)
    Me.RadioButton9.TabIndex = 130
    Me.RadioButton9.TabStop = True
    Me.RadioButton9.UseVisualStyleBackColor = False
    '
    'RadioButton10
    '
    Me.RadioButton10.AutoSize = True
    Me.RadioButton10.BackColor = System.Drawing.Color.White
    Me.RadioButton10.Location = New System.Drawing.Point(228, 106)
    Me.RadioButton10.Name = "RadioButton10"
    Me.RadioButton10.Size = New System.Drawing.Size(14, 13)
    Me.RadioButton10.TabIndex = 131
    Me.RadioButton10.TabStop = True
    Me.RadioButton10.UseVisualStyleBackColor = False
    '
    'RadioButton11
    '
    Me.RadioButton11.AutoSize = True
    Me.RadioButton11.BackColor = System.Drawing.Color.White
    Me.RadioButton11.Location = New System.Drawing.Point(228, 125)
    Me.RadioButton11.Name = "RadioButton11"
    Me.RadioButton11.Size = New System.Drawing.Size(14, 13)
    Me.RadioButton11.TabIndex = 132
    Me.RadioButton11.TabStop = True
    Me.RadioButton11.UseVisualStyleBackColor = False
    '
    'RadioButton12
    '
    Me.RadioButton12.AutoSize = True
    Me.RadioButton12.BackColor = System.Drawing.Color.White
    Me.RadioButton12.Location = New System.Drawing.Point(228, 160)
    Me.RadioButton12.Name = "RadioButton12"
    Me.RadioButton12.Size = New System.Drawing.Size(14, 13)
    Me.RadioButton12.TabIndex = 133
    Me.RadioButton12.TabStop = True
    Me.RadioButton12.UseVisualStyleBackColor = False
    '
    'RadioButton13
    '
    Me.RadioButton13.AutoSize = True
    Me.RadioButton13.BackColor = System.Drawing.Color.White
    Me.RadioButton13.Location = New System.Drawing.Point(228, 245)
    Me.RadioButton13.Name = "RadioButton13"
    Me.RadioButton13.Size = New System.Drawing.Size(14, 13)
    Me.RadioButton13.TabIndex = 134
    Me.RadioButton13.TabStop = True
    Me.RadioButton13.UseVisualStyleBackColor = False
    '
    'CheckBox6
    '
    Me.CheckBox6.AutoSize = True
    Me.CheckBox6.BackColor = System.Drawing.Color.White
    Me.CheckBox6.ForeColor = System.Drawing.Color.Red
    Me.CheckBox6.Location = New System.Drawing.Point(46, 124)
    Me.CheckBox6.Name = "CheckBox6"
    Me.CheckBox6.Size = New System.Drawing.Size(158, 16)
    Me.CheckBox6.TabIndex = 135
    Me.CheckBox6.Text = "スタッドの形状を詳細で作図"
    Me.CheckBox6.UseVisualStyleBackColor = False
    '
    'PictureBox2
    '
    Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
    Me.PictureBox2.Location = New System.Drawing.Point(674, 317)
    Me.PictureBox2.Name = "PictureBox2"
    Me.PictureBox2.Size = New System.Drawing.Size(386, 204)
    Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.PictureBox2.TabIndex = 136
    Me.PictureBox2.TabStop = False
    '
    'Button4
    '
    Me.Button4.Location = New System.Drawing.Point(671, 209)
    Me.Button4.Name = "Button4"
    Me.Button4.Size = New System.Drawing.Size(388, 26)
    Me.Button4.TabIndex = 137
    Me.Button4.Text = "グループレイヤを、LGSのグループレイヤと同じにする。"
    Me.Button4.UseVisualStyleBackColor = True
    '
    'GroupBox4
    '
    Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
    Me.GroupBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.GroupBox4.Controls.Add(Me.Label11)
    Me.GroupBox4.Controls.Add(Me.TextBox7)
    Me.GroupBox4.Controls.Add(Me.RadioButton15)
    Me.GroupBox4.Controls.Add(Me.RadioButton14)
    Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.GroupBox4.Location = New System.Drawing.Point(677, 246)
    Me.GroupBox4.Name = "GroupBox4"
    Me.GroupBox4.Size = New System.Drawing.Size(382, 62)
    Me.GroupBox4.TabIndex = 139
    Me.GroupBox4.TabStop = False
    Me.GroupBox4.Text = "スタッドビッチの指定"
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Location = New System.Drawing.Point(333, 27)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(23, 12)
    Me.Label11.TabIndex = 3
    Me.Label11.Text = "mm"
    '
    'TextBox7
    '
    Me.TextBox7.Location = New System.Drawing.Point(247, 24)
    Me.TextBox7.Name = "TextBox7"
    Me.TextBox7.Size = New System.Drawing.Size(84, 19)
    Me.TextBox7.TabIndex = 2
    '
    'RadioButton15
    '
    Me.RadioButton15.AutoSize = True
    Me.RadioButton15.Location = New System.Drawing.Point(137, 27)
    Me.RadioButton15.Name = "RadioButton15"
    Me.RadioButton15.Size = New System.Drawing.Size(82, 16)
    Me.RadioButton15.TabIndex = 1
    Me.RadioButton15.Text = "ピッチの指定"
    Me.RadioButton15.UseVisualStyleBackColor = True
    '
    'RadioButton14
    '
    Me.RadioButton14.AutoSize = True
    Me.RadioButton14.Checked = True
    Me.RadioButton14.Location = New System.Drawing.Point(14, 24)
    Me.RadioButton14.Name = "RadioButton14"
    Me.RadioButton14.Size = New System.Drawing.Size(47, 16)
    Me.RadioButton14.TabIndex = 0
    Me.RadioButton14.TabStop = True
    Me.RadioButton14.Text = "標準"
    Me.RadioButton14.UseVisualStyleBackColor = True
    '
    'GroupBox5
    '
    Me.GroupBox5.BackColor = System.Drawing.Color.White
    Me.GroupBox5.Controls.Add(Me.RadioButton17)
    Me.GroupBox5.Controls.Add(Me.RadioButton16)
    Me.GroupBox5.Location = New System.Drawing.Point(144, 509)
    Me.GroupBox5.Name = "GroupBox5"
    Me.GroupBox5.Size = New System.Drawing.Size(387, 43)
    Me.GroupBox5.TabIndex = 140
    Me.GroupBox5.TabStop = False
    Me.GroupBox5.Text = "ランナーの作図巾"
    '
    'RadioButton17
    '
    Me.RadioButton17.AutoSize = True
    Me.RadioButton17.Checked = True
    Me.RadioButton17.Location = New System.Drawing.Point(75, 16)
    Me.RadioButton17.Name = "RadioButton17"
    Me.RadioButton17.Size = New System.Drawing.Size(123, 16)
    Me.RadioButton17.TabIndex = 1
    Me.RadioButton17.TabStop = True
    Me.RadioButton17.Text = "ランナーサイズで作図"
    Me.RadioButton17.UseVisualStyleBackColor = True
    '
    'RadioButton16
    '
    Me.RadioButton16.AutoSize = True
    Me.RadioButton16.Location = New System.Drawing.Point(242, 15)
    Me.RadioButton16.Name = "RadioButton16"
    Me.RadioButton16.Size = New System.Drawing.Size(119, 16)
    Me.RadioButton16.TabIndex = 0
    Me.RadioButton16.Text = "スタッドサイズで作図"
    Me.RadioButton16.UseVisualStyleBackColor = True
    '
    'Form1
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.ClientSize = New System.Drawing.Size(1071, 562)
    Me.Controls.Add(Me.GroupBox5)
    Me.Controls.Add(Me.GroupBox4)
    Me.Controls.Add(Me.Button4)
    Me.Controls.Add(Me.PictureBox2)
    Me.Controls.Add(Me.CheckBox6)
    Me.Controls.Add(Me.RadioButton13)
    Me.Controls.Add(Me.RadioButton12)
    Me.Controls.Add(Me.RadioButton11)
    Me.Controls.Add(Me.RadioButton10)
    Me.Controls.Add(Me.RadioButton9)
    Me.Controls.Add(Me.Button3)
    Me.Controls.Add(Me.CheckBox3)
    Me.Controls.Add(Me.Label7)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.TextBox6)
    Me.Controls.Add(Me.TextBox5)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.CheckBox5)
    Me.Controls.Add(Me.CheckBox4)
    Me.Controls.Add(Me.Button2)
    Me.Controls.Add(Me.Button1)
    Me.Controls.Add(Me.TableLayoutPanel4)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.TextBox4)
    Me.Controls.Add(Me.TextBox3)
    Me.Controls.Add(Me.CheckBox2)
    Me.Controls.Add(Me.CheckBox1)
    Me.Controls.Add(Me.GroupBox3)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.ComboBox9)
    Me.Controls.Add(Me.ComboBox10)
    Me.Controls.Add(Me.ComboBox11)
    Me.Controls.Add(Me.ComboBox12)
    Me.Controls.Add(Me.ComboBox13)
    Me.Controls.Add(Me.ComboBox14)
    Me.Controls.Add(Me.ComboBox8)
    Me.Controls.Add(Me.ComboBox7)
    Me.Controls.Add(Me.ComboBox6)
    Me.Controls.Add(Me.ComboBox5)
    Me.Controls.Add(Me.ComboBox4)
    Me.Controls.Add(Me.ComboBox3)
    Me.Controls.Add(Me.ComboBox2)
    Me.Controls.Add(Me.TextBox2)
    Me.Controls.Add(Me.TextBox1)
    Me.Controls.Add(Me.ComboBox1)
    Me.Controls.Add(Me.PictureBox1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.Name = "Form1"
    Me.Text = "lgs_wall   ver 1.2.0.1"
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    Me.TableLayoutPanel4.ResumeLayout(False)
    Me.TableLayoutPanel4.PerformLayout()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox4.ResumeLayout(False)
    Me.GroupBox4.PerformLayout()
    Me.GroupBox5.ResumeLayout(False)
    Me.GroupBox5.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents Label35 As System.Windows.Forms.Label
  Friend WithEvents Label36 As System.Windows.Forms.Label
  Friend WithEvents Label38 As System.Windows.Forms.Label
  Friend WithEvents Label40 As System.Windows.Forms.Label
  Friend WithEvents Label41 As System.Windows.Forms.Label
  Friend WithEvents Label75 As System.Windows.Forms.Label
  Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
  Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
  Friend WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
