Partial Class GraphAnalyzer
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GraphAnalyzer))
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanelGraphSize = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanelCursor = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanelFormulaXY = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanelFormulaParaX = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanelFormulaParaY = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanelFormulaPolar = New System.Windows.Forms.StatusBarPanel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DrawGraph1 = New MathematicsAnalyzerRoot.DrawGraph()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MnuMainFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuTextSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuTextDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuGraphSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuGraphDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuGraphDeleteAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuMainXY = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuXYFormula = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuXYColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuXYFormulaDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuXYAddFormula = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuXYAddColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuXYRoot = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuXYMax = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuXYMin = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuXYMaxMin = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuXYHenkyokuten = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuXYSessen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuXYIntegral = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuXYYSeppen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuXYCalcY = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuXYCalcX = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuXYDiffGraph = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuXYDiffRoot = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuXYDiffMaxMin = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuXYCursor = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuMainPara = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuParaFormula = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuParaColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuParaDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuParaAddFormula = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuParaAddColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuParaRootX = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuParaRootY = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuParaXMax = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuParaXMin = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuParaXMaxMin = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuParaYMax = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuParaYMin = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuParaYMaxMin = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuParaCalcX = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuParaCalcY = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuParaCalcFromT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuMainPolar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPolarFormula = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPolarColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPolarDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuPolarAddFormula = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPolarAddColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuPolarRootX = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPolarRootY = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPolarOrigin = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuPolarXMax = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPolarXMin = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPolarXMaxMin = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuPolarYMax = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPolarYMin = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPolarYMaxMin = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuPolarCalcX = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPolarCalcY = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPolarCalcT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPolarCalcR = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuMainNegative = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuNegativeAddFormula = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuNegativeAddColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuMainOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOptionOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuOptionUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOptionDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOptionRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOptionLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuOptionBroaderXY = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOptionNarrowerXY = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuOptionBroaderX = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOptionNarrowerX = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOptionBroaderY = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOptionNarrowerY = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuOptionMoveWidely = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuOptionAB = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuOptionScaleXY = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOptionScaleLogY = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOptionScaleLogX = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuOptionScaleLogXY = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuOptionOpacity = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolBarUp = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarDown = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarLeft = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarRight = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolBarBroaderXY = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarNarrowerXY = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolBarBroaderX = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarNarrowerX = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarBroaderY = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarNarrowerY = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolBarWidely = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarNotWidely = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolBarXY = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarLogY = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarLogX = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarLogXY = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolBarOption = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarAB = New System.Windows.Forms.ToolStripButton()
        Me.ToolBarTransparent = New System.Windows.Forms.ToolStripButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        CType(Me.StatusBarPanelGraphSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelCursor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelFormulaXY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelFormulaParaX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelFormulaParaY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelFormulaPolar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.BottomToolStripPanelVisible = False
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.StatusBar1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.TextBox1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Panel1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.DrawGraph1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(834, 469)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.LeftToolStripPanelVisible = False
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.RightToolStripPanelVisible = False
        Me.ToolStripContainer1.Size = New System.Drawing.Size(834, 520)
        Me.ToolStripContainer1.TabIndex = 0
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.MenuStrip1)
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 447)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanelGraphSize, Me.StatusBarPanelCursor, Me.StatusBarPanelFormulaXY, Me.StatusBarPanelFormulaParaX, Me.StatusBarPanelFormulaParaY, Me.StatusBarPanelFormulaPolar})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(834, 22)
        Me.StatusBar1.TabIndex = 7
        '
        'StatusBarPanelGraphSize
        '
        Me.StatusBarPanelGraphSize.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanelGraphSize.Name = "StatusBarPanelGraphSize"
        Me.StatusBarPanelGraphSize.Width = 70
        '
        'StatusBarPanelCursor
        '
        Me.StatusBarPanelCursor.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanelCursor.Name = "StatusBarPanelCursor"
        Me.StatusBarPanelCursor.Width = 120
        '
        'StatusBarPanelFormulaXY
        '
        Me.StatusBarPanelFormulaXY.Name = "StatusBarPanelFormulaXY"
        Me.StatusBarPanelFormulaXY.Width = 150
        '
        'StatusBarPanelFormulaParaX
        '
        Me.StatusBarPanelFormulaParaX.Name = "StatusBarPanelFormulaParaX"
        Me.StatusBarPanelFormulaParaX.Width = 150
        '
        'StatusBarPanelFormulaParaY
        '
        Me.StatusBarPanelFormulaParaY.Name = "StatusBarPanelFormulaParaY"
        Me.StatusBarPanelFormulaParaY.Width = 150
        '
        'StatusBarPanelFormulaPolar
        '
        Me.StatusBarPanelFormulaPolar.Name = "StatusBarPanelFormulaPolar"
        Me.StatusBarPanelFormulaPolar.Width = 150
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(601, 125)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(233, 323)
        Me.TextBox1.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TextBox6)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Location = New System.Drawing.Point(601, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(233, 128)
        Me.Panel1.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(184, 99)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 23)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "ms"
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(128, 96)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(56, 23)
        Me.TextBox6.TabIndex = 14
        Me.TextBox6.Text = "1000"
        '
        'CheckBox1
        '
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBox1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(56, 96)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(64, 24)
        Me.CheckBox1.TabIndex = 13
        Me.CheckBox1.Text = "自動"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(40, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 24)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "パラメーター"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Location = New System.Drawing.Point(184, 59)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(16, 16)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "+"
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button4.Location = New System.Drawing.Point(184, 75)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(16, 16)
        Me.Button4.TabIndex = 8
        Me.Button4.Text = "-"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(48, 64)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(64, 23)
        Me.TextBox4.TabIndex = 7
        Me.TextBox4.Text = "0"
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(128, 64)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(56, 23)
        Me.TextBox5.TabIndex = 6
        Me.TextBox5.Text = "1"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 23)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "b="
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Location = New System.Drawing.Point(184, 35)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(16, 16)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "-"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(184, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(16, 16)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "+"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(128, 24)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(56, 23)
        Me.TextBox3.TabIndex = 2
        Me.TextBox3.Text = "1"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(48, 24)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(64, 23)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.Text = "0"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "a="
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(112, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 23)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = ","
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(112, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 23)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = ","
        '
        'DrawGraph1
        '
        Me.DrawGraph1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DrawGraph1.BackColor = System.Drawing.Color.Lavender
        Me.DrawGraph1.ColorBack = System.Drawing.Color.Lavender
        Me.DrawGraph1.ColorScaleLine = System.Drawing.Color.Gainsboro
        Me.DrawGraph1.DivideMax = 2000
        Me.DrawGraph1.FunctionMode = MathematicsAnalyzerRoot.FofX.EnumFunctionMode.Multi
        Me.DrawGraph1.FunctionUsing = ""
        Me.DrawGraph1.IsDrawLines = False
        Me.DrawGraph1.IsThrowException = True
        Me.DrawGraph1.Location = New System.Drawing.Point(0, 0)
        Me.DrawGraph1.Name = "DrawGraph1"
        Me.DrawGraph1.ScaleMode = MathematicsAnalyzerRoot.DrawGraph.EnumScaleMode.XY
        Me.DrawGraph1.Size = New System.Drawing.Size(600, 448)
        Me.DrawGraph1.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuMainFile, Me.MnuMainXY, Me.MnuMainPara, Me.MnuMainPolar, Me.MnuMainNegative, Me.MnuMainOption})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(834, 26)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MnuMainFile
        '
        Me.MnuMainFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuTextSave, Me.MnuTextDelete, Me.ToolStripSeparator1, Me.MnuGraphSave, Me.MnuGraphDelete, Me.MnuGraphDeleteAll, Me.ToolStripSeparator2, Me.MnuExit})
        Me.MnuMainFile.Name = "MnuMainFile"
        Me.MnuMainFile.Size = New System.Drawing.Size(89, 22)
        Me.MnuMainFile.Text = "ファイル (&F)"
        '
        'MnuTextSave
        '
        Me.MnuTextSave.Name = "MnuTextSave"
        Me.MnuTextSave.Size = New System.Drawing.Size(172, 22)
        Me.MnuTextSave.Text = "テキストの保存..."
        '
        'MnuTextDelete
        '
        Me.MnuTextDelete.Name = "MnuTextDelete"
        Me.MnuTextDelete.Size = New System.Drawing.Size(172, 22)
        Me.MnuTextDelete.Text = "テキストの削除"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(169, 6)
        '
        'MnuGraphSave
        '
        Me.MnuGraphSave.Name = "MnuGraphSave"
        Me.MnuGraphSave.Size = New System.Drawing.Size(172, 22)
        Me.MnuGraphSave.Text = "グラフの保存..."
        '
        'MnuGraphDelete
        '
        Me.MnuGraphDelete.Name = "MnuGraphDelete"
        Me.MnuGraphDelete.Size = New System.Drawing.Size(172, 22)
        Me.MnuGraphDelete.Text = "グラフの再絵画"
        '
        'MnuGraphDeleteAll
        '
        Me.MnuGraphDeleteAll.Name = "MnuGraphDeleteAll"
        Me.MnuGraphDeleteAll.Size = New System.Drawing.Size(172, 22)
        Me.MnuGraphDeleteAll.Text = "グラフの全削除"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(169, 6)
        '
        'MnuExit
        '
        Me.MnuExit.Name = "MnuExit"
        Me.MnuExit.Size = New System.Drawing.Size(172, 22)
        Me.MnuExit.Text = "終了 (&X)"
        '
        'MnuMainXY
        '
        Me.MnuMainXY.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuXYFormula, Me.MnuXYColor, Me.MnuXYFormulaDelete, Me.ToolStripSeparator3, Me.MnuXYAddFormula, Me.MnuXYAddColor, Me.ToolStripSeparator4, Me.ToolStripSeparator5, Me.MnuXYRoot, Me.MnuXYMax, Me.MnuXYMin, Me.MnuXYMaxMin, Me.MnuXYHenkyokuten, Me.MnuXYSessen, Me.MnuXYIntegral, Me.MnuXYYSeppen, Me.ToolStripSeparator6, Me.MnuXYCalcY, Me.MnuXYCalcX, Me.ToolStripSeparator7, Me.MnuXYDiffGraph, Me.MnuXYDiffRoot, Me.MnuXYDiffMaxMin, Me.ToolStripSeparator8, Me.MnuXYCursor})
        Me.MnuMainXY.Name = "MnuMainXY"
        Me.MnuMainXY.Size = New System.Drawing.Size(114, 22)
        Me.MnuMainXY.Text = "陽関数グラフ (&X)"
        '
        'MnuXYFormula
        '
        Me.MnuXYFormula.Name = "MnuXYFormula"
        Me.MnuXYFormula.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYFormula.Text = "関数式の入力..."
        '
        'MnuXYColor
        '
        Me.MnuXYColor.Name = "MnuXYColor"
        Me.MnuXYColor.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYColor.Text = "グラフの色..."
        '
        'MnuXYFormulaDelete
        '
        Me.MnuXYFormulaDelete.Name = "MnuXYFormulaDelete"
        Me.MnuXYFormulaDelete.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYFormulaDelete.Text = "関数式の削除"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(209, 6)
        '
        'MnuXYAddFormula
        '
        Me.MnuXYAddFormula.Name = "MnuXYAddFormula"
        Me.MnuXYAddFormula.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYAddFormula.Text = "グラフの追加..."
        '
        'MnuXYAddColor
        '
        Me.MnuXYAddColor.Name = "MnuXYAddColor"
        Me.MnuXYAddColor.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYAddColor.Text = "グラフの追加の色..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(209, 6)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(209, 6)
        '
        'MnuXYRoot
        '
        Me.MnuXYRoot.Name = "MnuXYRoot"
        Me.MnuXYRoot.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYRoot.Text = "x軸との交点"
        '
        'MnuXYMax
        '
        Me.MnuXYMax.Name = "MnuXYMax"
        Me.MnuXYMax.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYMax.Text = "極大"
        '
        'MnuXYMin
        '
        Me.MnuXYMin.Name = "MnuXYMin"
        Me.MnuXYMin.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYMin.Text = "極小"
        '
        'MnuXYMaxMin
        '
        Me.MnuXYMaxMin.Name = "MnuXYMaxMin"
        Me.MnuXYMaxMin.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYMaxMin.Text = "極大極小"
        '
        'MnuXYHenkyokuten
        '
        Me.MnuXYHenkyokuten.Name = "MnuXYHenkyokuten"
        Me.MnuXYHenkyokuten.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYHenkyokuten.Text = "変極点"
        '
        'MnuXYSessen
        '
        Me.MnuXYSessen.Name = "MnuXYSessen"
        Me.MnuXYSessen.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYSessen.Text = "接線を引く..."
        '
        'MnuXYIntegral
        '
        Me.MnuXYIntegral.Name = "MnuXYIntegral"
        Me.MnuXYIntegral.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYIntegral.Text = "面積を求める..."
        '
        'MnuXYYSeppen
        '
        Me.MnuXYYSeppen.Name = "MnuXYYSeppen"
        Me.MnuXYYSeppen.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYYSeppen.Text = "y切片"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(209, 6)
        '
        'MnuXYCalcY
        '
        Me.MnuXYCalcY.Name = "MnuXYCalcY"
        Me.MnuXYCalcY.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYCalcY.Text = "yの値の計算 (x入力)..."
        '
        'MnuXYCalcX
        '
        Me.MnuXYCalcX.Name = "MnuXYCalcX"
        Me.MnuXYCalcX.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYCalcX.Text = "xの値の計算 (y入力)..."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(209, 6)
        '
        'MnuXYDiffGraph
        '
        Me.MnuXYDiffGraph.Name = "MnuXYDiffGraph"
        Me.MnuXYDiffGraph.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYDiffGraph.Text = "微分関数のグラフの追加"
        '
        'MnuXYDiffRoot
        '
        Me.MnuXYDiffRoot.Name = "MnuXYDiffRoot"
        Me.MnuXYDiffRoot.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYDiffRoot.Text = "微分関数のx軸との交点"
        '
        'MnuXYDiffMaxMin
        '
        Me.MnuXYDiffMaxMin.Name = "MnuXYDiffMaxMin"
        Me.MnuXYDiffMaxMin.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYDiffMaxMin.Text = "微分関数の極大極小"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(209, 6)
        '
        'MnuXYCursor
        '
        Me.MnuXYCursor.Name = "MnuXYCursor"
        Me.MnuXYCursor.Size = New System.Drawing.Size(212, 22)
        Me.MnuXYCursor.Text = "カーソルをXYグラフ固定"
        '
        'MnuMainPara
        '
        Me.MnuMainPara.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuParaFormula, Me.MnuParaColor, Me.MnuParaDelete, Me.ToolStripSeparator9, Me.MnuParaAddFormula, Me.MnuParaAddColor, Me.ToolStripSeparator10, Me.ToolStripSeparator11, Me.MnuParaRootX, Me.MnuParaRootY, Me.ToolStripSeparator12, Me.MnuParaXMax, Me.MnuParaXMin, Me.MnuParaXMaxMin, Me.ToolStripSeparator13, Me.MnuParaYMax, Me.MnuParaYMin, Me.MnuParaYMaxMin, Me.ToolStripSeparator14, Me.MnuParaCalcX, Me.MnuParaCalcY, Me.MnuParaCalcFromT})
        Me.MnuMainPara.Name = "MnuMainPara"
        Me.MnuMainPara.Size = New System.Drawing.Size(125, 22)
        Me.MnuMainPara.Text = "媒介変数グラフ (&P)"
        '
        'MnuParaFormula
        '
        Me.MnuParaFormula.Name = "MnuParaFormula"
        Me.MnuParaFormula.Size = New System.Drawing.Size(244, 22)
        Me.MnuParaFormula.Text = "関数式の入力..."
        '
        'MnuParaColor
        '
        Me.MnuParaColor.Name = "MnuParaColor"
        Me.MnuParaColor.Size = New System.Drawing.Size(244, 22)
        Me.MnuParaColor.Text = "グラフの色..."
        '
        'MnuParaDelete
        '
        Me.MnuParaDelete.Name = "MnuParaDelete"
        Me.MnuParaDelete.Size = New System.Drawing.Size(244, 22)
        Me.MnuParaDelete.Text = "関数式の削除"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(241, 6)
        '
        'MnuParaAddFormula
        '
        Me.MnuParaAddFormula.Name = "MnuParaAddFormula"
        Me.MnuParaAddFormula.Size = New System.Drawing.Size(244, 22)
        Me.MnuParaAddFormula.Text = "グラフの追加..."
        '
        'MnuParaAddColor
        '
        Me.MnuParaAddColor.Name = "MnuParaAddColor"
        Me.MnuParaAddColor.Size = New System.Drawing.Size(244, 22)
        Me.MnuParaAddColor.Text = "グラフの追加の色..."
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(241, 6)
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(241, 6)
        '
        'MnuParaRootX
        '
        Me.MnuParaRootX.Name = "MnuParaRootX"
        Me.MnuParaRootX.Size = New System.Drawing.Size(244, 22)
        Me.MnuParaRootX.Text = "x軸との交点"
        '
        'MnuParaRootY
        '
        Me.MnuParaRootY.Name = "MnuParaRootY"
        Me.MnuParaRootY.Size = New System.Drawing.Size(244, 22)
        Me.MnuParaRootY.Text = "y軸との交点"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(241, 6)
        '
        'MnuParaXMax
        '
        Me.MnuParaXMax.Name = "MnuParaXMax"
        Me.MnuParaXMax.Size = New System.Drawing.Size(244, 22)
        Me.MnuParaXMax.Text = "x軸方向の極大"
        '
        'MnuParaXMin
        '
        Me.MnuParaXMin.Name = "MnuParaXMin"
        Me.MnuParaXMin.Size = New System.Drawing.Size(244, 22)
        Me.MnuParaXMin.Text = "x軸方向の極小"
        '
        'MnuParaXMaxMin
        '
        Me.MnuParaXMaxMin.Name = "MnuParaXMaxMin"
        Me.MnuParaXMaxMin.Size = New System.Drawing.Size(244, 22)
        Me.MnuParaXMaxMin.Text = "x軸方向の極大極小"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(241, 6)
        '
        'MnuParaYMax
        '
        Me.MnuParaYMax.Name = "MnuParaYMax"
        Me.MnuParaYMax.Size = New System.Drawing.Size(244, 22)
        Me.MnuParaYMax.Text = "y軸方向の極大"
        '
        'MnuParaYMin
        '
        Me.MnuParaYMin.Name = "MnuParaYMin"
        Me.MnuParaYMin.Size = New System.Drawing.Size(244, 22)
        Me.MnuParaYMin.Text = "y軸方向の極小"
        '
        'MnuParaYMaxMin
        '
        Me.MnuParaYMaxMin.Name = "MnuParaYMaxMin"
        Me.MnuParaYMaxMin.Size = New System.Drawing.Size(244, 22)
        Me.MnuParaYMaxMin.Text = "y軸方向の極大極小"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(241, 6)
        '
        'MnuParaCalcX
        '
        Me.MnuParaCalcX.Name = "MnuParaCalcX"
        Me.MnuParaCalcX.Size = New System.Drawing.Size(244, 22)
        Me.MnuParaCalcX.Text = "xの値の計算 (y入力)..."
        '
        'MnuParaCalcY
        '
        Me.MnuParaCalcY.Name = "MnuParaCalcY"
        Me.MnuParaCalcY.Size = New System.Drawing.Size(244, 22)
        Me.MnuParaCalcY.Text = "yの値の計算 (x入力)..."
        '
        'MnuParaCalcFromT
        '
        Me.MnuParaCalcFromT.Name = "MnuParaCalcFromT"
        Me.MnuParaCalcFromT.Size = New System.Drawing.Size(244, 22)
        Me.MnuParaCalcFromT.Text = "tの値による点の計算 (t入力)..."
        '
        'MnuMainPolar
        '
        Me.MnuMainPolar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPolarFormula, Me.MnuPolarColor, Me.MnuPolarDelete, Me.ToolStripSeparator15, Me.MnuPolarAddFormula, Me.MnuPolarAddColor, Me.ToolStripSeparator16, Me.ToolStripSeparator17, Me.MnuPolarRootX, Me.MnuPolarRootY, Me.MnuPolarOrigin, Me.ToolStripSeparator18, Me.MnuPolarXMax, Me.MnuPolarXMin, Me.MnuPolarXMaxMin, Me.ToolStripSeparator19, Me.MnuPolarYMax, Me.MnuPolarYMin, Me.MnuPolarYMaxMin, Me.ToolStripSeparator20, Me.MnuPolarCalcX, Me.MnuPolarCalcY, Me.MnuPolarCalcT, Me.MnuPolarCalcR})
        Me.MnuMainPolar.Name = "MnuMainPolar"
        Me.MnuMainPolar.Size = New System.Drawing.Size(114, 22)
        Me.MnuMainPolar.Text = "極座標グラフ (&K)"
        '
        'MnuPolarFormula
        '
        Me.MnuPolarFormula.Name = "MnuPolarFormula"
        Me.MnuPolarFormula.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarFormula.Text = "関数式の入力..."
        '
        'MnuPolarColor
        '
        Me.MnuPolarColor.Name = "MnuPolarColor"
        Me.MnuPolarColor.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarColor.Text = "グラフの色..."
        '
        'MnuPolarDelete
        '
        Me.MnuPolarDelete.Name = "MnuPolarDelete"
        Me.MnuPolarDelete.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarDelete.Text = "関数式の削除"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(197, 6)
        '
        'MnuPolarAddFormula
        '
        Me.MnuPolarAddFormula.Name = "MnuPolarAddFormula"
        Me.MnuPolarAddFormula.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarAddFormula.Text = "グラフの追加..."
        '
        'MnuPolarAddColor
        '
        Me.MnuPolarAddColor.Name = "MnuPolarAddColor"
        Me.MnuPolarAddColor.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarAddColor.Text = "グラフの追加の色..."
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(197, 6)
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(197, 6)
        '
        'MnuPolarRootX
        '
        Me.MnuPolarRootX.Name = "MnuPolarRootX"
        Me.MnuPolarRootX.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarRootX.Text = "x軸との交点"
        '
        'MnuPolarRootY
        '
        Me.MnuPolarRootY.Name = "MnuPolarRootY"
        Me.MnuPolarRootY.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarRootY.Text = "y軸との交点"
        '
        'MnuPolarOrigin
        '
        Me.MnuPolarOrigin.Name = "MnuPolarOrigin"
        Me.MnuPolarOrigin.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarOrigin.Text = "原点"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(197, 6)
        '
        'MnuPolarXMax
        '
        Me.MnuPolarXMax.Name = "MnuPolarXMax"
        Me.MnuPolarXMax.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarXMax.Text = "x軸方向の極大"
        '
        'MnuPolarXMin
        '
        Me.MnuPolarXMin.Name = "MnuPolarXMin"
        Me.MnuPolarXMin.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarXMin.Text = "x軸方向の極小"
        '
        'MnuPolarXMaxMin
        '
        Me.MnuPolarXMaxMin.Name = "MnuPolarXMaxMin"
        Me.MnuPolarXMaxMin.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarXMaxMin.Text = "x軸方向の極大極小"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(197, 6)
        '
        'MnuPolarYMax
        '
        Me.MnuPolarYMax.Name = "MnuPolarYMax"
        Me.MnuPolarYMax.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarYMax.Text = "y軸方向の極大"
        '
        'MnuPolarYMin
        '
        Me.MnuPolarYMin.Name = "MnuPolarYMin"
        Me.MnuPolarYMin.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarYMin.Text = "y軸方向の極小"
        '
        'MnuPolarYMaxMin
        '
        Me.MnuPolarYMaxMin.Name = "MnuPolarYMaxMin"
        Me.MnuPolarYMaxMin.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarYMaxMin.Text = "y軸方向の極大極小"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(197, 6)
        '
        'MnuPolarCalcX
        '
        Me.MnuPolarCalcX.Name = "MnuPolarCalcX"
        Me.MnuPolarCalcX.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarCalcX.Text = "xの値の計算 (y入力)..."
        '
        'MnuPolarCalcY
        '
        Me.MnuPolarCalcY.Name = "MnuPolarCalcY"
        Me.MnuPolarCalcY.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarCalcY.Text = "yの値の計算 (x入力)..."
        '
        'MnuPolarCalcT
        '
        Me.MnuPolarCalcT.Name = "MnuPolarCalcT"
        Me.MnuPolarCalcT.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarCalcT.Text = "tの値の計算 (r入力)..."
        '
        'MnuPolarCalcR
        '
        Me.MnuPolarCalcR.Name = "MnuPolarCalcR"
        Me.MnuPolarCalcR.Size = New System.Drawing.Size(200, 22)
        Me.MnuPolarCalcR.Text = "rの値の計算 (t入力)..."
        '
        'MnuMainNegative
        '
        Me.MnuMainNegative.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuNegativeAddFormula, Me.MnuNegativeAddColor})
        Me.MnuMainNegative.Name = "MnuMainNegative"
        Me.MnuMainNegative.Size = New System.Drawing.Size(115, 22)
        Me.MnuMainNegative.Text = "陰関数グラフ (&N)"
        '
        'MnuNegativeAddFormula
        '
        Me.MnuNegativeAddFormula.Name = "MnuNegativeAddFormula"
        Me.MnuNegativeAddFormula.Size = New System.Drawing.Size(184, 22)
        Me.MnuNegativeAddFormula.Text = "グラフの追加..."
        '
        'MnuNegativeAddColor
        '
        Me.MnuNegativeAddColor.Name = "MnuNegativeAddColor"
        Me.MnuNegativeAddColor.Size = New System.Drawing.Size(184, 22)
        Me.MnuNegativeAddColor.Text = "グラフの追加の色..."
        '
        'MnuMainOption
        '
        Me.MnuMainOption.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuOptionOption, Me.ToolStripSeparator21, Me.MnuOptionUp, Me.MnuOptionDown, Me.MnuOptionRight, Me.MnuOptionLeft, Me.ToolStripSeparator22, Me.MnuOptionBroaderXY, Me.MnuOptionNarrowerXY, Me.ToolStripSeparator32, Me.MnuOptionBroaderX, Me.MnuOptionNarrowerX, Me.MnuOptionBroaderY, Me.MnuOptionNarrowerY, Me.ToolStripSeparator23, Me.MnuOptionMoveWidely, Me.ToolStripSeparator24, Me.MnuOptionAB, Me.ToolStripSeparator25, Me.MnuOptionScaleXY, Me.MnuOptionScaleLogY, Me.MnuOptionScaleLogX, Me.MnuOptionScaleLogXY, Me.ToolStripSeparator31, Me.MnuOptionOpacity})
        Me.MnuMainOption.Name = "MnuMainOption"
        Me.MnuMainOption.Size = New System.Drawing.Size(103, 22)
        Me.MnuMainOption.Text = "オプション (&O)"
        '
        'MnuOptionOption
        '
        Me.MnuOptionOption.Image = CType(resources.GetObject("MnuOptionOption.Image"), System.Drawing.Image)
        Me.MnuOptionOption.Name = "MnuOptionOption"
        Me.MnuOptionOption.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionOption.Text = "オプション..."
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(195, 6)
        '
        'MnuOptionUp
        '
        Me.MnuOptionUp.Image = CType(resources.GetObject("MnuOptionUp.Image"), System.Drawing.Image)
        Me.MnuOptionUp.Name = "MnuOptionUp"
        Me.MnuOptionUp.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionUp.Text = "上"
        '
        'MnuOptionDown
        '
        Me.MnuOptionDown.Image = CType(resources.GetObject("MnuOptionDown.Image"), System.Drawing.Image)
        Me.MnuOptionDown.Name = "MnuOptionDown"
        Me.MnuOptionDown.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionDown.Text = "下"
        '
        'MnuOptionRight
        '
        Me.MnuOptionRight.Image = CType(resources.GetObject("MnuOptionRight.Image"), System.Drawing.Image)
        Me.MnuOptionRight.Name = "MnuOptionRight"
        Me.MnuOptionRight.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionRight.Text = "右"
        '
        'MnuOptionLeft
        '
        Me.MnuOptionLeft.Image = CType(resources.GetObject("MnuOptionLeft.Image"), System.Drawing.Image)
        Me.MnuOptionLeft.Name = "MnuOptionLeft"
        Me.MnuOptionLeft.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionLeft.Text = "左"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(195, 6)
        '
        'MnuOptionBroaderXY
        '
        Me.MnuOptionBroaderXY.Image = CType(resources.GetObject("MnuOptionBroaderXY.Image"), System.Drawing.Image)
        Me.MnuOptionBroaderXY.Name = "MnuOptionBroaderXY"
        Me.MnuOptionBroaderXY.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionBroaderXY.Text = "拡大"
        '
        'MnuOptionNarrowerXY
        '
        Me.MnuOptionNarrowerXY.Image = CType(resources.GetObject("MnuOptionNarrowerXY.Image"), System.Drawing.Image)
        Me.MnuOptionNarrowerXY.Name = "MnuOptionNarrowerXY"
        Me.MnuOptionNarrowerXY.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionNarrowerXY.Text = "縮小"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(195, 6)
        '
        'MnuOptionBroaderX
        '
        Me.MnuOptionBroaderX.Image = CType(resources.GetObject("MnuOptionBroaderX.Image"), System.Drawing.Image)
        Me.MnuOptionBroaderX.Name = "MnuOptionBroaderX"
        Me.MnuOptionBroaderX.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionBroaderX.Text = "x軸方向拡大"
        '
        'MnuOptionNarrowerX
        '
        Me.MnuOptionNarrowerX.Image = CType(resources.GetObject("MnuOptionNarrowerX.Image"), System.Drawing.Image)
        Me.MnuOptionNarrowerX.Name = "MnuOptionNarrowerX"
        Me.MnuOptionNarrowerX.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionNarrowerX.Text = "x軸方向縮小"
        '
        'MnuOptionBroaderY
        '
        Me.MnuOptionBroaderY.Image = CType(resources.GetObject("MnuOptionBroaderY.Image"), System.Drawing.Image)
        Me.MnuOptionBroaderY.Name = "MnuOptionBroaderY"
        Me.MnuOptionBroaderY.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionBroaderY.Text = "y軸方向拡大"
        '
        'MnuOptionNarrowerY
        '
        Me.MnuOptionNarrowerY.Image = CType(resources.GetObject("MnuOptionNarrowerY.Image"), System.Drawing.Image)
        Me.MnuOptionNarrowerY.Name = "MnuOptionNarrowerY"
        Me.MnuOptionNarrowerY.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionNarrowerY.Text = "y軸方向縮小"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(195, 6)
        '
        'MnuOptionMoveWidely
        '
        Me.MnuOptionMoveWidely.Image = CType(resources.GetObject("MnuOptionMoveWidely.Image"), System.Drawing.Image)
        Me.MnuOptionMoveWidely.Name = "MnuOptionMoveWidely"
        Me.MnuOptionMoveWidely.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionMoveWidely.Text = "大きく移動"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(195, 6)
        '
        'MnuOptionAB
        '
        Me.MnuOptionAB.Image = CType(resources.GetObject("MnuOptionAB.Image"), System.Drawing.Image)
        Me.MnuOptionAB.Name = "MnuOptionAB"
        Me.MnuOptionAB.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionAB.Text = "パラメーターを利用"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(195, 6)
        '
        'MnuOptionScaleXY
        '
        Me.MnuOptionScaleXY.Checked = True
        Me.MnuOptionScaleXY.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MnuOptionScaleXY.Image = CType(resources.GetObject("MnuOptionScaleXY.Image"), System.Drawing.Image)
        Me.MnuOptionScaleXY.Name = "MnuOptionScaleXY"
        Me.MnuOptionScaleXY.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionScaleXY.Text = "対数なしグラフ..."
        '
        'MnuOptionScaleLogY
        '
        Me.MnuOptionScaleLogY.Image = CType(resources.GetObject("MnuOptionScaleLogY.Image"), System.Drawing.Image)
        Me.MnuOptionScaleLogY.Name = "MnuOptionScaleLogY"
        Me.MnuOptionScaleLogY.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionScaleLogY.Text = "y軸方向対数グラフ..."
        '
        'MnuOptionScaleLogX
        '
        Me.MnuOptionScaleLogX.Image = CType(resources.GetObject("MnuOptionScaleLogX.Image"), System.Drawing.Image)
        Me.MnuOptionScaleLogX.Name = "MnuOptionScaleLogX"
        Me.MnuOptionScaleLogX.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionScaleLogX.Text = "x軸方向対数グラフ..."
        '
        'MnuOptionScaleLogXY
        '
        Me.MnuOptionScaleLogXY.Image = CType(resources.GetObject("MnuOptionScaleLogXY.Image"), System.Drawing.Image)
        Me.MnuOptionScaleLogXY.Name = "MnuOptionScaleLogXY"
        Me.MnuOptionScaleLogXY.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionScaleLogXY.Text = "xy軸方向対数グラフ..."
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(195, 6)
        '
        'MnuOptionOpacity
        '
        Me.MnuOptionOpacity.Image = CType(resources.GetObject("MnuOptionOpacity.Image"), System.Drawing.Image)
        Me.MnuOptionOpacity.Name = "MnuOptionOpacity"
        Me.MnuOptionOpacity.Size = New System.Drawing.Size(198, 22)
        Me.MnuOptionOpacity.Text = "半透明"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBarUp, Me.ToolBarDown, Me.ToolBarLeft, Me.ToolBarRight, Me.ToolStripSeparator26, Me.ToolBarBroaderXY, Me.ToolBarNarrowerXY, Me.ToolStripSeparator27, Me.ToolBarBroaderX, Me.ToolBarNarrowerX, Me.ToolBarBroaderY, Me.ToolBarNarrowerY, Me.ToolStripSeparator28, Me.ToolBarWidely, Me.ToolBarNotWidely, Me.ToolStripSeparator29, Me.ToolBarXY, Me.ToolBarLogY, Me.ToolBarLogX, Me.ToolBarLogXY, Me.ToolStripSeparator30, Me.ToolBarOption, Me.ToolBarAB, Me.ToolBarTransparent})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 26)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(470, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolBarUp
        '
        Me.ToolBarUp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarUp.Image = CType(resources.GetObject("ToolBarUp.Image"), System.Drawing.Image)
        Me.ToolBarUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarUp.Name = "ToolBarUp"
        Me.ToolBarUp.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarUp.Text = "ToolStripButton1"
        Me.ToolBarUp.ToolTipText = "上"
        '
        'ToolBarDown
        '
        Me.ToolBarDown.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarDown.Image = CType(resources.GetObject("ToolBarDown.Image"), System.Drawing.Image)
        Me.ToolBarDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarDown.Name = "ToolBarDown"
        Me.ToolBarDown.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarDown.Text = "ToolStripButton2"
        Me.ToolBarDown.ToolTipText = "下"
        '
        'ToolBarLeft
        '
        Me.ToolBarLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarLeft.Image = CType(resources.GetObject("ToolBarLeft.Image"), System.Drawing.Image)
        Me.ToolBarLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarLeft.Name = "ToolBarLeft"
        Me.ToolBarLeft.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarLeft.Text = "ToolStripButton3"
        Me.ToolBarLeft.ToolTipText = "左"
        '
        'ToolBarRight
        '
        Me.ToolBarRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarRight.Image = CType(resources.GetObject("ToolBarRight.Image"), System.Drawing.Image)
        Me.ToolBarRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarRight.Name = "ToolBarRight"
        Me.ToolBarRight.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarRight.Text = "ToolStripButton4"
        Me.ToolBarRight.ToolTipText = "右"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(6, 25)
        '
        'ToolBarBroaderXY
        '
        Me.ToolBarBroaderXY.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarBroaderXY.Image = CType(resources.GetObject("ToolBarBroaderXY.Image"), System.Drawing.Image)
        Me.ToolBarBroaderXY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarBroaderXY.Name = "ToolBarBroaderXY"
        Me.ToolBarBroaderXY.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarBroaderXY.Text = "ToolStripButton5"
        Me.ToolBarBroaderXY.ToolTipText = "拡大"
        '
        'ToolBarNarrowerXY
        '
        Me.ToolBarNarrowerXY.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarNarrowerXY.Image = CType(resources.GetObject("ToolBarNarrowerXY.Image"), System.Drawing.Image)
        Me.ToolBarNarrowerXY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarNarrowerXY.Name = "ToolBarNarrowerXY"
        Me.ToolBarNarrowerXY.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarNarrowerXY.Text = "ToolStripButton6"
        Me.ToolBarNarrowerXY.ToolTipText = "縮小"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(6, 25)
        '
        'ToolBarBroaderX
        '
        Me.ToolBarBroaderX.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarBroaderX.Image = CType(resources.GetObject("ToolBarBroaderX.Image"), System.Drawing.Image)
        Me.ToolBarBroaderX.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarBroaderX.Name = "ToolBarBroaderX"
        Me.ToolBarBroaderX.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarBroaderX.Text = "ToolStripButton7"
        Me.ToolBarBroaderX.ToolTipText = "x軸方向拡大"
        '
        'ToolBarNarrowerX
        '
        Me.ToolBarNarrowerX.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarNarrowerX.Image = CType(resources.GetObject("ToolBarNarrowerX.Image"), System.Drawing.Image)
        Me.ToolBarNarrowerX.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarNarrowerX.Name = "ToolBarNarrowerX"
        Me.ToolBarNarrowerX.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarNarrowerX.Text = "ToolStripButton8"
        Me.ToolBarNarrowerX.ToolTipText = "x軸方向縮小"
        '
        'ToolBarBroaderY
        '
        Me.ToolBarBroaderY.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarBroaderY.Image = CType(resources.GetObject("ToolBarBroaderY.Image"), System.Drawing.Image)
        Me.ToolBarBroaderY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarBroaderY.Name = "ToolBarBroaderY"
        Me.ToolBarBroaderY.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarBroaderY.Text = "ToolStripButton9"
        Me.ToolBarBroaderY.ToolTipText = "y軸方向拡大"
        '
        'ToolBarNarrowerY
        '
        Me.ToolBarNarrowerY.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarNarrowerY.Image = CType(resources.GetObject("ToolBarNarrowerY.Image"), System.Drawing.Image)
        Me.ToolBarNarrowerY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarNarrowerY.Name = "ToolBarNarrowerY"
        Me.ToolBarNarrowerY.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarNarrowerY.Text = "ToolStripButton10"
        Me.ToolBarNarrowerY.ToolTipText = "y軸方向縮小"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(6, 25)
        '
        'ToolBarWidely
        '
        Me.ToolBarWidely.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarWidely.Image = CType(resources.GetObject("ToolBarWidely.Image"), System.Drawing.Image)
        Me.ToolBarWidely.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarWidely.Name = "ToolBarWidely"
        Me.ToolBarWidely.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarWidely.Text = "ToolStripButton11"
        Me.ToolBarWidely.ToolTipText = "大きく移動"
        '
        'ToolBarNotWidely
        '
        Me.ToolBarNotWidely.Checked = True
        Me.ToolBarNotWidely.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarNotWidely.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarNotWidely.Image = CType(resources.GetObject("ToolBarNotWidely.Image"), System.Drawing.Image)
        Me.ToolBarNotWidely.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarNotWidely.Name = "ToolBarNotWidely"
        Me.ToolBarNotWidely.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarNotWidely.Text = "ToolStripButton12"
        Me.ToolBarNotWidely.ToolTipText = "小さく移動"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(6, 25)
        '
        'ToolBarXY
        '
        Me.ToolBarXY.Checked = True
        Me.ToolBarXY.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarXY.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarXY.Image = CType(resources.GetObject("ToolBarXY.Image"), System.Drawing.Image)
        Me.ToolBarXY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarXY.Name = "ToolBarXY"
        Me.ToolBarXY.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarXY.Text = "ToolStripButton13"
        Me.ToolBarXY.ToolTipText = "対数なしグラフ"
        '
        'ToolBarLogY
        '
        Me.ToolBarLogY.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarLogY.Image = CType(resources.GetObject("ToolBarLogY.Image"), System.Drawing.Image)
        Me.ToolBarLogY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarLogY.Name = "ToolBarLogY"
        Me.ToolBarLogY.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarLogY.Text = "ToolStripButton14"
        Me.ToolBarLogY.ToolTipText = "y軸方向対数グラフ"
        '
        'ToolBarLogX
        '
        Me.ToolBarLogX.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarLogX.Image = CType(resources.GetObject("ToolBarLogX.Image"), System.Drawing.Image)
        Me.ToolBarLogX.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarLogX.Name = "ToolBarLogX"
        Me.ToolBarLogX.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarLogX.Text = "ToolStripButton15"
        Me.ToolBarLogX.ToolTipText = "x軸方向対数グラフ"
        '
        'ToolBarLogXY
        '
        Me.ToolBarLogXY.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarLogXY.Image = CType(resources.GetObject("ToolBarLogXY.Image"), System.Drawing.Image)
        Me.ToolBarLogXY.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarLogXY.Name = "ToolBarLogXY"
        Me.ToolBarLogXY.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarLogXY.Text = "ToolStripButton16"
        Me.ToolBarLogXY.ToolTipText = "xy軸方向対数グラフ"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(6, 25)
        '
        'ToolBarOption
        '
        Me.ToolBarOption.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarOption.Image = CType(resources.GetObject("ToolBarOption.Image"), System.Drawing.Image)
        Me.ToolBarOption.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarOption.Name = "ToolBarOption"
        Me.ToolBarOption.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarOption.Text = "ToolStripButton17"
        Me.ToolBarOption.ToolTipText = "オプション"
        '
        'ToolBarAB
        '
        Me.ToolBarAB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarAB.Image = CType(resources.GetObject("ToolBarAB.Image"), System.Drawing.Image)
        Me.ToolBarAB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarAB.Name = "ToolBarAB"
        Me.ToolBarAB.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarAB.Text = "ToolStripButton18"
        Me.ToolBarAB.ToolTipText = "パラメーターを利用"
        '
        'ToolBarTransparent
        '
        Me.ToolBarTransparent.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBarTransparent.Image = CType(resources.GetObject("ToolBarTransparent.Image"), System.Drawing.Image)
        Me.ToolBarTransparent.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBarTransparent.Name = "ToolBarTransparent"
        Me.ToolBarTransparent.Size = New System.Drawing.Size(23, 22)
        Me.ToolBarTransparent.Text = "ToolStripButton19"
        Me.ToolBarTransparent.ToolTipText = "半透明"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 50
        '
        'GraphAnalyzer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(834, 520)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(642, 404)
        Me.Name = "GraphAnalyzer"
        Me.Text = "Form1"
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.PerformLayout()
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        CType(Me.StatusBarPanelGraphSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelCursor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelFormulaXY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelFormulaParaX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelFormulaParaY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelFormulaPolar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
