<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOption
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBoxTrigonometric = New System.Windows.Forms.GroupBox()
        Me.RadioButtonRad = New System.Windows.Forms.RadioButton()
        Me.RadioButtonDeg = New System.Windows.Forms.RadioButton()
        Me.GroupBoxSolver = New System.Windows.Forms.GroupBox()
        Me.LabelSolveMax = New System.Windows.Forms.Label()
        Me.TextBoxSolveMax = New System.Windows.Forms.TextBox()
        Me.LabelSolveEpsilon = New System.Windows.Forms.Label()
        Me.TextBoxSolveEpsilon = New System.Windows.Forms.TextBox()
        Me.LabelSolveEqualZero = New System.Windows.Forms.Label()
        Me.TextBoxSolveEqualZero = New System.Windows.Forms.TextBox()
        Me.LabelRootStep = New System.Windows.Forms.Label()
        Me.TextBoxRootStep = New System.Windows.Forms.TextBox()
        Me.LabelRootReach = New System.Windows.Forms.Label()
        Me.TextBoxRootReach = New System.Windows.Forms.TextBox()
        Me.LabelIntegralMax = New System.Windows.Forms.Label()
        Me.TextBoxIntegralMax = New System.Windows.Forms.TextBox()
        Me.GroupBoxDomain = New System.Windows.Forms.GroupBox()
        Me.LabelDomainMin = New System.Windows.Forms.Label()
        Me.LabelDomainMax = New System.Windows.Forms.Label()
        Me.LabelDomainStep = New System.Windows.Forms.Label()
        Me.LabelDomainX = New System.Windows.Forms.Label()
        Me.TextBoxXMin = New System.Windows.Forms.TextBox()
        Me.TextBoxXMax = New System.Windows.Forms.TextBox()
        Me.TextBoxXStep = New System.Windows.Forms.TextBox()
        Me.LabelDomainY = New System.Windows.Forms.Label()
        Me.TextBoxYMin = New System.Windows.Forms.TextBox()
        Me.TextBoxYMax = New System.Windows.Forms.TextBox()
        Me.TextBoxYStep = New System.Windows.Forms.TextBox()
        Me.LabelDomainT = New System.Windows.Forms.Label()
        Me.TextBoxTMin = New System.Windows.Forms.TextBox()
        Me.TextBoxTMax = New System.Windows.Forms.TextBox()
        Me.TextBoxTStep = New System.Windows.Forms.TextBox()
        Me.LabelDivideMax = New System.Windows.Forms.Label()
        Me.TextBoxDivideMax = New System.Windows.Forms.TextBox()
        Me.LabelGraphSize = New System.Windows.Forms.Label()
        Me.CheckBoxAB = New System.Windows.Forms.CheckBox()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.GroupBoxTrigonometric.SuspendLayout()
        Me.GroupBoxSolver.SuspendLayout()
        Me.GroupBoxDomain.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxTrigonometric
        '
        Me.GroupBoxTrigonometric.Controls.Add(Me.RadioButtonRad)
        Me.GroupBoxTrigonometric.Controls.Add(Me.RadioButtonDeg)
        Me.GroupBoxTrigonometric.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxTrigonometric.Name = "GroupBoxTrigonometric"
        Me.GroupBoxTrigonometric.Size = New System.Drawing.Size(220, 48)
        Me.GroupBoxTrigonometric.TabIndex = 0
        Me.GroupBoxTrigonometric.Text = "三角関数の単位"
        '
        'RadioButtonRad
        '
        Me.RadioButtonRad.Location = New System.Drawing.Point(12, 20)
        Me.RadioButtonRad.Name = "RadioButtonRad"
        Me.RadioButtonRad.Size = New System.Drawing.Size(90, 20)
        Me.RadioButtonRad.TabIndex = 1
        Me.RadioButtonRad.Text = "ラジアン"
        '
        'RadioButtonDeg
        '
        Me.RadioButtonDeg.Location = New System.Drawing.Point(112, 20)
        Me.RadioButtonDeg.Name = "RadioButtonDeg"
        Me.RadioButtonDeg.Size = New System.Drawing.Size(90, 20)
        Me.RadioButtonDeg.TabIndex = 2
        Me.RadioButtonDeg.Text = "度"
        '
        'GroupBoxSolver
        '
        Me.GroupBoxSolver.Controls.Add(Me.LabelSolveMax)
        Me.GroupBoxSolver.Controls.Add(Me.TextBoxSolveMax)
        Me.GroupBoxSolver.Controls.Add(Me.LabelSolveEpsilon)
        Me.GroupBoxSolver.Controls.Add(Me.TextBoxSolveEpsilon)
        Me.GroupBoxSolver.Controls.Add(Me.LabelSolveEqualZero)
        Me.GroupBoxSolver.Controls.Add(Me.TextBoxSolveEqualZero)
        Me.GroupBoxSolver.Controls.Add(Me.LabelRootStep)
        Me.GroupBoxSolver.Controls.Add(Me.TextBoxRootStep)
        Me.GroupBoxSolver.Controls.Add(Me.LabelRootReach)
        Me.GroupBoxSolver.Controls.Add(Me.TextBoxRootReach)
        Me.GroupBoxSolver.Controls.Add(Me.LabelIntegralMax)
        Me.GroupBoxSolver.Controls.Add(Me.TextBoxIntegralMax)
        Me.GroupBoxSolver.Location = New System.Drawing.Point(12, 66)
        Me.GroupBoxSolver.Name = "GroupBoxSolver"
        Me.GroupBoxSolver.Size = New System.Drawing.Size(220, 196)
        Me.GroupBoxSolver.TabIndex = 3
        Me.GroupBoxSolver.Text = "解析"
        '
        'LabelSolveMax
        '
        Me.LabelSolveMax.Location = New System.Drawing.Point(8, 22)
        Me.LabelSolveMax.Name = "LabelSolveMax"
        Me.LabelSolveMax.Size = New System.Drawing.Size(110, 20)
        Me.LabelSolveMax.TabIndex = 4
        Me.LabelSolveMax.Text = "Solve の最大回数"
        '
        'TextBoxSolveMax
        '
        Me.TextBoxSolveMax.Location = New System.Drawing.Point(120, 20)
        Me.TextBoxSolveMax.Name = "TextBoxSolveMax"
        Me.TextBoxSolveMax.Size = New System.Drawing.Size(90, 19)
        Me.TextBoxSolveMax.TabIndex = 5
        '
        'LabelSolveEpsilon
        '
        Me.LabelSolveEpsilon.Location = New System.Drawing.Point(8, 50)
        Me.LabelSolveEpsilon.Name = "LabelSolveEpsilon"
        Me.LabelSolveEpsilon.Size = New System.Drawing.Size(110, 20)
        Me.LabelSolveEpsilon.TabIndex = 6
        Me.LabelSolveEpsilon.Text = "Solve の収束精度"
        '
        'TextBoxSolveEpsilon
        '
        Me.TextBoxSolveEpsilon.Location = New System.Drawing.Point(120, 48)
        Me.TextBoxSolveEpsilon.Name = "TextBoxSolveEpsilon"
        Me.TextBoxSolveEpsilon.Size = New System.Drawing.Size(90, 19)
        Me.TextBoxSolveEpsilon.TabIndex = 7
        '
        'LabelSolveEqualZero
        '
        Me.LabelSolveEqualZero.Location = New System.Drawing.Point(8, 78)
        Me.LabelSolveEqualZero.Name = "LabelSolveEqualZero"
        Me.LabelSolveEqualZero.Size = New System.Drawing.Size(110, 20)
        Me.LabelSolveEqualZero.TabIndex = 8
        Me.LabelSolveEqualZero.Text = "0 とみなす値"
        '
        'TextBoxSolveEqualZero
        '
        Me.TextBoxSolveEqualZero.Location = New System.Drawing.Point(120, 76)
        Me.TextBoxSolveEqualZero.Name = "TextBoxSolveEqualZero"
        Me.TextBoxSolveEqualZero.Size = New System.Drawing.Size(90, 19)
        Me.TextBoxSolveEqualZero.TabIndex = 9
        '
        'LabelRootStep
        '
        Me.LabelRootStep.Location = New System.Drawing.Point(8, 106)
        Me.LabelRootStep.Name = "LabelRootStep"
        Me.LabelRootStep.Size = New System.Drawing.Size(110, 20)
        Me.LabelRootStep.TabIndex = 10
        Me.LabelRootStep.Text = "解の探索の刻み"
        '
        'TextBoxRootStep
        '
        Me.TextBoxRootStep.Location = New System.Drawing.Point(120, 104)
        Me.TextBoxRootStep.Name = "TextBoxRootStep"
        Me.TextBoxRootStep.Size = New System.Drawing.Size(90, 19)
        Me.TextBoxRootStep.TabIndex = 11
        '
        'LabelRootReach
        '
        Me.LabelRootReach.Location = New System.Drawing.Point(8, 134)
        Me.LabelRootReach.Name = "LabelRootReach"
        Me.LabelRootReach.Size = New System.Drawing.Size(110, 20)
        Me.LabelRootReach.TabIndex = 12
        Me.LabelRootReach.Text = "接近の判定値"
        '
        'TextBoxRootReach
        '
        Me.TextBoxRootReach.Location = New System.Drawing.Point(120, 132)
        Me.TextBoxRootReach.Name = "TextBoxRootReach"
        Me.TextBoxRootReach.Size = New System.Drawing.Size(90, 19)
        Me.TextBoxRootReach.TabIndex = 13
        '
        'LabelIntegralMax
        '
        Me.LabelIntegralMax.Location = New System.Drawing.Point(8, 162)
        Me.LabelIntegralMax.Name = "LabelIntegralMax"
        Me.LabelIntegralMax.Size = New System.Drawing.Size(110, 20)
        Me.LabelIntegralMax.TabIndex = 14
        Me.LabelIntegralMax.Text = "積分の分割数"
        '
        'TextBoxIntegralMax
        '
        Me.TextBoxIntegralMax.Location = New System.Drawing.Point(120, 160)
        Me.TextBoxIntegralMax.Name = "TextBoxIntegralMax"
        Me.TextBoxIntegralMax.Size = New System.Drawing.Size(90, 19)
        Me.TextBoxIntegralMax.TabIndex = 15
        '
        'GroupBoxDomain
        '
        Me.GroupBoxDomain.Controls.Add(Me.LabelDomainMin)
        Me.GroupBoxDomain.Controls.Add(Me.LabelDomainMax)
        Me.GroupBoxDomain.Controls.Add(Me.LabelDomainStep)
        Me.GroupBoxDomain.Controls.Add(Me.LabelDomainX)
        Me.GroupBoxDomain.Controls.Add(Me.TextBoxXMin)
        Me.GroupBoxDomain.Controls.Add(Me.TextBoxXMax)
        Me.GroupBoxDomain.Controls.Add(Me.TextBoxXStep)
        Me.GroupBoxDomain.Controls.Add(Me.LabelDomainY)
        Me.GroupBoxDomain.Controls.Add(Me.TextBoxYMin)
        Me.GroupBoxDomain.Controls.Add(Me.TextBoxYMax)
        Me.GroupBoxDomain.Controls.Add(Me.TextBoxYStep)
        Me.GroupBoxDomain.Controls.Add(Me.LabelDomainT)
        Me.GroupBoxDomain.Controls.Add(Me.TextBoxTMin)
        Me.GroupBoxDomain.Controls.Add(Me.TextBoxTMax)
        Me.GroupBoxDomain.Controls.Add(Me.TextBoxTStep)
        Me.GroupBoxDomain.Controls.Add(Me.LabelDivideMax)
        Me.GroupBoxDomain.Controls.Add(Me.TextBoxDivideMax)
        Me.GroupBoxDomain.Controls.Add(Me.LabelGraphSize)
        Me.GroupBoxDomain.Location = New System.Drawing.Point(244, 12)
        Me.GroupBoxDomain.Name = "GroupBoxDomain"
        Me.GroupBoxDomain.Size = New System.Drawing.Size(300, 196)
        Me.GroupBoxDomain.TabIndex = 16
        Me.GroupBoxDomain.Text = "定義域"
        '
        'LabelDomainMin
        '
        Me.LabelDomainMin.Location = New System.Drawing.Point(40, 18)
        Me.LabelDomainMin.Name = "LabelDomainMin"
        Me.LabelDomainMin.Size = New System.Drawing.Size(80, 16)
        Me.LabelDomainMin.TabIndex = 17
        Me.LabelDomainMin.Text = "最小"
        '
        'LabelDomainMax
        '
        Me.LabelDomainMax.Location = New System.Drawing.Point(126, 18)
        Me.LabelDomainMax.Name = "LabelDomainMax"
        Me.LabelDomainMax.Size = New System.Drawing.Size(80, 16)
        Me.LabelDomainMax.TabIndex = 18
        Me.LabelDomainMax.Text = "最大"
        '
        'LabelDomainStep
        '
        Me.LabelDomainStep.Location = New System.Drawing.Point(212, 18)
        Me.LabelDomainStep.Name = "LabelDomainStep"
        Me.LabelDomainStep.Size = New System.Drawing.Size(80, 16)
        Me.LabelDomainStep.TabIndex = 19
        Me.LabelDomainStep.Text = "間隔"
        '
        'LabelDomainX
        '
        Me.LabelDomainX.Location = New System.Drawing.Point(12, 40)
        Me.LabelDomainX.Name = "LabelDomainX"
        Me.LabelDomainX.Size = New System.Drawing.Size(24, 20)
        Me.LabelDomainX.TabIndex = 20
        Me.LabelDomainX.Text = "x"
        '
        'TextBoxXMin
        '
        Me.TextBoxXMin.Location = New System.Drawing.Point(40, 38)
        Me.TextBoxXMin.Name = "TextBoxXMin"
        Me.TextBoxXMin.Size = New System.Drawing.Size(80, 19)
        Me.TextBoxXMin.TabIndex = 21
        '
        'TextBoxXMax
        '
        Me.TextBoxXMax.Location = New System.Drawing.Point(126, 38)
        Me.TextBoxXMax.Name = "TextBoxXMax"
        Me.TextBoxXMax.Size = New System.Drawing.Size(80, 19)
        Me.TextBoxXMax.TabIndex = 22
        '
        'TextBoxXStep
        '
        Me.TextBoxXStep.Location = New System.Drawing.Point(212, 38)
        Me.TextBoxXStep.Name = "TextBoxXStep"
        Me.TextBoxXStep.Size = New System.Drawing.Size(80, 19)
        Me.TextBoxXStep.TabIndex = 23
        '
        'LabelDomainY
        '
        Me.LabelDomainY.Location = New System.Drawing.Point(12, 68)
        Me.LabelDomainY.Name = "LabelDomainY"
        Me.LabelDomainY.Size = New System.Drawing.Size(24, 20)
        Me.LabelDomainY.TabIndex = 24
        Me.LabelDomainY.Text = "y"
        '
        'TextBoxYMin
        '
        Me.TextBoxYMin.Location = New System.Drawing.Point(40, 66)
        Me.TextBoxYMin.Name = "TextBoxYMin"
        Me.TextBoxYMin.Size = New System.Drawing.Size(80, 19)
        Me.TextBoxYMin.TabIndex = 25
        '
        'TextBoxYMax
        '
        Me.TextBoxYMax.Location = New System.Drawing.Point(126, 66)
        Me.TextBoxYMax.Name = "TextBoxYMax"
        Me.TextBoxYMax.Size = New System.Drawing.Size(80, 19)
        Me.TextBoxYMax.TabIndex = 26
        '
        'TextBoxYStep
        '
        Me.TextBoxYStep.Location = New System.Drawing.Point(212, 66)
        Me.TextBoxYStep.Name = "TextBoxYStep"
        Me.TextBoxYStep.Size = New System.Drawing.Size(80, 19)
        Me.TextBoxYStep.TabIndex = 27
        '
        'LabelDomainT
        '
        Me.LabelDomainT.Location = New System.Drawing.Point(12, 96)
        Me.LabelDomainT.Name = "LabelDomainT"
        Me.LabelDomainT.Size = New System.Drawing.Size(24, 20)
        Me.LabelDomainT.TabIndex = 28
        Me.LabelDomainT.Text = "t"
        '
        'TextBoxTMin
        '
        Me.TextBoxTMin.Location = New System.Drawing.Point(40, 94)
        Me.TextBoxTMin.Name = "TextBoxTMin"
        Me.TextBoxTMin.Size = New System.Drawing.Size(80, 19)
        Me.TextBoxTMin.TabIndex = 29
        '
        'TextBoxTMax
        '
        Me.TextBoxTMax.Location = New System.Drawing.Point(126, 94)
        Me.TextBoxTMax.Name = "TextBoxTMax"
        Me.TextBoxTMax.Size = New System.Drawing.Size(80, 19)
        Me.TextBoxTMax.TabIndex = 30
        '
        'TextBoxTStep
        '
        Me.TextBoxTStep.Location = New System.Drawing.Point(212, 94)
        Me.TextBoxTStep.Name = "TextBoxTStep"
        Me.TextBoxTStep.Size = New System.Drawing.Size(80, 19)
        Me.TextBoxTStep.TabIndex = 31
        '
        'LabelDivideMax
        '
        Me.LabelDivideMax.Location = New System.Drawing.Point(12, 130)
        Me.LabelDivideMax.Name = "LabelDivideMax"
        Me.LabelDivideMax.Size = New System.Drawing.Size(60, 20)
        Me.LabelDivideMax.TabIndex = 32
        Me.LabelDivideMax.Text = "分割数"
        '
        'TextBoxDivideMax
        '
        Me.TextBoxDivideMax.Location = New System.Drawing.Point(126, 128)
        Me.TextBoxDivideMax.Name = "TextBoxDivideMax"
        Me.TextBoxDivideMax.Size = New System.Drawing.Size(80, 19)
        Me.TextBoxDivideMax.TabIndex = 33
        '
        'LabelGraphSize
        '
        Me.LabelGraphSize.Location = New System.Drawing.Point(12, 160)
        Me.LabelGraphSize.Name = "LabelGraphSize"
        Me.LabelGraphSize.Size = New System.Drawing.Size(280, 20)
        Me.LabelGraphSize.TabIndex = 34
        Me.LabelGraphSize.Text = ""
        '
        'CheckBoxAB
        '
        Me.CheckBoxAB.Location = New System.Drawing.Point(244, 216)
        Me.CheckBoxAB.Name = "CheckBoxAB"
        Me.CheckBoxAB.Size = New System.Drawing.Size(200, 20)
        Me.CheckBoxAB.TabIndex = 35
        Me.CheckBoxAB.Text = "変数「a b」を使用する"
        '
        'ButtonOK
        '
        Me.ButtonOK.Location = New System.Drawing.Point(388, 236)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 25)
        Me.ButtonOK.TabIndex = 36
        Me.ButtonOK.Text = "OK"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(469, 236)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 25)
        Me.ButtonCancel.TabIndex = 37
        Me.ButtonCancel.Text = "キャンセル"
        '
        'FormOption
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(556, 272)
        Me.Controls.Add(Me.GroupBoxTrigonometric)
        Me.Controls.Add(Me.GroupBoxSolver)
        Me.Controls.Add(Me.GroupBoxDomain)
        Me.Controls.Add(Me.CheckBoxAB)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.ButtonCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormOption"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "オプション"
        Me.GroupBoxTrigonometric.ResumeLayout(False)
        Me.GroupBoxTrigonometric.PerformLayout()
        Me.GroupBoxSolver.ResumeLayout(False)
        Me.GroupBoxSolver.PerformLayout()
        Me.GroupBoxDomain.ResumeLayout(False)
        Me.GroupBoxDomain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBoxTrigonometric As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonRad As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonDeg As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxSolver As System.Windows.Forms.GroupBox
    Friend WithEvents LabelSolveMax As System.Windows.Forms.Label
    Friend WithEvents TextBoxSolveMax As System.Windows.Forms.TextBox
    Friend WithEvents LabelSolveEpsilon As System.Windows.Forms.Label
    Friend WithEvents TextBoxSolveEpsilon As System.Windows.Forms.TextBox
    Friend WithEvents LabelSolveEqualZero As System.Windows.Forms.Label
    Friend WithEvents TextBoxSolveEqualZero As System.Windows.Forms.TextBox
    Friend WithEvents LabelRootStep As System.Windows.Forms.Label
    Friend WithEvents TextBoxRootStep As System.Windows.Forms.TextBox
    Friend WithEvents LabelRootReach As System.Windows.Forms.Label
    Friend WithEvents TextBoxRootReach As System.Windows.Forms.TextBox
    Friend WithEvents LabelIntegralMax As System.Windows.Forms.Label
    Friend WithEvents TextBoxIntegralMax As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxDomain As System.Windows.Forms.GroupBox
    Friend WithEvents LabelDomainMin As System.Windows.Forms.Label
    Friend WithEvents LabelDomainMax As System.Windows.Forms.Label
    Friend WithEvents LabelDomainStep As System.Windows.Forms.Label
    Friend WithEvents LabelDomainX As System.Windows.Forms.Label
    Friend WithEvents TextBoxXMin As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxXMax As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxXStep As System.Windows.Forms.TextBox
    Friend WithEvents LabelDomainY As System.Windows.Forms.Label
    Friend WithEvents TextBoxYMin As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxYMax As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxYStep As System.Windows.Forms.TextBox
    Friend WithEvents LabelDomainT As System.Windows.Forms.Label
    Friend WithEvents TextBoxTMin As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTMax As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTStep As System.Windows.Forms.TextBox
    Friend WithEvents LabelDivideMax As System.Windows.Forms.Label
    Friend WithEvents TextBoxDivideMax As System.Windows.Forms.TextBox
    Friend WithEvents LabelGraphSize As System.Windows.Forms.Label
    Friend WithEvents CheckBoxAB As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
End Class
