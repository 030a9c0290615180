' Holds the designer-side state of a Windows Forms form: its control fields, disposal of the
' designer's component container, and per-formula data. Four separate FofX instances keep the x,y
' formula, the two parametric halves and the polar formula apart. Each of the three formula kinds
' has a base colour and an Add colour, and myColorNegativeAdd is an extra Add colour with no base
' partner.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GraphAnalyzer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, since the fields start as
    ''' Nothing until it assigns them.
    ''' </summary>
    Public Sub New()
        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call (disposing True), and
        ' components may be Nothing when no designer component needs the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base disposal runs on every path, including when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind through Handles clauses, and assigning a new control to one of
    ''' these fields moves those handlers to it.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DrawGraph1 As MathematicsAnalyzerRoot.DrawGraph
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanelGraphSize As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelCursor As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelFormulaXY As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelFormulaParaX As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelFormulaParaY As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelFormulaPolar As System.Windows.Forms.StatusBarPanel
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MnuOptionAB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator

#Region "プロパティ"
    Private myFofXProperty As FofX.StructurePropertyAll
    Private mySolverProperty As Solver.StructurePropertyAll

    '-----------------------------------------------対象の関数
    Dim myFormulaXY As New FofX    'x,y=fun
    ''' <summary>
    ''' The parametric curve needs two formula objects because x and y are each evaluated from t
    ''' separately.
    ''' </summary>
    Dim myFormulaParaX As New FofX 'Paraのときのx=g(t)
    Dim myFormulaParaY As New FofX 'Paraのときのy=f(t)
    Dim myFormulaPolar As New FofX 'RAD=fun(θ)

    '-----------------------------------------------------------色
    Dim myColorXY As System.Drawing.Color = System.Drawing.Color.Blue
    ''' <summary>
    ''' Every Add colour defaults to red against a blue base, so the two drawings differ by default.
    ''' </summary>
    Dim myColorXYAdd As System.Drawing.Color = System.Drawing.Color.Red
    Dim myColorPara As System.Drawing.Color = System.Drawing.Color.Blue
    Dim myColorParaAdd As System.Drawing.Color = System.Drawing.Color.Red
    Dim myColorPolar As System.Drawing.Color = System.Drawing.Color.Blue
    Dim myColorPolarAdd As System.Drawing.Color = System.Drawing.Color.Red
    Dim myColorNegativeAdd As System.Drawing.Color = System.Drawing.Color.Red

    ''' <summary>
    ''' Starts True, so the redraw flag is set before any code changes it.
    ''' </summary>
    Dim myReDraw As Boolean = True

#End Region

End Class
