<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUnit
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.ComboBox26 = New System.Windows.Forms.ComboBox()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.ComboBox25 = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.ComboBox32 = New System.Windows.Forms.ComboBox()
        Me.ComboBox29 = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ComboBox28 = New System.Windows.Forms.ComboBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.ComboBox30 = New System.Windows.Forms.ComboBox()
        Me.ComboBox31 = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ComboBox27 = New System.Windows.Forms.ComboBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Location = New System.Drawing.Point(8, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(352, 296)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.ComboBox2)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.ComboBox3)
        Me.TabPage1.Controls.Add(Me.ComboBox4)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(344, 271)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "長さ"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(296, 23)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "変換する数字を入力してください。"
        '
        'ComboBox2
        '
        Me.ComboBox2.Items.AddRange(New Object() {"メートル", "オングストローム", "天文単位", "パーセク", "光年", "尺", "寸", "分", "間", "里", "町", "ひろ(尋)", "海里", "ヤード", "フート(フィート)", "インチ", "チェーン", "マイル"})
        Me.ComboBox2.Location = New System.Drawing.Point(48, 64)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox2.TabIndex = 2
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(48, 192)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(224, 23)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.Text = "1"
        '
        'ComboBox3
        '
        Me.ComboBox3.Items.AddRange(New Object() {"Y (ヨタ)", "Z (ゼタ)", "E (エクサ)", "P (ペタ)", "T (テラ)", "G (ギガ)", "M (メガ)", "k (キロ)", "h (ヘクト)", "da (デカ)", "one (接頭語なし)", "d (デシ)", "c (センチ)", "m (ミリ)", "μ (マイクロ)", "n (ナノ)", "p (ピコ)", "f (フェムト)", "a (アト)", "z (ゼプト)", "y (ヨクト)"})
        Me.ComboBox3.Location = New System.Drawing.Point(48, 120)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox3.TabIndex = 4
        '
        'ComboBox4
        '
        Me.ComboBox4.Items.AddRange(New Object() {"メートル", "オングストローム", "天文単位", "パーセク", "光年", "尺", "寸", "分", "間", "里", "町", "ひろ(尋)", "海里", "ヤード", "フート(フィート)", "インチ", "チェーン", "マイル"})
        Me.ComboBox4.Location = New System.Drawing.Point(48, 144)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox4.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(296, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "変換前の単位と接頭語を選択してください。"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 224)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(296, 40)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Label4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(296, 23)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "変換後の単位と接頭語を選択してください。"
        '
        'ComboBox1
        '
        Me.ComboBox1.Items.AddRange(New Object() {"Y (ヨタ)", "Z (ゼタ)", "E (エクサ)", "P (ペタ)", "T (テラ)", "G (ギガ)", "M (メガ)", "k (キロ)", "h (ヘクト)", "da (デカ)", "one (接頭語なし)", "d (デシ)", "c (センチ)", "m (ミリ)", "μ (マイクロ)", "n (ナノ)", "p (ピコ)", "f (フェムト)", "a (アト)", "z (ゼプト)", "y (ヨクト)"})
        Me.ComboBox1.Location = New System.Drawing.Point(48, 40)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox1.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.ComboBox6)
        Me.TabPage2.Controls.Add(Me.TextBox2)
        Me.TabPage2.Controls.Add(Me.ComboBox7)
        Me.TabPage2.Controls.Add(Me.ComboBox8)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.ComboBox5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(344, 271)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "面積"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(24, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(296, 23)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "変換する数字を入力してください。"
        '
        'ComboBox6
        '
        Me.ComboBox6.Items.AddRange(New Object() {"平方メートル", "バーン", "アール", "ヘクタール", "分", "坪", "畝", "段(反)", "町", "平方フート(平方フィート)", "平方インチ", "平方マイル", "エーカー"})
        Me.ComboBox6.Location = New System.Drawing.Point(48, 64)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox6.TabIndex = 2
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(48, 192)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(224, 23)
        Me.TextBox2.TabIndex = 7
        Me.TextBox2.Text = "1"
        '
        'ComboBox7
        '
        Me.ComboBox7.Items.AddRange(New Object() {"Y (ヨタ)", "Z (ゼタ)", "E (エクサ)", "P (ペタ)", "T (テラ)", "G (ギガ)", "M (メガ)", "k (キロ)", "h (ヘクト)", "da (デカ)", "one (接頭語なし)", "d (デシ)", "c (センチ)", "m (ミリ)", "μ (マイクロ)", "n (ナノ)", "p (ピコ)", "f (フェムト)", "a (アト)", "z (ゼプト)", "y (ヨクト)"})
        Me.ComboBox7.Location = New System.Drawing.Point(48, 120)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox7.TabIndex = 4
        '
        'ComboBox8
        '
        Me.ComboBox8.Items.AddRange(New Object() {"平方メートル", "バーン", "アール", "ヘクタール", "分", "坪", "畝", "段(反)", "町", "平方フート(平方フィート)", "平方インチ", "平方マイル", "エーカー"})
        Me.ComboBox8.Location = New System.Drawing.Point(48, 144)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox8.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(24, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(296, 23)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "変換前の単位と接頭語を選択してください。"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 224)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(296, 40)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Label7"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(24, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(296, 23)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "変換後の単位と接頭語を選択してください。"
        '
        'ComboBox5
        '
        Me.ComboBox5.Items.AddRange(New Object() {"Y (ヨタ)", "Z (ゼタ)", "E (エクサ)", "P (ペタ)", "T (テラ)", "G (ギガ)", "M (メガ)", "k (キロ)", "h (ヘクト)", "da (デカ)", "one (接頭語なし)", "d (デシ)", "c (センチ)", "m (ミリ)", "μ (マイクロ)", "n (ナノ)", "p (ピコ)", "f (フェムト)", "a (アト)", "z (ゼプト)", "y (ヨクト)"})
        Me.ComboBox5.Location = New System.Drawing.Point(48, 40)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox5.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.ComboBox10)
        Me.TabPage3.Controls.Add(Me.TextBox3)
        Me.TabPage3.Controls.Add(Me.ComboBox11)
        Me.TabPage3.Controls.Add(Me.ComboBox12)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.ComboBox9)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(344, 271)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "体積"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(24, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(296, 23)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "変換する数字を入力してください。"
        '
        'ComboBox10
        '
        Me.ComboBox10.Items.AddRange(New Object() {"立方メートル", "リットル", "升", "合", "斗", "石", "パイント", "クォート", "ガロン(英)", "ガロン(米)", "ブッシェル(英)", "ブッシェル(米)", "バレル", "容積トン"})
        Me.ComboBox10.Location = New System.Drawing.Point(48, 64)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox10.TabIndex = 2
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(48, 192)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(224, 23)
        Me.TextBox3.TabIndex = 7
        Me.TextBox3.Text = "1"
        '
        'ComboBox11
        '
        Me.ComboBox11.Items.AddRange(New Object() {"Y (ヨタ)", "Z (ゼタ)", "E (エクサ)", "P (ペタ)", "T (テラ)", "G (ギガ)", "M (メガ)", "k (キロ)", "h (ヘクト)", "da (デカ)", "one (接頭語なし)", "d (デシ)", "c (センチ)", "m (ミリ)", "μ (マイクロ)", "n (ナノ)", "p (ピコ)", "f (フェムト)", "a (アト)", "z (ゼプト)", "y (ヨクト)"})
        Me.ComboBox11.Location = New System.Drawing.Point(48, 120)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox11.TabIndex = 4
        '
        'ComboBox12
        '
        Me.ComboBox12.Items.AddRange(New Object() {"立方メートル", "リットル", "升", "合", "斗", "石", "パイント", "クォート", "ガロン(英)", "ガロン(米)", "ブッシェル(英)", "ブッシェル(米)", "バレル", "容積トン"})
        Me.ComboBox12.Location = New System.Drawing.Point(48, 144)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox12.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(296, 23)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "変換前の単位と接頭語を選択してください。"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 224)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(296, 40)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Label11"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(24, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(296, 23)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "変換後の単位と接頭語を選択してください。"
        '
        'ComboBox9
        '
        Me.ComboBox9.Items.AddRange(New Object() {"Y (ヨタ)", "Z (ゼタ)", "E (エクサ)", "P (ペタ)", "T (テラ)", "G (ギガ)", "M (メガ)", "k (キロ)", "h (ヘクト)", "da (デカ)", "one (接頭語なし)", "d (デシ)", "c (センチ)", "m (ミリ)", "μ (マイクロ)", "n (ナノ)", "p (ピコ)", "f (フェムト)", "a (アト)", "z (ゼプト)", "y (ヨクト)"})
        Me.ComboBox9.Location = New System.Drawing.Point(48, 40)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox9.TabIndex = 1
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.ComboBox14)
        Me.TabPage4.Controls.Add(Me.TextBox4)
        Me.TabPage4.Controls.Add(Me.ComboBox15)
        Me.TabPage4.Controls.Add(Me.ComboBox16)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.ComboBox13)
        Me.TabPage4.Location = New System.Drawing.Point(4, 21)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(344, 271)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "質量"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(24, 168)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(296, 23)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "変換する数字を入力してください。"
        '
        'ComboBox14
        '
        Me.ComboBox14.Items.AddRange(New Object() {"グラム", "原子質量単位", "トン", "貫", "匁", "ポンド", "オンス", "トン(英)", "トン(米)", "斤", "カラット"})
        Me.ComboBox14.Location = New System.Drawing.Point(48, 64)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox14.TabIndex = 2
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(48, 192)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(224, 23)
        Me.TextBox4.TabIndex = 7
        Me.TextBox4.Text = "1"
        '
        'ComboBox15
        '
        Me.ComboBox15.Items.AddRange(New Object() {"Y (ヨタ)", "Z (ゼタ)", "E (エクサ)", "P (ペタ)", "T (テラ)", "G (ギガ)", "M (メガ)", "k (キロ)", "h (ヘクト)", "da (デカ)", "one (接頭語なし)", "d (デシ)", "c (センチ)", "m (ミリ)", "μ (マイクロ)", "n (ナノ)", "p (ピコ)", "f (フェムト)", "a (アト)", "z (ゼプト)", "y (ヨクト)"})
        Me.ComboBox15.Location = New System.Drawing.Point(48, 120)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox15.TabIndex = 4
        '
        'ComboBox16
        '
        Me.ComboBox16.Items.AddRange(New Object() {"グラム", "原子質量単位", "トン", "貫", "匁", "ポンド", "オンス", "トン(英)", "トン(米)", "斤", "カラット"})
        Me.ComboBox16.Location = New System.Drawing.Point(48, 144)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox16.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(24, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(296, 23)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "変換前の単位と接頭語を選択してください。"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(16, 224)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(296, 40)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Label15"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(24, 96)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(296, 23)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "変換後の単位と接頭語を選択してください。"
        '
        'ComboBox13
        '
        Me.ComboBox13.Items.AddRange(New Object() {"Y (ヨタ)", "Z (ゼタ)", "E (エクサ)", "P (ペタ)", "T (テラ)", "G (ギガ)", "M (メガ)", "k (キロ)", "h (ヘクト)", "da (デカ)", "one (接頭語なし)", "d (デシ)", "c (センチ)", "m (ミリ)", "μ (マイクロ)", "n (ナノ)", "p (ピコ)", "f (フェムト)", "a (アト)", "z (ゼプト)", "y (ヨクト)"})
        Me.ComboBox13.Location = New System.Drawing.Point(48, 40)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox13.TabIndex = 1
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.Label17)
        Me.TabPage5.Controls.Add(Me.ComboBox17)
        Me.TabPage5.Controls.Add(Me.TextBox5)
        Me.TabPage5.Controls.Add(Me.ComboBox18)
        Me.TabPage5.Controls.Add(Me.Label18)
        Me.TabPage5.Controls.Add(Me.Label19)
        Me.TabPage5.Controls.Add(Me.Label20)
        Me.TabPage5.Location = New System.Drawing.Point(4, 21)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(344, 271)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "温度"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(43, 141)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(248, 23)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "変換する数字を入力してください。"
        '
        'ComboBox17
        '
        Me.ComboBox17.Items.AddRange(New Object() {"ケルビン(K)", "摂氏(C)", "華氏(F)", "烈氏(R)"})
        Me.ComboBox17.Location = New System.Drawing.Point(48, 56)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox17.TabIndex = 1
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(48, 165)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(224, 23)
        Me.TextBox5.TabIndex = 5
        Me.TextBox5.Text = "1"
        '
        'ComboBox18
        '
        Me.ComboBox18.Items.AddRange(New Object() {"ケルビン(K)", "摂氏(C)", "華氏(F)", "烈氏(R)"})
        Me.ComboBox18.Location = New System.Drawing.Point(48, 117)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox18.TabIndex = 3
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(43, 29)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(240, 23)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "変換前の単位を選択してください。"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(19, 205)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(296, 40)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Label19"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(43, 93)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(240, 23)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "変換後の単位を選択してください。"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage6.Controls.Add(Me.Label21)
        Me.TabPage6.Controls.Add(Me.ComboBox19)
        Me.TabPage6.Controls.Add(Me.TextBox6)
        Me.TabPage6.Controls.Add(Me.ComboBox20)
        Me.TabPage6.Controls.Add(Me.Label22)
        Me.TabPage6.Controls.Add(Me.Label23)
        Me.TabPage6.Controls.Add(Me.Label24)
        Me.TabPage6.Location = New System.Drawing.Point(4, 21)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(344, 271)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "時間"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(43, 141)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(248, 23)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "変換する数字を入力してください。"
        '
        'ComboBox19
        '
        Me.ComboBox19.Items.AddRange(New Object() {"年", "日", "時", "分", "秒", "ミリ秒", "マイクロ秒"})
        Me.ComboBox19.Location = New System.Drawing.Point(48, 56)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox19.TabIndex = 1
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(48, 165)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(224, 23)
        Me.TextBox6.TabIndex = 5
        Me.TextBox6.Text = "1"
        '
        'ComboBox20
        '
        Me.ComboBox20.Items.AddRange(New Object() {"年", "日", "時", "分", "秒", "ミリ秒", "マイクロ秒"})
        Me.ComboBox20.Location = New System.Drawing.Point(48, 117)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox20.TabIndex = 3
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(43, 29)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(240, 23)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "変換前の単位を選択してください。"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(19, 205)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(296, 40)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "Label23"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(43, 93)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(240, 23)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "変換後の単位を選択してください。"
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage7.Controls.Add(Me.ComboBox26)
        Me.TabPage7.Controls.Add(Me.ComboBox23)
        Me.TabPage7.Controls.Add(Me.Label25)
        Me.TabPage7.Controls.Add(Me.ComboBox22)
        Me.TabPage7.Controls.Add(Me.TextBox7)
        Me.TabPage7.Controls.Add(Me.ComboBox24)
        Me.TabPage7.Controls.Add(Me.ComboBox25)
        Me.TabPage7.Controls.Add(Me.Label26)
        Me.TabPage7.Controls.Add(Me.Label27)
        Me.TabPage7.Controls.Add(Me.Label28)
        Me.TabPage7.Controls.Add(Me.ComboBox21)
        Me.TabPage7.Location = New System.Drawing.Point(4, 21)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(344, 271)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "速度"
        '
        'ComboBox26
        '
        Me.ComboBox26.Items.AddRange(New Object() {"年", "日", "時", "分", "秒", "ミリ秒", "マイクロ秒"})
        Me.ComboBox26.Location = New System.Drawing.Point(48, 144)
        Me.ComboBox26.Name = "ComboBox26"
        Me.ComboBox26.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox26.TabIndex = 7
        '
        'ComboBox23
        '
        Me.ComboBox23.Items.AddRange(New Object() {"年", "日", "時", "分", "秒", "ミリ秒", "マイクロ秒"})
        Me.ComboBox23.Location = New System.Drawing.Point(48, 64)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox23.TabIndex = 3
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.Location = New System.Drawing.Point(24, 168)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(296, 23)
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "変換する数字を入力してください。"
        '
        'ComboBox22
        '
        Me.ComboBox22.Items.AddRange(New Object() {"メートル", "オングストローム", "天文単位", "パーセク", "光年", "尺", "寸", "分", "間", "里", "町", "ひろ(尋)", "海里", "ヤード", "フート(フィート)", "インチ", "チェーン", "マイル"})
        Me.ComboBox22.Location = New System.Drawing.Point(168, 40)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(104, 20)
        Me.ComboBox22.TabIndex = 2
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(40, 192)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(232, 23)
        Me.TextBox7.TabIndex = 9
        Me.TextBox7.Text = "1"
        '
        'ComboBox24
        '
        Me.ComboBox24.Items.AddRange(New Object() {"Y (ヨタ)", "Z (ゼタ)", "E (エクサ)", "P (ペタ)", "T (テラ)", "G (ギガ)", "M (メガ)", "k (キロ)", "h (ヘクト)", "da (デカ)", "one (接頭語なし)", "d (デシ)", "c (センチ)", "m (ミリ)", "μ (マイクロ)", "n (ナノ)", "p (ピコ)", "f (フェムト)", "a (アト)", "z (ゼプト)", "y (ヨクト)"})
        Me.ComboBox24.Location = New System.Drawing.Point(48, 120)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.Size = New System.Drawing.Size(112, 20)
        Me.ComboBox24.TabIndex = 5
        '
        'ComboBox25
        '
        Me.ComboBox25.Items.AddRange(New Object() {"メートル", "オングストローム", "天文単位", "パーセク", "光年", "尺", "寸", "分", "間", "里", "町", "ひろ(尋)", "海里", "ヤード", "フート(フィート)", "インチ", "チェーン", "マイル"})
        Me.ComboBox25.Location = New System.Drawing.Point(168, 120)
        Me.ComboBox25.Name = "ComboBox25"
        Me.ComboBox25.Size = New System.Drawing.Size(104, 20)
        Me.ComboBox25.TabIndex = 6
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(24, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(296, 23)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "変換前の単位と接頭語を選択してください。"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(16, 224)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(296, 40)
        Me.Label27.TabIndex = 10
        Me.Label27.Text = "Label27"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(24, 96)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(296, 23)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "変換後の単位と接頭語を選択してください。"
        '
        'ComboBox21
        '
        Me.ComboBox21.Items.AddRange(New Object() {"Y (ヨタ)", "Z (ゼタ)", "E (エクサ)", "P (ペタ)", "T (テラ)", "G (ギガ)", "M (メガ)", "k (キロ)", "h (ヘクト)", "da (デカ)", "one (接頭語なし)", "d (デシ)", "c (センチ)", "m (ミリ)", "μ (マイクロ)", "n (ナノ)", "p (ピコ)", "f (フェムト)", "a (アト)", "z (ゼプト)", "y (ヨクト)"})
        Me.ComboBox21.Location = New System.Drawing.Point(48, 40)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(112, 20)
        Me.ComboBox21.TabIndex = 1
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage8.Controls.Add(Me.ComboBox32)
        Me.TabPage8.Controls.Add(Me.ComboBox29)
        Me.TabPage8.Controls.Add(Me.Label29)
        Me.TabPage8.Controls.Add(Me.ComboBox28)
        Me.TabPage8.Controls.Add(Me.TextBox8)
        Me.TabPage8.Controls.Add(Me.ComboBox30)
        Me.TabPage8.Controls.Add(Me.ComboBox31)
        Me.TabPage8.Controls.Add(Me.Label30)
        Me.TabPage8.Controls.Add(Me.Label31)
        Me.TabPage8.Controls.Add(Me.Label32)
        Me.TabPage8.Controls.Add(Me.ComboBox27)
        Me.TabPage8.Location = New System.Drawing.Point(4, 21)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(344, 271)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "加速度"
        '
        'ComboBox32
        '
        Me.ComboBox32.Items.AddRange(New Object() {"年", "日", "時", "分", "秒", "ミリ秒", "マイクロ秒"})
        Me.ComboBox32.Location = New System.Drawing.Point(48, 144)
        Me.ComboBox32.Name = "ComboBox32"
        Me.ComboBox32.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox32.TabIndex = 7
        '
        'ComboBox29
        '
        Me.ComboBox29.Items.AddRange(New Object() {"年", "日", "時", "分", "秒", "ミリ秒", "マイクロ秒"})
        Me.ComboBox29.Location = New System.Drawing.Point(48, 64)
        Me.ComboBox29.Name = "ComboBox29"
        Me.ComboBox29.Size = New System.Drawing.Size(224, 20)
        Me.ComboBox29.TabIndex = 3
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.Location = New System.Drawing.Point(24, 168)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(296, 23)
        Me.Label29.TabIndex = 8
        Me.Label29.Text = "変換する数字を入力してください。"
        '
        'ComboBox28
        '
        Me.ComboBox28.Items.AddRange(New Object() {"メートル", "オングストローム", "天文単位", "パーセク", "光年", "尺", "寸", "分", "間", "里", "町", "ひろ(尋)", "海里", "ヤード", "フート(フィート)", "インチ", "チェーン", "マイル"})
        Me.ComboBox28.Location = New System.Drawing.Point(168, 40)
        Me.ComboBox28.Name = "ComboBox28"
        Me.ComboBox28.Size = New System.Drawing.Size(104, 20)
        Me.ComboBox28.TabIndex = 2
        '
        'TextBox8
        '
        Me.TextBox8.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(40, 192)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(232, 23)
        Me.TextBox8.TabIndex = 9
        Me.TextBox8.Text = "1"
        '
        'ComboBox30
        '
        Me.ComboBox30.Items.AddRange(New Object() {"Y (ヨタ)", "Z (ゼタ)", "E (エクサ)", "P (ペタ)", "T (テラ)", "G (ギガ)", "M (メガ)", "k (キロ)", "h (ヘクト)", "da (デカ)", "one (接頭語なし)", "d (デシ)", "c (センチ)", "m (ミリ)", "μ (マイクロ)", "n (ナノ)", "p (ピコ)", "f (フェムト)", "a (アト)", "z (ゼプト)", "y (ヨクト)"})
        Me.ComboBox30.Location = New System.Drawing.Point(48, 120)
        Me.ComboBox30.Name = "ComboBox30"
        Me.ComboBox30.Size = New System.Drawing.Size(112, 20)
        Me.ComboBox30.TabIndex = 5
        '
        'ComboBox31
        '
        Me.ComboBox31.Items.AddRange(New Object() {"メートル", "オングストローム", "天文単位", "パーセク", "光年", "尺", "寸", "分", "間", "里", "町", "ひろ(尋)", "海里", "ヤード", "フート(フィート)", "インチ", "チェーン", "マイル"})
        Me.ComboBox31.Location = New System.Drawing.Point(168, 120)
        Me.ComboBox31.Name = "ComboBox31"
        Me.ComboBox31.Size = New System.Drawing.Size(104, 20)
        Me.ComboBox31.TabIndex = 6
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.Location = New System.Drawing.Point(24, 16)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(296, 23)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "変換前の単位と接頭語を選択してください。"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.Location = New System.Drawing.Point(16, 224)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(296, 40)
        Me.Label31.TabIndex = 10
        Me.Label31.Text = "Label31"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.Location = New System.Drawing.Point(24, 96)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(296, 23)
        Me.Label32.TabIndex = 4
        Me.Label32.Text = "変換後の単位と接頭語を選択してください。"
        '
        'ComboBox27
        '
        Me.ComboBox27.Items.AddRange(New Object() {"Y (ヨタ)", "Z (ゼタ)", "E (エクサ)", "P (ペタ)", "T (テラ)", "G (ギガ)", "M (メガ)", "k (キロ)", "h (ヘクト)", "da (デカ)", "one (接頭語なし)", "d (デシ)", "c (センチ)", "m (ミリ)", "μ (マイクロ)", "n (ナノ)", "p (ピコ)", "f (フェムト)", "a (アト)", "z (ゼプト)", "y (ヨクト)"})
        Me.ComboBox27.Location = New System.Drawing.Point(48, 40)
        Me.ComboBox27.Name = "ComboBox27"
        Me.ComboBox27.Size = New System.Drawing.Size(112, 20)
        Me.ComboBox27.TabIndex = 1
        '
        'FormUnit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(368, 328)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "FormUnit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "単位換算"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents ComboBox26 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox25 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents ComboBox32 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox29 As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ComboBox28 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox30 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox31 As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ComboBox27 As System.Windows.Forms.ComboBox
End Class
