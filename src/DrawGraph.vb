''' <summary>
''' Plots graphs onto a bitmap held in PictureBox1: explicit curves y = f(x), parametric and polar
''' curves, the boundary f(x, y) = 0 of a two-variable function, and simple lines, circles and text.
''' Each DrawX method clears through GraphClear and then calls its DrawXAdd partner. String
''' overloads parse the text into a FofX and pass it to the FofX overload, which samples the
''' function DivideMax times and draws through the shared Graphics g. XPixel and YPixel map graph
''' values to pixels from the shared ScaleMode and Domain, so these must match the grid currently
''' shown. GraphClear must run before any drawing, because it creates both the bitmap and g. Errors
''' go through ThrowExceptionBoolean, which throws only when IsThrowException is True.
''' </summary>
Public Class DrawGraph
    '=========================================================
    '　クラスレベル変数定義
    Private g As Graphics     'グラフィックスオブジェクト
    ''' <summary>
    ''' Chooses a linear or base-10 logarithmic mapping for each axis. XPixel, YPixel, their
    ''' inverses, GraphClear and the sampling loops all read it. Changing it neither touches Domain
    ''' nor redraws, so call GraphClear before new drawing if it must line up with the grid.
    ''' </summary>
    Private myScaleMode As EnumScaleMode = EnumScaleMode.XY
    ''' <summary>
    ''' Visible window and grid spacing. Every field is zero until the Load handler fills it with
    ''' the XY preset.
    ''' </summary>
    Private myDomain As StructureDomain
    ''' <summary>
    ''' Font of the grid labels that GraphClear writes.
    ''' </summary>
    Private myFont As New Font("Times New Roman", 10, FontStyle.Regular)
    ''' <summary>
    ''' Last mouse position over PictureBox1 in pixels. The MouseMove handler updates it, and Point,
    ''' PointX, PointY, X and Y read it.
    ''' </summary>
    Private myPointX As Integer
    Private myPointY As Integer
    ''' <summary>
    ''' When True, ThrowExceptionBoolean throws a DrawGraphException. When False it only returns
    ''' False: setters then keep their old value, and string draw overloads draw nothing for a
    ''' formula that fails to parse.
    ''' </summary>
    Private myIsThrowException As Boolean = True
    ''' <summary>
    ''' Number of sampling intervals per curve; the DivideMax setter enforces at least 10. With the
    ''' default domain of -8 to 8, each x step is 16 / 2000 = 0.008.
    ''' </summary>
    Private myDivideMax As Integer = 2000
    ''' <summary>
    ''' Gate for DrawLines, which draws nothing while this is False.
    ''' </summary>
    Private myIsDrawLines As Boolean = False
    ''' <summary>
    ''' When True, the next DrawLines call only stores its point as the start of a polyline. Any
    ''' assignment to IsDrawLines sets it back to True.
    ''' </summary>
    Private myIsFirstDrawLines As Boolean = True
    ''' <summary>
    ''' Previous point of the DrawLines polyline, in graph coordinates.
    ''' </summary>
    Private myBeforeX As Double
    Private myBeforeY As Double
    ''' <summary>
    ''' Passed to each FofX that the string overloads build. The property refuses None.
    ''' </summary>
    Private myFunctionMode As FofX.EnumFunctionMode = FofX.EnumFunctionMode.Multi
    ''' <summary>
    ''' Text placed in front of the variable list ("x", "t" or "xy") in the fifth argument of
    ''' FofX.SetProperty, for formulas parsed from strings.
    ''' </summary>
    Private myFunctionUsing As String = ""
    ''' <summary>
    ''' Background fill applied by GraphClear. A change shows only after the next clear.
    ''' </summary>
    Private myColorBack As Color = Color.Lavender
    ''' <summary>
    ''' Grid line colour used by GraphClear. A new pen is created for each grid line.
    ''' </summary>
    Private myColorScaleLine As Color = Color.Gainsboro
    '=========================================================
    '　コントロール追加用コード
    Public Sub New()
        InitializeComponent()
    End Sub
    '　ポイント
    Public ReadOnly Property Point() As Drawing.Point
        Get
            Return New Point(Me.myPointX, Me.myPointY)
        End Get
    End Property
    '　PointXY
    Public ReadOnly Property PointX() As Integer
        Get
            Return myPointX
        End Get
    End Property
    Public ReadOnly Property PointY() As Integer
        Get
            Return myPointY
        End Get
    End Property
    ''' <summary>
    ''' The mouse position converted back to a graph x through the current ScaleMode and Domain. Its
    ''' meaning therefore shifts when either of them changes.
    ''' </summary>
    Public ReadOnly Property X() As Double
        Get
            Return XPixelInverse(myPointX)
        End Get
    End Property
    ''' <summary>
    ''' The mouse position converted back to a graph y. Rows grow downward, so row 0 gives YMax.
    ''' </summary>
    Public ReadOnly Property Y() As Double
        Get
            Return YPixelInverse(myPointY)
        End Get
    End Property
    '　背景色
    Public Property ColorBack() As Color
        Get
            Return myColorBack
        End Get
        Set(ByVal Value As Color)
            myColorBack = Value
        End Set
    End Property
    '　補助線色
    Public Property ColorScaleLine() As Color
        Get
            Return myColorScaleLine
        End Get
        Set(ByVal Value As Color)
            myColorScaleLine = Value
        End Set
    End Property
    ''' <summary>
    ''' Which axes use a base-10 log scale. LogX makes only x logarithmic and LogY only y.
    ''' </summary>
    Public Enum EnumScaleMode As Integer
        XY = 0
        LogX
        LogY
        LogXY
    End Enum
    '　目盛り
    Public Property ScaleMode() As EnumScaleMode
        Get
            Return myScaleMode
        End Get
        Set(ByVal Value As EnumScaleMode)
            myScaleMode = Value
        End Set
    End Property
    '　エラー発生時に例外を発生するか否か
    Public Property IsThrowException() As Boolean
        Get
            Return myIsThrowException
        End Get
        Set(ByVal Value As Boolean)
            myIsThrowException = Value
        End Set
    End Property
    '　分割数
    Public Property DivideMax() As Integer
        Get
            Return myDivideMax
        End Get
        Set(ByVal Value As Integer)
            ' Values below 10 are rejected with error 31. With exceptions off, the previous count
            ' stays.
            If Value >= 10 Then
                myDivideMax = Value
            Else
                ThrowExceptionBoolean(31)
            End If
        End Set
    End Property
    '　ドメイン
    Public Structure StructureDomain
        ''' <summary>
        ''' Min and Max bound the visible window for x and y, and the parameter range of t for
        ''' DrawPara and DrawPolar. XStep and YStep space the grid lines on linear axes.
        ''' </summary>
        Dim XMin As Double
        Dim XMax As Double
        Dim XStep As Double
        Dim YMin As Double
        Dim YMax As Double
        Dim YStep As Double
        Dim TMin As Double
        Dim TMax As Double
        Dim TStep As Double
        ''' <summary>
        ''' Linear preset: a 16 by 12 window centred on the origin, with t running one full turn. On
        ''' a 400 by 300 control both axes get 25 pixels per unit.
        ''' </summary>
        Public Sub InitializeXY()
            XMin = -8
            XMax = 8
            XStep = 1
            YMin = -6
            YMax = 6
            YStep = 1
            TMin = 0
            TMax = 2 * Math.PI
            TStep = 0.001
        End Sub
        ''' <summary>
        ''' Log-y preset. y spans 0.1 to 100, three decades, which keeps YMin positive as
        ''' IsValid(LogY) requires.
        ''' </summary>
        Public Sub InitializeLogY()
            XMin = -8
            XMax = 8
            XStep = 1
            YMin = 0.1
            YMax = 100
            YStep = 1
            TMin = 0
            TMax = 2 * Math.PI
            TStep = 0.001
        End Sub
        ''' <summary>
        ''' Log-x preset. x spans 0.1 to 100, so XMin is positive as IsValid(LogX) requires.
        ''' </summary>
        Public Sub InitializeLogX()
            XMin = 0.1
            XMax = 100
            XStep = 1
            YMin = -6
            YMax = 6
            YStep = 1
            TMin = 0
            TMax = 2 * Math.PI
            TStep = 0.001
        End Sub
        ''' <summary>
        ''' Preset with both axes logarithmic over 0.1 to 100.
        ''' </summary>
        Public Sub InitializeLogXY()
            XMin = 0.1
            XMax = 100
            XStep = 1
            YMin = 0.1
            YMax = 100
            YStep = 1
            TMin = 0
            TMax = 2 * Math.PI
            TStep = 0.001
        End Sub
        ''' <summary>
        ''' Picks the preset that matches the mode, so a domain always starts valid for that mode. A
        ''' value outside the four cases leaves the fields unchanged.
        ''' </summary>
        Public Sub Initialize(ByVal scaleMode As EnumScaleMode)
            Select Case scaleMode
                Case EnumScaleMode.XY : Me.InitializeXY()
                Case EnumScaleMode.LogY : Me.InitializeLogY()
                Case EnumScaleMode.LogX : Me.InitializeLogX()
                Case EnumScaleMode.LogXY : Me.InitializeLogXY()
            End Select
        End Sub
        ''' <summary>
        ''' Adds the log-scale rule to the basic checks: a logarithmic axis needs a strictly
        ''' positive minimum, because Log10 of zero or less has no pixel position. Example: the XY
        ''' preset (XMin = -8, YMin = -6) passes for XY but fails for LogX, LogY and LogXY.
        ''' </summary>
        Public Function IsValid(ByVal scaleMode As EnumScaleMode) As Boolean
            Dim b As Boolean = Me.IsValid
            Select Case scaleMode
                Case EnumScaleMode.XY
                Case EnumScaleMode.LogY : If Me.YMin <= 0 Then b = False
                Case EnumScaleMode.LogX : If Me.XMin <= 0 Then b = False
                Case EnumScaleMode.LogXY
                    If Me.XMin <= 0 Then b = False
                    If Me.YMin <= 0 Then b = False
            End Select
            Return b
        End Function
        ''' <summary>
        ''' Requires each Min to be strictly below its Max and each Step to be strictly positive.
        ''' Equal bounds would leave the pixel scale with a zero range. A zero step would keep the
        ''' grid For loops in GraphClear from ever advancing.
        ''' </summary>
        Public Function IsValid() As Boolean
            Dim b As Boolean = True
            If Me.XMin >= Me.XMax Then b = False
            If Me.YMin >= Me.YMax Then b = False
            If Me.TMin >= Me.TMax Then b = False
            If Me.XStep <= 0 Then b = False
            If Me.YStep <= 0 Then b = False
            If Me.TStep <= 0 Then b = False
            Return b
        End Function

    End Structure
    Public Property Domain() As StructureDomain
        Get
            Return myDomain
        End Get
        Set(ByVal value As StructureDomain)
            ' The new domain is checked against the scale mode in force at that moment. When
            ' changing both, set ScaleMode first. A rejected domain raises error 30, or with
            ' exceptions off it is ignored and the old one stays.
            If value.IsValid(Me.myScaleMode) = True Then
                myDomain = value
            Else
                ThrowExceptionBoolean(30)
            End If
        End Set
    End Property
    '　線を引くか。
    Public Property IsDrawLines() As Boolean
        Get
            Return Me.myIsDrawLines
        End Get
        Set(ByVal Value As Boolean)
            ' Any assignment, even of the same value, restarts the polyline. The next DrawLines
            ' point is therefore not joined to an earlier one.
            Me.myIsDrawLines = Value
            Me.myIsFirstDrawLines = True
        End Set
    End Property
    Public Property FunctionMode() As FofX.EnumFunctionMode
        Get
            Return myFunctionMode
        End Get
        Set(ByVal Value As FofX.EnumFunctionMode)
            ' None is ignored without an error, and the previous mode stays.
            If Value <> FofX.EnumFunctionMode.None Then myFunctionMode = Value
        End Set
    End Property
    '　グラフのプロパティの構造体
    Public Structure StructurePropertyAll
        ''' <summary>
        ''' Snapshot of every setting, so a caller can save and restore them in one assignment
        ''' through PropertyAll.
        ''' </summary>
        Public IsThrowException As Boolean
        Public DivideMax As Integer
        Public ScaleMode As EnumScaleMode
        Public Domain As StructureDomain
        Public FunctionMode As FofX.EnumFunctionMode
        Public FunctionUsing As String
    End Structure
    Public Property PropertyAll() As StructurePropertyAll
        Get
            ' Fills the property's implicit return value field by field. The With block works on
            ' that structure, which the getter returns when it ends.
            With PropertyAll
                .DivideMax = Me.myDivideMax
                .Domain = Me.myDomain
                .FunctionMode = Me.myFunctionMode
                .IsThrowException = Me.myIsThrowException
                .ScaleMode = Me.myScaleMode
                .FunctionUsing = Me.myFunctionUsing
            End With
        End Get
        Set(ByVal value As StructurePropertyAll)
            ' Goes through the public setters so each value is validated. IsThrowException comes
            ' first so the later checks follow the new policy. ScaleMode comes before Domain so
            ' the domain is checked against the incoming mode.
            Me.IsThrowException = value.IsThrowException
            Me.ScaleMode = value.ScaleMode
            Me.Domain = value.Domain
            Me.DivideMax = value.DivideMax
            Me.FunctionMode = value.FunctionMode
            Me.FunctionUsing = value.FunctionUsing
        End Set
    End Property
    '　自動定義「使い方」
    Public Property FunctionUsing() As String
        Get
            Return myFunctionUsing
        End Get
        Set(ByVal value As String)
            myFunctionUsing = value
        End Set
    End Property
    '　イメージプロパティ
    Public ReadOnly Property Image() As Image
        Get
            ' Returns a copy. The caller's image stays usable after later clears and resizes,
            ' which dispose the current bitmap.
            Return CType(PictureBox1.Image.Clone, Image)
        End Get
    End Property
    '===========================================================================
    '
    Public Sub SetProperty(ByVal isThrowException As Boolean, ByVal divideMax As Integer, _
            ByVal scaleMode As EnumScaleMode, ByVal domain As StructureDomain, _
            ByVal functionMode As FofX.EnumFunctionMode, ByVal functionUsing As String)
        ' Same order as the PropertyAll setter: exception policy first, and ScaleMode before
        ' Domain for the same reason.
        Me.IsThrowException = isThrowException
        Me.DivideMax = divideMax
        Me.ScaleMode = scaleMode
        Me.Domain = domain
        Me.FunctionMode = functionMode
        Me.FunctionUsing = functionUsing
    End Sub
    Private Sub DrawGraph_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Resets ScaleMode to XY and Domain to the XY preset, overwriting anything assigned before
        ' the control loaded. It then builds the first bitmap and Graphics.
        Me.myScaleMode = EnumScaleMode.XY
        Me.myDomain.Initialize(Me.myScaleMode)
        Me.GraphClear()
    End Sub
    Private Sub DrawGraph_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' A resize needs a bitmap of the new size, which erases every curve and figure drawn so
        ' far. Callers must draw them again.
        Me.GraphClear()
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' Stored in PictureBox1 pixel coordinates. The X and Y properties convert them to graph
        ' values on demand.
        Me.myPointX = e.X
        Me.myPointY = e.Y
    End Sub
    '==============================================================================
    '　以下は直交座標表示関数
    '=============================================
    '　グラフを描く関数(数式)
    '　関数内では入力できないFofX.EnumFunctionMode.None
    '　オーバーロードでは、FofXを使っており自動定義を設定できいので、自動定義がx以外ならメンバー変数をして上げる。
    Public Overloads Sub DrawXY(ByVal formula As String)
        ' Plain-string entry point. It uses a blue pen and wipes the graph before plotting.
        Me.DrawXY(formula, Pens.Blue)
    End Sub
    Public Overloads Sub DrawXY(ByVal formula As String, ByVal c As Color)
        ' Each colour overload creates a new one-pixel pen for this call.
        Dim p As Pen = New Pen(c, 1)
        Me.DrawXY(formula, p)
    End Sub
    Public Overloads Sub DrawXY(ByVal formula As String, ByVal p As Pen)
        ' Clearing first is the only difference between DrawXY and DrawXYAdd.
        Me.GraphClear()
        Me.DrawXYAdd(formula, p)
    End Sub
    Public Overloads Sub DrawXY(ByVal formula As FofX)
        Me.DrawXY(formula, Pens.Blue)
    End Sub
    Public Overloads Sub DrawXY(ByVal formula As FofX, ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawXY(formula, p)
    End Sub
    Public Overloads Sub DrawXY(ByVal formula As FofX, ByVal p As Pen)
        Me.GraphClear()
        Me.DrawXYAdd(formula, p)
    End Sub
    '　グラフに次のグラフを追加して書く関数(数式)
    Public Overloads Sub DrawXYAdd(ByVal formula As String)
        Me.DrawXYAdd(formula, Pens.Blue)
    End Sub
    Public Overloads Sub DrawXYAdd(ByVal formula As String, ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawXYAdd(formula, p)
    End Sub
    Public Overloads Sub DrawXYAdd(ByVal formula As String, ByVal p As Pen)
        ' Builds a fresh parser bound to the variable x, with radians for trigonometric functions.
        ' A parse failure raises error 1, and nothing is drawn.
        Dim f As New FofX
        f.SetProperty(False, True, FofX.EnumTrigonometricalType.Rad, "x", _
                      myFunctionUsing + "x", myFunctionMode)
        If f.MakeF(formula) = True Then
            Me.DrawXYAdd(f, p)
        Else
            ThrowExceptionBoolean(1)
        End If
    End Sub
    Public Overloads Sub DrawXYAdd(ByVal formula As FofX)
        Me.DrawXYAdd(formula, Pens.Blue)
    End Sub
    Public Overloads Sub DrawXYAdd(ByVal formula As FofX, ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawXYAdd(formula, p)
    End Sub
    ''' <summary>
    ''' Samples f at DivideMax + 1 points across the x range and joins neighbouring points, clipping
    ''' each segment to the y window. On a log y axis, a segment touching zero or below is cut where
    ''' the solver finds the curve meeting YMin or YMax. A NaN point ends a stroke, and a steep
    ''' slope next to it carries the stroke to the window edge.
    ''' </summary>
    Public Overloads Sub DrawXYAdd(ByVal formula As FofX, ByVal p As Pen)
        Dim x0 As Double, y0 As Double, x1 As Double, y1 As Double
        Dim i As Integer
        Dim f As FofX = formula.Clone
        ' Raises error 1 when the cloned formula reports a parse error.
        If f.MakeFErrorOccured = True Then ThrowExceptionBoolean(1)
        Dim b As Boolean = False
        Dim root As Double
        ' Root finder, used only on log y axes, to find where the curve reaches YMin or YMax
        ' within one step.
        Dim equationSolver As New Solver
        equationSolver.SetProperty(False)
        ' Seeds the previous point at XMin. Because the loop starts at i = 0, its first segment
        ' runs from XMin to XMin and draws at most a dot.
        x1 = Me.myDomain.XMin
        y1 = f.CalcF(x1)
        For i = 0 To Me.myDivideMax
            x0 = x1
            y0 = y1
            ' Linear x uses equal steps. Example: -8 to 8 with 2000 intervals gives x1 = -8 +
            ' 0.008 * i.
            If Me.myScaleMode = EnumScaleMode.XY Or Me.myScaleMode = EnumScaleMode.LogY Then
                x1 = Me.myDomain.XMin + (Me.myDomain.XMax - Me.myDomain.XMin) / Me.myDivideMax * i
            Else
                ' Log x uses equal steps in log10, so each x is the previous one times a fixed
                ' ratio. For 0.1 to 100 with 2000 intervals, that ratio is 10^(3 / 2000), about
                ' 1.00346.
                x1 = Math.Pow(10, Math.Log10(Me.myDomain.XMin) + _
                              (Math.Log10(Me.myDomain.XMax) - _
                               Math.Log10(Me.myDomain.XMin)) / Me.myDivideMax * i)
            End If
            y1 = f.CalcF(x1)
            ' Both ends are defined. The code chooses between the log-y crossing logic and
            ' ordinary clipping to YMin..YMax.
            If Double.IsNaN(y1) = False And Double.IsNaN(y0) = False Then
                ' A non-positive value has no place on a log y axis. The segment is drawn only
                ' from its positive end to where the curve crosses a window edge.
                If (Me.myScaleMode = EnumScaleMode.LogY Or Me.myScaleMode = EnumScaleMode.LogXY) _
                        And (y0 <= 0 Or y1 <= 0) Then
                    ' Here y1 is the non-positive end, so y0 is the usable end.
                    If y1 <= 0 Then
                        b = False
                        ' A partial stroke is drawn only when the usable end lies inside the
                        ' window.
                        If (y0 > Me.myDomain.YMin And y0 < Me.myDomain.YMax) Then
                            ' Failures from the solver or from evaluation are swallowed. This step
                            ' then draws nothing more.
                            Try
                                ' First tries the crossing of the lower edge, seeded at x0. The
                                ' result is used only if it falls strictly inside this step.
                                root = equationSolver.Solve(f, x0, Me.myDomain.YMin)
                                If Double.IsNaN(root) = False Then
                                    If x0 < root And root < x1 Then
                                        g.DrawLine(p, XPixel(x0), YPixel(y0), _
                                        XPixel(root), YPixel(Me.myDomain.YMin))
                                        b = True
                                    End If
                                End If
                                If b = False Then
                                    ' Otherwise tries the upper edge.
                                    root = equationSolver.Solve(f, x0, Me.myDomain.YMax)
                                    If Double.IsNaN(root) = False Then
                                        If x0 < root And root < x1 Then
                                            g.DrawLine(p, XPixel(x0), YPixel(y0), _
                                            XPixel(root), YPixel(Me.myDomain.YMax))
                                            b = True
                                        End If
                                    End If
                                End If
                                ' No crossing found. When CalcFDiff at x0 exceeds 1000, the stroke
                                ' is carried to the top edge at x1.
                                If b = False AndAlso f.CalcFDiff(x0) > 1000 Then
                                    g.DrawLine(p, XPixel(x0), YPixel(y0), _
                                    XPixel(x1), YPixel(Me.myDomain.YMax))
                                End If
                            Catch
                            End Try
                        End If
                    Else
                        ' Mirror case: y0 is non-positive and y1 positive. The stroke starts at
                        ' x1, and the solver is seeded at x1.
                        Try
                            b = False
                            If y1 > Me.myDomain.YMin And y1 < Me.myDomain.YMax Then
                                root = equationSolver.Solve(f, x1, Me.myDomain.YMin)
                                If Double.IsNaN(root) = False Then
                                    If x0 < root And root < x1 Then
                                        g.DrawLine(p, XPixel(x1), YPixel(y1), _
                                        XPixel(root), YPixel(Me.myDomain.YMin))
                                        b = True
                                    End If
                                End If
                                If b = False Then
                                    root = equationSolver.Solve(f, x1, Me.myDomain.YMax)
                                    If Double.IsNaN(root) = False Then
                                        If x0 < root And root < x1 Then
                                            g.DrawLine(p, XPixel(x1), YPixel(y1), _
                                            XPixel(root), YPixel(Me.myDomain.YMax))
                                            b = True
                                        End If
                                    End If
                                End If
                                ' Mirror of the steepness test. A CalcFDiff value below -1000 at
                                ' x0 sends the stroke from x1 to the top edge at x0.
                                If b = False AndAlso f.CalcFDiff(x0) < -1000 Then
                                    g.DrawLine(p, XPixel(x1), YPixel(y1), _
                                    XPixel(x0), YPixel(Me.myDomain.YMax))
                                End If
                            End If
                        Catch
                        End Try
                    End If
                Else
                    ' Linear clipping, first case: y0 is above the window.
                    If y0 > Me.myDomain.YMax Then
                        ' Both ends are above the window, so nothing is visible.
                        If y1 > Me.myDomain.YMax Then
                        ElseIf y1 >= Me.myDomain.YMin Then
                            ' Entering from above. The start is pinned to the top edge at x0
                            ' rather than at the exact crossing, which is at most one step away.
                            g.DrawLine(p, XPixel(x0), YPixel(Me.myDomain.YMax), _
                                    XPixel(x1), YPixel(y1))
                        Else
                            ' Passing from above the window to below it within one step draws a
                            ' full-height stroke only if the slope is negative at both ends. A
                            ' pole such as tan x near pi/2 jumps from large positive to large
                            ' negative values with a positive slope on both sides, so it is not
                            ' joined.
                            If formula.CalcFDiff(x0) < 0 And formula.CalcFDiff(x1) < 0 Then
                                g.DrawLine(p, XPixel(x0), YPixel(Me.myDomain.YMax), _
                                    XPixel(x1), YPixel(Me.myDomain.YMin))
                            End If
                        End If
                    Else
                        ' y0 is inside the window. The stroke goes to y1, clamped to whichever
                        ' edge y1 overshoots.
                        If y0 >= Me.myDomain.YMin Then
                            If y1 > Me.myDomain.YMax Then
                                g.DrawLine(p, XPixel(x0), YPixel(y0), _
                                        XPixel(x1), YPixel(Me.myDomain.YMax))
                            ElseIf y1 >= Me.myDomain.YMin Then
                                g.DrawLine(p, XPixel(x0), YPixel(y0), _
                                        XPixel(x1), YPixel(y1))
                            Else
                                g.DrawLine(p, XPixel(x0), YPixel(y0), _
                                    XPixel(x1), YPixel(Me.myDomain.YMin))
                            End If
                        Else
                            ' y0 is below the window. When y1 is also below, nothing is drawn.
                            If y1 > Me.myDomain.YMax Then
                                ' A jump from below to above is joined only for a continuous rise,
                                ' with positive slope at both ends. A pole crossed the other way
                                ' round is skipped.
                                If formula.CalcFDiff(x0) > 0 And formula.CalcFDiff(x1) > 0 Then
                                    g.DrawLine(p, XPixel(x0), YPixel(Me.myDomain.YMin), _
                                            XPixel(x1), YPixel(Me.myDomain.YMax))
                                End If
                            ElseIf y1 >= Me.myDomain.YMin Then
                                ' Entering from below. The start is pinned to the bottom edge at
                                ' x0.
                                g.DrawLine(p, XPixel(x0), YPixel(Me.myDomain.YMin), _
                                        XPixel(x1), YPixel(y1))
                            End If
                        End If
                    End If
                End If
            ElseIf Double.IsNaN(y1) = True And Double.IsNaN(y0) = True Then
            ElseIf Double.IsNaN(y1) = True Then
                ' y1 is undefined, so the curve ends inside this step. If y0 is visible and the
                ' slope at x0 is steeper than the whole window height per step, the stroke extends
                ' to the bottom or top edge at x1. Example: a window 12 high with step 0.008 gives
                ' a threshold of 12 / 0.008 = 1500. Errors are swallowed.
                Try
                    ' A non-positive y0 cannot be placed on a log y axis, so nothing is drawn.
                    If (Me.myScaleMode = EnumScaleMode.LogY Or Me.myScaleMode = EnumScaleMode.LogXY) _
                        And y0 <= 0 Then
                    ElseIf y0 > Me.myDomain.YMin And y0 < Me.myDomain.YMax Then
                        If formula.CalcFDiff(x0) < -(Me.myDomain.YMax - Me.myDomain.YMin) / (x1 - x0) Then
                            g.DrawLine(p, XPixel(x0), YPixel(y0), _
                            XPixel(x1), YPixel(Me.myDomain.YMin))
                        ElseIf formula.CalcFDiff(x0) > (Me.myDomain.YMax - Me.myDomain.YMin) / (x1 - x0) Then
                            g.DrawLine(p, XPixel(x0), YPixel(y0), _
                            XPixel(x1), YPixel(Me.myDomain.YMax))
                        End If
                    End If
                Catch
                End Try
            ElseIf Double.IsNaN(y0) = True Then
                ' y0 is undefined: the mirror case. The stroke extends from a visible y1 toward x0
                ' when the slope at x1 is steep enough. A steep rise ends at the bottom edge and a
                ' steep fall at the top.
                Try
                    If (Me.myScaleMode = EnumScaleMode.LogY Or Me.myScaleMode = EnumScaleMode.LogXY) _
                            And y1 <= 0 Then
                    ElseIf y1 > Me.myDomain.YMin And y1 < Me.myDomain.YMax Then
                        If formula.CalcFDiff(x1) > (Me.myDomain.YMax - Me.myDomain.YMin) / (x1 - x0) Then
                            g.DrawLine(p, XPixel(x1), YPixel(y1), _
                            XPixel(x0), YPixel(Me.myDomain.YMin))
                        ElseIf formula.CalcFDiff(x1) < -(Me.myDomain.YMax - Me.myDomain.YMin) / (x1 - x0) Then
                            g.DrawLine(p, XPixel(x1), YPixel(y1), _
                            XPixel(x0), YPixel(Me.myDomain.YMax))
                        End If
                    End If
                Catch
                End Try
            End If
            ' An infinite value becomes NaN only after this step has been drawn. In the next step
            ' that point then counts as undefined and goes through the NaN branches instead of
            ' ordinary clipping.
            If Double.IsInfinity(y1) = True Then y1 = Double.NaN
        Next i
        ' Shows the updated bitmap once, after all segments are drawn.
        Me.Refresh()
    End Sub
    '========================================
    'パラメータを書く関数(数式)
    Public Overloads Sub DrawPara(ByVal formulaX As String, ByVal formulaY As String)
        ' Default blue pen. The graph is cleared before the curve is drawn.
        Me.DrawPara(formulaX, formulaY, Pens.Blue)
    End Sub
    Public Overloads Sub DrawPara(ByVal formulaX As String, ByVal formulaY As String, ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawPara(formulaX, formulaY, p)
    End Sub
    Public Overloads Sub DrawPara(ByVal formulaX As String, ByVal formulaY As String, ByVal p As Pen)
        Me.GraphClear()
        Me.DrawParaAdd(formulaX, formulaY, p)
    End Sub
    Public Overloads Sub DrawPara(ByVal formulaX As FofX, ByVal formulaY As FofX)
        Me.DrawPara(formulaX, formulaY, Pens.Blue)
    End Sub
    Public Overloads Sub DrawPara(ByVal formulaX As FofX, ByVal formulaY As FofX, _
        ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawPara(formulaX, formulaY, p)
    End Sub
    Public Overloads Sub DrawPara(ByVal formulaX As FofX, ByVal formulaY As FofX, _
        ByVal p As Pen)
        Me.GraphClear()
        Me.DrawParaAdd(formulaX, formulaY, p)
    End Sub
    '　グラフに次のグラフを追加して書く関数(数式)
    Public Overloads Sub DrawParaAdd(ByVal formulaX As String, ByVal formulaY As String)
        Me.DrawParaAdd(formulaX, formulaY, Pens.Blue)
    End Sub
    Public Overloads Sub DrawParaAdd(ByVal formulaX As String, ByVal formulaY As String, ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawParaAdd(formulaX, formulaY, p)
    End Sub
    Public Overloads Sub DrawParaAdd(ByVal formulaX As String, ByVal formulaY As String, ByVal p As Pen)
        Dim fx As New FofX
        ' Both coordinate formulas are parsed with t as the variable. Error 10 marks a failure of
        ' the x formula and 11 one of the y formula; nothing is drawn after either.
        fx.SetProperty(False, True, FofX.EnumTrigonometricalType.Rad, "t", myFunctionUsing + "t", myFunctionMode)
        Dim fy As New FofX
        fy.SetProperty(False, True, FofX.EnumTrigonometricalType.Rad, "t", myFunctionUsing + "t", myFunctionMode)
        If fx.MakeF(formulaX) = True Then
            If fy.MakeF(formulaY) = True Then
                Me.DrawParaAdd(fx, fy, p)
            Else
                ThrowExceptionBoolean(11)
            End If
        Else
            ThrowExceptionBoolean(10)
        End If
    End Sub
    Public Overloads Sub DrawParaAdd(ByVal formulaX As FofX, ByVal formulaY As FofX)
        Me.DrawParaAdd(formulaX, formulaY, Pens.Blue)
    End Sub
    Public Overloads Sub DrawParaAdd(ByVal formulaX As FofX, ByVal formulaY As FofX, ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawParaAdd(formulaX, formulaY, p)
    End Sub
    ''' <summary>
    ''' Steps t from TMin to TMax in DivideMax equal steps, evaluating x(t) and y(t) and joining
    ''' successive points. There is no clipping to the window, so parts outside the bitmap simply do
    ''' not show.
    ''' </summary>
    Public Overloads Sub DrawParaAdd(ByVal formulaX As FofX, ByVal formulaY As FofX, ByVal p As Pen)
        Dim x0 As Double, x1 As Double, y0 As Double, y1 As Double
        Dim t As Double
        Dim fx As FofX = formulaX.Clone
        Dim fy As FofX = formulaY.Clone
        ' Errors 10 and 11 report a parse error in the cloned x or y formula.
        If fx.MakeFErrorOccured = True Then ThrowExceptionBoolean(10)
        If fy.MakeFErrorOccured = True Then ThrowExceptionBoolean(11)
        ' Seeds the previous point at TMin. The first pass of the loop evaluates TMin again, so
        ' its segment has zero length.
        x0 = fx.CalcF(Me.myDomain.TMin)
        y0 = fy.CalcF(Me.myDomain.TMin)
        ' The step is computed once, on entering the loop. The default domain gives 2 pi / 2000,
        ' about 0.00314 per step.
        For t = Me.myDomain.TMin To Me.myDomain.TMax Step (Me.myDomain.TMax - Me.myDomain.TMin) / Me.myDivideMax
            x1 = fx.CalcF(t)
            y1 = fy.CalcF(t)
            ' A segment is skipped if any of its four coordinates is NaN, which leaves a gap in
            ' the curve.
            If Double.IsNaN(x1) = False And Double.IsNaN(y1) = False And _
                    Double.IsNaN(x0) = False And Double.IsNaN(y0) = False Then
                ' On a log axis a non-positive coordinate has no pixel position, so such segments
                ' are skipped too. The empty branches mean skip.
                If (Me.myScaleMode = EnumScaleMode.LogY) And _
                        (y0 <= 0 Or y1 <= 0) Then
                ElseIf (Me.myScaleMode = EnumScaleMode.LogXY) And _
                        (y0 <= 0 Or y1 <= 0 Or x0 <= 0 Or x1 <= 0) Then
                ElseIf (Me.myScaleMode = EnumScaleMode.LogX) And _
                        (x0 <= 0 Or x1 <= 0) Then
                Else
                    g.DrawLine(p, XPixel(x0), YPixel(y0), XPixel(x1), YPixel(y1))
                End If
            End If
            ' The shift happens even when the segment was skipped, so the curve resumes from the
            ' next valid pair of points.
            x0 = x1
            y0 = y1
        Next t
        Me.Refresh()
    End Sub
    '==============================================================================================
    ' グラフを描く関数(極座標表示)
    '　関数内では、入力できないFofX.EnumFunctionMode.None
    '===========================================
    Public Overloads Sub DrawPolar(ByVal formula As String)
        Me.DrawPolar(formula, Pens.Blue)
    End Sub
    Public Overloads Sub DrawPolar(ByVal formula As String, ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawPolar(formula, p)
    End Sub
    Public Overloads Sub DrawPolar(ByVal formula As String, ByVal p As Pen)
        Me.GraphClear()
        Me.DrawPolarAdd(formula, p)
    End Sub
    Public Overloads Sub DrawPolar(ByVal formula As FofX)
        Me.DrawPolar(formula, Pens.Blue)
    End Sub
    Public Overloads Sub DrawPolar(ByVal formula As FofX, ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawPolar(formula, p)
    End Sub
    Public Overloads Sub DrawPolar(ByVal formula As FofX, ByVal p As Pen)
        Me.GraphClear()
        Me.DrawPolarAdd(formula, p)
    End Sub
    '　グラフに次のグラフを追加して書く関数(極座標表示)
    Public Overloads Sub DrawPolarAdd(ByVal formula As String)
        Me.DrawPolarAdd(formula, Pens.Blue)
    End Sub
    Public Overloads Sub DrawPolarAdd(ByVal formula As String, ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawPolarAdd(formula, p)
    End Sub
    Public Overloads Sub DrawPolarAdd(ByVal formula As String, ByVal p As Pen)
        Dim f As New FofX
        ' Parsed with t as the angle in radians. A failure raises error 20.
        f.SetProperty(False, True, FofX.EnumTrigonometricalType.Rad, "t", myFunctionUsing + "t", myFunctionMode)
        If f.MakeF(formula) = True Then
            Me.DrawPolarAdd(f, p)
        Else
            ThrowExceptionBoolean(20)
        End If
    End Sub
    '　関数型を受け取るサブルーチン群
    Public Overloads Sub DrawPolarAdd(ByVal formula As FofX)
        Me.DrawPolarAdd(formula, Pens.Blue)
    End Sub
    Public Overloads Sub DrawPolarAdd(ByVal formula As FofX, ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawPolarAdd(formula, p)
    End Sub
    ''' <summary>
    ''' Turns r = f(t) into points x = r cos t and y = r sin t, and joins them as DrawParaAdd does,
    ''' with the same NaN and log-axis skips. Example: r = 1 at t = pi/2 gives (0, 1). A negative r
    ''' places the point on the opposite side of the origin.
    ''' </summary>
    Public Overloads Sub DrawPolarAdd(ByVal formula As FofX, ByVal p As Pen)
        Dim x0 As Double, x1 As Double, y0 As Double, y1 As Double
        Dim t As Double
        Dim f As FofX = formula.Clone
        If f.MakeFErrorOccured = True Then ThrowExceptionBoolean(20)
        ' Seeds the previous point at TMin, so the first pass of the loop draws a zero-length
        ' segment.
        x0 = f.CalcF(Me.myDomain.TMin) * Math.Cos(Me.myDomain.TMin)
        y0 = f.CalcF(Me.myDomain.TMin) * Math.Sin(Me.myDomain.TMin)
        For t = Me.myDomain.TMin To Me.myDomain.TMax Step (Me.myDomain.TMax - Me.myDomain.TMin) / Me.myDivideMax
            ' f is evaluated separately for x and for y, so each sample calls CalcF twice.
            x1 = f.CalcF(t) * Math.Cos(t)
            y1 = f.CalcF(t) * Math.Sin(t)
            If Double.IsNaN(x1) = False And Double.IsNaN(y1) = False And _
                    Double.IsNaN(x0) = False And Double.IsNaN(y0) = False Then
                If (Me.myScaleMode = EnumScaleMode.LogY) And _
                        (y0 <= 0 Or y1 <= 0) Then
                ElseIf (Me.myScaleMode = EnumScaleMode.LogXY) And _
                        (y0 <= 0 Or y1 <= 0 Or x0 <= 0 Or x1 <= 0) Then
                ElseIf (Me.myScaleMode = EnumScaleMode.LogX) And _
                        (x0 <= 0 Or x1 <= 0) Then
                Else
                    g.DrawLine(p, XPixel(x0), YPixel(y0), XPixel(x1), YPixel(y1))
                End If
            End If
            x0 = x1
            y0 = y1
        Next t
        Me.Refresh()
    End Sub
    '============================================================
    '　不等式表示
    '　関数内では、入力できないFofX.EnumFunctionMode.None
    Public Overloads Sub DrawNegative(ByVal formula As FofX)
        Me.DrawNegative(formula, Pens.Blue)
    End Sub
    Public Overloads Sub DrawNegative(ByVal formula As FofX, ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawNegative(formula, p)
    End Sub
    Public Overloads Sub DrawNegative(ByVal formula As FofX, ByVal p As Pen)
        Me.GraphClear()
        Me.DrawNegativeAdd(formula, p)
    End Sub
    Public Overloads Sub DrawNegative(ByVal formula As String)
        Me.DrawNegative(formula, Pens.Blue)
    End Sub
    Public Overloads Sub DrawNegative(ByVal formula As String, ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawNegative(formula, p)
    End Sub
    Public Overloads Sub DrawNegative(ByVal formula As String, ByVal p As Pen)
        Me.GraphClear()
        Me.DrawNegativeAdd(formula, p)
    End Sub
    '　グラフに次のグラフを追加して書く関数(数式)
    Public Overloads Sub DrawNegativeAdd(ByVal formula As String)
        Me.DrawNegativeAdd(formula, Pens.Blue)
    End Sub
    Public Overloads Sub DrawNegativeAdd(ByVal formula As String, ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawNegativeAdd(formula, p)
    End Sub
    Public Overloads Sub DrawNegativeAdd(ByVal formula As String, ByVal p As Pen)
        Dim f As New FofX
        ' Parsed as a function of two variables, with "xy" appended to the prefix as the variable
        ' list. A failure raises error 40.
        f.SetProperty(False, True, FofX.EnumTrigonometricalType.Rad, "x", _
                      myFunctionUsing + "xy", myFunctionMode)
        If f.MakeF(formula) = True Then
            Me.DrawNegativeAdd(f, p)
        Else
            ThrowExceptionBoolean(40)
        End If
    End Sub
    Public Overloads Sub DrawNegativeAdd(ByVal formula As FofX)
        Me.DrawNegativeAdd(formula, Pens.Blue)
    End Sub
    Public Overloads Sub DrawNegativeAdd(ByVal formula As FofX, ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawNegativeAdd(formula, p)
    End Sub
    ''' <summary>
    ''' Evaluates f at every pixel of PictureBox1 and colours the pixels where f is zero or where
    ''' its sign changes against the right or lower neighbour. This traces f(x, y) = 0 onto the
    ''' current image. Example: for a function negative inside a circle and positive outside, only a
    ''' one-pixel ring along the circle is coloured.
    ''' </summary>
    Public Overloads Sub DrawNegativeAdd(ByVal formula As FofX, ByVal p As Pen)
        '　グラフをMyBitmapにコピー
        Dim MyBitmap As New Bitmap(PictureBox1.Image)
        '　不等式の符号を記録する配列;(w-1, h-1)
        Dim myArray(PictureBox1.Width - 1, PictureBox1.Height - 1) As EnumSign
        ' These are pixel indices, not graph coordinates. Inside this method they hide the X and Y
        ' properties.
        Dim X As Integer, Y As Integer
        Dim fv As FofX.StructureFunctionValue
        Dim f As FofX = formula.Clone
        If f.MakeFErrorOccured = True Then
            Me.ThrowExceptionBoolean(40)
        End If
        '　図の中のFofX.StructureFunctionValueを作り、配列に符号を代入する
        For X = 0 To PictureBox1.Width - 1
            For Y = 0 To PictureBox1.Height - 1
                ' Starts from the parser's current value set, overwrites only x and y, and stores
                ' the sign of the result.
                fv = f.FunctionValue
                fv.x = XPixelInverse(X)
                fv.y = YPixelInverse(Y)
                myArray(X, Y) = Me.Sign(f.CalcF(fv))
            Next Y
        Next X
        '　配列を用い、高速化
        For X = 0 To PictureBox1.Width - 2
            For Y = 0 To PictureBox1.Height - 2
                ' NaN cells are never marked, and a NaN neighbour does not count as a sign change.
                Select Case myArray(X, Y)
                    Case EnumSign.Zero
                        MyBitmap.SetPixel(X, Y, p.Color)
                    Case EnumSign.Minus
                        ' The pixel to the left of or above a sign change is the one coloured.
                        If myArray(X + 1, Y) = EnumSign.Plus _
                                Or myArray(X, Y + 1) = EnumSign.Plus Then _
                                MyBitmap.SetPixel(X, Y, p.Color)
                    Case EnumSign.Plus
                        If myArray(X + 1, Y) = EnumSign.Minus _
                                Or myArray(X, Y + 1) = EnumSign.Minus Then _
                                MyBitmap.SetPixel(X, Y, p.Color)
                End Select
            Next Y
        Next X
        ' Installs the new bitmap, disposes the old Graphics and image, then binds g to the new
        ' bitmap. Without rebinding, later draws would target the disposed image.
        Dim oldImage As Image = PictureBox1.Image
        PictureBox1.Image = MyBitmap
        g.Dispose()
        oldImage.Dispose()
        g = Graphics.FromImage(PictureBox1.Image)
        Me.Refresh()
    End Sub
    '==============================================================================================
    '　幾何。円を描く
    Public Overloads Sub DrawCircle(ByVal x As Double, ByVal y As Double, ByVal r As Double)
        Me.DrawCircle(x, y, r, Pens.Blue)
    End Sub
    Public Overloads Sub DrawCircle(ByVal x As Double, ByVal y As Double, ByVal r As Double, ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawCircle(x, y, r, p)
    End Sub
    Public Overloads Sub DrawCircle(ByVal x As Double, ByVal y As Double, ByVal r As Double, ByVal p As Pen)
        ' The bounding box comes from the mapped edges x - r to x + r and y - r to y + r. With the
        ' default 16 by 12 domain on a 400 by 300 control, both axes use 25 pixels per unit, so
        ' the shape is round. On log axes the box is not centred on the mapped centre.
        g.DrawEllipse(p, Me.XPixel(x - r), Me.YPixel(y - r), Me.XPixel(x + r) - Me.XPixel(x - r), Me.YPixel(y + r) - Me.YPixel(y - r))
        Me.Refresh()
    End Sub
    '==============================================================================================
    '　幾何。次々と前の点と直線を引く
    Public Sub DrawLines(ByVal x As Double, ByVal y As Double)
        Me.DrawLines(x, y, Pens.Blue)
    End Sub
    Public Sub DrawLines(ByVal x As Double, ByVal y As Double, ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawLines(x, y, p)
    End Sub
    Public Sub DrawLines(ByVal x As Double, ByVal y As Double, ByVal p As Pen)
        ' Does nothing unless IsDrawLines is True.
        If Me.IsDrawLines = False Then Exit Sub
        ' The first point after enabling only becomes the start; nothing is drawn. Example: calls
        ' with (0, 0), (1, 1) and (2, 0) draw two segments.
        If Me.myIsFirstDrawLines = True Then
            myBeforeX = x
            myBeforeY = y
            Me.myIsFirstDrawLines = False
            Exit Sub
        End If
        g.DrawLine(p, Me.XPixel(Me.myBeforeX), Me.YPixel(Me.myBeforeY), Me.XPixel(x), Me.YPixel(y))
        ' The new point becomes the start of the next segment.
        myBeforeX = x
        myBeforeY = y
        Me.Refresh()
    End Sub
    '　幾何。直線を引く
    Public Overloads Sub DrawSingleLine(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
        Me.DrawSingleLine(x1, y1, x2, y2, Pens.Blue)
    End Sub
    Public Overloads Sub DrawSingleLine(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal c As Color)
        Dim p As Pen = New Pen(c, 1)
        Me.DrawSingleLine(x1, y1, x2, y2, p)
    End Sub
    Public Overloads Sub DrawSingleLine(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal p As Pen)
        ' Both ends are graph coordinates, mapped through the current scale.
        g.DrawLine(p, Me.XPixel(x1), Me.YPixel(y1), Me.XPixel(x2), Me.YPixel(y2))
        Me.Refresh()
    End Sub
    '====================================================================
    '　文字を描く
    Public Sub DrawString(ByVal s As String, ByVal font As System.Drawing.Font, _
            ByVal brush As Brush, ByVal x As Integer, ByVal y As Integer)
        ' x and y are pixel positions used as they are, unlike the other drawing methods, which
        ' take graph coordinates.
        g.DrawString(s, font, brush, x, y)
        Me.Refresh()
    End Sub
    'グラフをクリアする。幾何図形や、関数の保存は行わない。
    Public Sub GraphClear()
        ' A Bitmap needs a positive width and height, so a collapsed control keeps its old image.
        If PictureBox1.Width > 0 And PictureBox1.Height > 0 Then
            ' The new bitmap is installed before the old one is disposed, and g is rebuilt on it,
            ' because every drawing method writes through g.
            Dim oldImage As Image = PictureBox1.Image
            PictureBox1.Image = New Bitmap(PictureBox1.Width, PictureBox1.Height)
            If g IsNot Nothing Then g.Dispose()
            If oldImage IsNot Nothing Then oldImage.Dispose()
            g = Graphics.FromImage(PictureBox1.Image)
            Using backBrush As New SolidBrush(myColorBack)
                g.FillRectangle(backBrush, 0, 0, PictureBox1.Width, PictureBox1.Height)
            End Using
            ' Axes through zero, spanning the whole window.
            g.DrawLine(Pens.Black, Me.XPixel(Me.myDomain.XMin), Me.YPixel(0), Me.XPixel(Me.myDomain.XMax), Me.YPixel(0))
            g.DrawLine(Pens.Black, Me.XPixel(0), Me.YPixel(Me.myDomain.YMax), Me.XPixel(0), Me.YPixel(Me.myDomain.YMin))
            Dim x As Double
            Select Case Me.myScaleMode
                Case EnumScaleMode.XY
                    ' Fix truncates toward zero, so for a negative XMin the first grid value is a
                    ' multiple of XStep at or inside XMin. With XMin = -7.5 and step 2 it is -6.
                    ' With XMin = 2.5 it is 2, just left of the window.
                    For x = Fix(Me.myDomain.XMin / Me.myDomain.XStep) * Me.myDomain.XStep To Me.myDomain.XMax Step Me.myDomain.XStep
                        ' Round-tripping through a string with nine significant digits removes
                        ' accumulated floating error. A value such as 0.30000000000000004 becomes
                        ' 0.3, so the zero test below works and labels stay short. The loop
                        ' continues from the rounded value.
                        x = Format(x, "0.00000000e00")
                        ' The origin gets no grid line or label, because the axis already marks
                        ' it.
                        If x <> 0 Then
                            g.DrawLine(New Pen(Me.myColorScaleLine), Me.XPixel(x), Me.YPixel(Me.myDomain.YMin), Me.XPixel(x), Me.YPixel(Me.myDomain.YMax))
                            ' A one-pixel tick on the x axis.
                            g.DrawLine(Pens.Black, Me.XPixel(x), Me.YPixel(0), Me.XPixel(x), Me.YPixel(0) - 1)
                            ' Labels sit on the axis while it is inside the control with 20 pixels
                            ' to spare. Otherwise they are pinned to the top edge (axis above the
                            ' window) or 15 pixels above the bottom.
                            If Me.YPixel(0) > 0 And Me.YPixel(0) < Me.Height - 20 Then
                                g.DrawString(x, myFont, Brushes.Black, Me.XPixel(x), Me.YPixel(0))
                            ElseIf Me.YPixel(0) <= 0 Then
                                g.DrawString(x, myFont, Brushes.Black, Me.XPixel(x), Me.YPixel(Me.myDomain.YMax))
                            Else
                                g.DrawString(x, myFont, Brushes.Black, Me.XPixel(x), Me.YPixel(Me.myDomain.YMin) - 15)
                            End If
                        End If
                    Next x
                Case EnumScaleMode.LogY
                    For x = Fix(Me.myDomain.XMin / Me.myDomain.XStep) * Me.myDomain.XStep To Me.myDomain.XMax Step Me.myDomain.XStep
                        x = Format(x, "0.00000000e00")
                        If x <> 0 Then
                            g.DrawLine(New Pen(Me.myColorScaleLine), Me.XPixel(x), Me.YPixel(Me.myDomain.YMin), Me.XPixel(x), _
                                Me.YPixel(Me.myDomain.YMax))
                            g.DrawLine(Pens.Black, Me.XPixel(x), Me.YPixel(0), Me.XPixel(x), Me.YPixel(0) - 1)
                            ' With a log y axis the labels always go near the bottom, because y =
                            ' 0 has no position on that axis.
                            g.DrawString(x, myFont, Brushes.Black, Me.XPixel(x), Me.YPixel(Me.myDomain.YMin) - 15)
                        End If
                    Next x
                Case EnumScaleMode.LogX
                    ' The log x grid starts at the power of ten found by truncating log10(XMin)
                    ' toward zero, and marks 1, 2 and 5 times each power. Example for 0.1 to 100:
                    ' 0.1, 0.2, 0.5, 1, 2, 5, 10, 20, 50, 100, 200, 500; the last two lie past
                    ' XMax and fall off the bitmap. With XMin = 0.3 the first mark is 1.
                    x = 10 ^ (Fix(Math.Log10(Me.myDomain.XMin)))
                    Do
                        g.DrawLine(New Pen(Me.myColorScaleLine), Me.XPixel(x), Me.YPixel(Me.myDomain.YMin), Me.XPixel(x), Me.YPixel(Me.myDomain.YMax))
                        g.DrawLine(Pens.Black, Me.XPixel(x), Me.YPixel(0), Me.XPixel(x), Me.YPixel(0) - 1)
                        If Me.YPixel(0) > 0 And Me.YPixel(0) < Me.Height - 20 Then
                            g.DrawString(x, myFont, Brushes.Black, Me.XPixel(x), Me.YPixel(0))
                        ElseIf Me.YPixel(0) <= 0 Then
                            g.DrawString(x, myFont, Brushes.Black, Me.XPixel(x), Me.YPixel(Me.myDomain.YMax))
                        Else
                            g.DrawString(x, myFont, Brushes.Black, Me.XPixel(x), Me.YPixel(Me.myDomain.YMin) - 15)
                        End If
                        ' The sequence goes 1, 2, 5, 10 by multiplying by 2, then 2.5, then 2,
                        ' rounding after each step.
                        x = 2 * x : x = Format(x, "0.00000000e00")
                        g.DrawLine(New Pen(Me.myColorScaleLine), Me.XPixel(x), Me.YPixel(Me.myDomain.YMin), Me.XPixel(x), Me.YPixel(Me.myDomain.YMax))
                        g.DrawLine(Pens.Black, Me.XPixel(x), Me.YPixel(0), Me.XPixel(x), Me.YPixel(0) - 1)
                        If Me.YPixel(0) > 0 And Me.YPixel(0) < Me.Height - 20 Then
                            g.DrawString(x, myFont, Brushes.Black, Me.XPixel(x), Me.YPixel(0))
                        ElseIf Me.YPixel(0) <= 0 Then
                            g.DrawString(x, myFont, Brushes.Black, Me.XPixel(x), Me.YPixel(Me.myDomain.YMax))
                        Else
                            g.DrawString(x, myFont, Brushes.Black, Me.XPixel(x), Me.YPixel(Me.myDomain.YMin) - 15)
                        End If
                        x = 2.5 * x : x = Format(x, "0.00000000e00")
                        g.DrawLine(New Pen(Me.myColorScaleLine), Me.XPixel(x), Me.YPixel(Me.myDomain.YMin), Me.XPixel(x), Me.YPixel(Me.myDomain.YMax))
                        g.DrawLine(Pens.Black, Me.XPixel(x), Me.YPixel(0), Me.XPixel(x), Me.YPixel(0) - 1)
                        If Me.YPixel(0) > 0 And Me.YPixel(0) < Me.Height - 20 Then
                            g.DrawString(x, myFont, Brushes.Black, Me.XPixel(x), Me.YPixel(0))
                        ElseIf Me.YPixel(0) <= 0 Then
                            g.DrawString(x, myFont, Brushes.Black, Me.XPixel(x), Me.YPixel(Me.myDomain.YMax))
                        Else
                            g.DrawString(x, myFont, Brushes.Black, Me.XPixel(x), Me.YPixel(Me.myDomain.YMin) - 15)
                        End If
                        ' After this doubling, x / 2 is the 5-mark just drawn. The loop stops once
                        ' that mark reaches XMax.
                        x = 2 * x : x = Format(x, "0.00000000e00")
                    Loop Until (x / 2) >= Me.myDomain.XMax
                Case EnumScaleMode.LogXY
                    ' Same sequence as LogX, with labels kept near the bottom because the log y
                    ' axis has no zero line.
                    x = 10 ^ (Fix(Math.Log10(Me.myDomain.XMin)))
                    Do
                        g.DrawLine(New Pen(Me.myColorScaleLine), Me.XPixel(x), Me.YPixel(Me.myDomain.YMin), Me.XPixel(x), _
                            Me.YPixel(Me.myDomain.YMax))
                        g.DrawLine(Pens.Black, Me.XPixel(x), Me.YPixel(0), Me.XPixel(x), Me.YPixel(0) - 1)
                        g.DrawString(x, myFont, Brushes.Black, Me.XPixel(x), Me.YPixel(Me.myDomain.YMin) - 15)
                        x = 2 * x : x = Format(x, "0.00000000e00")
                        g.DrawLine(New Pen(Me.myColorScaleLine), Me.XPixel(x), Me.YPixel(Me.myDomain.YMin), Me.XPixel(x), Me.YPixel(Me.myDomain.YMax))
                        g.DrawLine(Pens.Black, Me.XPixel(x), Me.YPixel(0), Me.XPixel(x), Me.YPixel(0) - 1)
                        g.DrawString(x, myFont, Brushes.Black, Me.XPixel(x), Me.YPixel(Me.myDomain.YMin) - 15)
                        x = 2.5 * x : x = Format(x, "0.00000000e00")
                        g.DrawLine(New Pen(Me.myColorScaleLine), Me.XPixel(x), Me.YPixel(Me.myDomain.YMin), Me.XPixel(x), Me.YPixel(Me.myDomain.YMax))
                        g.DrawLine(Pens.Black, Me.XPixel(x), Me.YPixel(0), Me.XPixel(x), Me.YPixel(0) - 1)
                        g.DrawString(x, myFont, Brushes.Black, Me.XPixel(x), Me.YPixel(Me.myDomain.YMin) - 15)
                        x = 2 * x : x = Format(x, "0.00000000e00")
                    Loop Until (x / 2) >= Me.myDomain.XMax
            End Select
            ' Horizontal grid lines and y labels, following the same scheme as the x pass.
            Select Case Me.myScaleMode
                Case EnumScaleMode.XY
                    Dim y As Double
                    For y = Fix(Me.myDomain.YMin / Me.myDomain.YStep) * Me.myDomain.YStep To Me.myDomain.YMax Step Me.myDomain.YStep
                        y = Format(y, "0.00000000e00")
                        If y <> 0 Then
                            g.DrawLine(New Pen(Me.myColorScaleLine), Me.XPixel(Me.myDomain.XMin), Me.YPixel(y), Me.XPixel(Me.myDomain.XMax), Me.YPixel(y))
                            g.DrawLine(Pens.Black, Me.XPixel(0), Me.YPixel(y), Me.XPixel(0) + 1, Me.YPixel(y))
                            ' y labels sit beside the y axis when it is inside the control with 20
                            ' pixels to spare. Otherwise they go to the left edge or 20 pixels
                            ' from the right.
                            If Me.XPixel(0) > 0 And Me.XPixel(0) < Me.Width - 20 Then
                                g.DrawString(y, myFont, Brushes.Black, Me.XPixel(0), Me.YPixel(y))
                            ElseIf Me.XPixel(0) <= 0 Then
                                g.DrawString(y, myFont, Brushes.Black, 0, Me.YPixel(y))
                            Else
                                g.DrawString(y, myFont, Brushes.Black, Me.Width - 20, Me.YPixel(y))
                            End If
                        End If
                    Next y
                Case EnumScaleMode.LogX
                    Dim y As Double
                    For y = Fix(Me.myDomain.YMin / Me.myDomain.YStep) * Me.myDomain.YStep To Me.myDomain.YMax Step Me.myDomain.YStep
                        y = Format(y, "0.00000000e00")
                        If y <> 0 Then
                            g.DrawLine(New Pen(Me.myColorScaleLine), Me.XPixel(Me.myDomain.XMin), Me.YPixel(y), Me.XPixel(Me.myDomain.XMax), Me.YPixel(y))
                            g.DrawLine(Pens.Black, Me.XPixel(0), Me.YPixel(y), Me.XPixel(0) + 1, Me.YPixel(y))
                            If Me.XPixel(0) > 0 And Me.XPixel(0) < Me.Width - 20 Then
                                g.DrawString(y, myFont, Brushes.Black, Me.XPixel(0), Me.YPixel(y))
                            ElseIf Me.XPixel(0) <= 0 Then
                                g.DrawString(y, myFont, Brushes.Black, 0, Me.YPixel(y))
                            Else
                                g.DrawString(y, myFont, Brushes.Black, Me.Width - 20, Me.YPixel(y))
                            End If
                        End If
                    Next y
                Case EnumScaleMode.LogY
                    Dim y As Double
                    ' Log y marks follow the 1, 2, 5 pattern from the power of ten found by
                    ' truncating log10(YMin) toward zero. The loop ends once the last 5-mark
                    ' reaches YMax.
                    y = 10 ^ (Fix(Math.Log10(Me.myDomain.YMin)))
                    Do
                        g.DrawLine(New Pen(Me.myColorScaleLine), Me.XPixel(Me.myDomain.XMin), Me.YPixel(y), Me.XPixel(Me.myDomain.XMax), Me.YPixel(y))
                        g.DrawLine(Pens.Black, Me.XPixel(0), Me.YPixel(y), Me.XPixel(0) + 1, Me.YPixel(y))
                        If Me.XPixel(0) > 0 And Me.XPixel(0) < Me.Width - 20 Then
                            g.DrawString(y, myFont, Brushes.Black, Me.XPixel(0), Me.YPixel(y))
                        ElseIf Me.XPixel(0) <= 0 Then
                            g.DrawString(y, myFont, Brushes.Black, 0, Me.YPixel(y))
                        Else
                            g.DrawString(y, myFont, Brushes.Black, Me.Width - 20, Me.YPixel(y))
                        End If
                        y = 2 * y : y = Format(y, "0.00000000e00")
                        g.DrawLine(New Pen(Me.myColorScaleLine), Me.XPixel(Me.myDomain.XMin), Me.YPixel(y), Me.XPixel(Me.myDomain.XMax), Me.YPixel(y))
                        g.DrawLine(Pens.Black, Me.XPixel(0), Me.YPixel(y), Me.XPixel(0) + 1, Me.YPixel(y))
                        If Me.XPixel(0) > 0 And Me.XPixel(0) < Me.Width - 20 Then
                            g.DrawString(y, myFont, Brushes.Black, Me.XPixel(0), Me.YPixel(y))
                        ElseIf Me.XPixel(0) <= 0 Then
                            g.DrawString(y, myFont, Brushes.Black, 0, Me.YPixel(y))
                        Else
                            g.DrawString(y, myFont, Brushes.Black, Me.Width - 20, Me.YPixel(y))
                        End If
                        y = 2.5 * y : y = Format(y, "0.00000000e00")
                        g.DrawLine(New Pen(Me.myColorScaleLine), Me.XPixel(Me.myDomain.XMin), Me.YPixel(y), Me.XPixel(Me.myDomain.XMax), Me.YPixel(y))
                        g.DrawLine(Pens.Black, Me.XPixel(0), Me.YPixel(y), Me.XPixel(0) + 1, Me.YPixel(y))
                        If Me.XPixel(0) > 0 And Me.XPixel(0) < Me.Width - 20 Then
                            g.DrawString(y, myFont, Brushes.Black, Me.XPixel(0), Me.YPixel(y))
                        ElseIf Me.XPixel(0) <= 0 Then
                            g.DrawString(y, myFont, Brushes.Black, 0, Me.YPixel(y))
                        Else
                            g.DrawString(y, myFont, Brushes.Black, Me.Width - 20, Me.YPixel(y))
                        End If
                        y = 2 * y : y = Format(y, "0.00000000e00")
                    Loop Until (y / 2) >= Me.myDomain.YMax
                Case EnumScaleMode.LogXY
                    Dim y As Double
                    ' Same 1, 2, 5 pattern as LogY, for the both-log mode.
                    y = 10 ^ (Fix(Math.Log10(Me.myDomain.YMin)))
                    Do
                        g.DrawLine(New Pen(Me.myColorScaleLine), Me.XPixel(Me.myDomain.XMin), Me.YPixel(y), Me.XPixel(Me.myDomain.XMax), Me.YPixel(y))
                        g.DrawLine(Pens.Black, Me.XPixel(0), Me.YPixel(y), Me.XPixel(0) + 1, Me.YPixel(y))
                        If Me.XPixel(0) > 0 And Me.XPixel(0) < Me.Width - 20 Then
                            g.DrawString(y, myFont, Brushes.Black, Me.XPixel(0), Me.YPixel(y))
                        ElseIf Me.XPixel(0) <= 0 Then
                            g.DrawString(y, myFont, Brushes.Black, 0, Me.YPixel(y))
                        Else
                            g.DrawString(y, myFont, Brushes.Black, Me.Width - 20, Me.YPixel(y))
                        End If
                        y = 2 * y : y = Format(y, "0.00000000e00")
                        g.DrawLine(New Pen(Me.myColorScaleLine), Me.XPixel(Me.myDomain.XMin), Me.YPixel(y), Me.XPixel(Me.myDomain.XMax), Me.YPixel(y))
                        g.DrawLine(Pens.Black, Me.XPixel(0), Me.YPixel(y), Me.XPixel(0) + 1, Me.YPixel(y))
                        If Me.XPixel(0) > 0 And Me.XPixel(0) < Me.Width - 20 Then
                            g.DrawString(y, myFont, Brushes.Black, Me.XPixel(0), Me.YPixel(y))
                        ElseIf Me.XPixel(0) <= 0 Then
                            g.DrawString(y, myFont, Brushes.Black, 0, Me.YPixel(y))
                        Else
                            g.DrawString(y, myFont, Brushes.Black, Me.Width - 20, Me.YPixel(y))
                        End If
                        y = 2.5 * y : y = Format(y, "0.00000000e00")
                        g.DrawLine(New Pen(Me.myColorScaleLine), Me.XPixel(Me.myDomain.XMin), Me.YPixel(y), Me.XPixel(Me.myDomain.XMax), _
                            Me.YPixel(y))
                        g.DrawLine(Pens.Black, Me.XPixel(0), Me.YPixel(y), Me.XPixel(0) + 1, Me.YPixel(y))
                        If Me.XPixel(0) > 0 And Me.XPixel(0) < Me.Width - 20 Then
                            g.DrawString(y, myFont, Brushes.Black, Me.XPixel(0), Me.YPixel(y))
                        ElseIf Me.XPixel(0) <= 0 Then
                            g.DrawString(y, myFont, Brushes.Black, 0, Me.YPixel(y))
                        Else
                            g.DrawString(y, myFont, Brushes.Black, Me.Width - 20, Me.YPixel(y))
                        End If
                        y = 2 * y : y = Format(y, "0.00000000e00")
                    Loop Until (y / 2) >= Me.myDomain.YMax
            End Select
        End If
    End Sub
    ' 座標値(offscreen coords.)・XPixel・YPixelにx,yの限界を持たせている。
    Public Function XPixel(ByVal x As Double) As Integer
        ' Maps a graph x to a pixel column across Me.Width. Linear: -8 to 8 on 400 pixels puts x =
        ' 0 at 200. Log: 0.1 to 100 on 300 pixels puts x = 1 at (0 + 1) / 3 * 300 = 100. The
        ' Double is rounded to Integer on return; when that conversion fails, the Catch runs and
        ' the function returns 0.
        Select Case Me.myScaleMode
            Case EnumScaleMode.XY, EnumScaleMode.LogY
                Try
                    Return (x - Me.myDomain.XMin) / (Me.myDomain.XMax - Me.myDomain.XMin) * Me.Width
                Catch
                End Try
            Case EnumScaleMode.LogX, EnumScaleMode.LogXY
                Try
                    Return (Math.Log10(x) - Math.Log10(Me.myDomain.XMin)) _
                         / (Math.Log10(Me.myDomain.XMax) - Math.Log10(Me.myDomain.XMin)) * Me.Width
                Catch
                End Try
        End Select
    End Function
    ''' <summary>
    ''' Rows grow downward, so YMax maps to row 0 and YMin to Me.Height. Example: -6 to 6 on 300
    ''' pixels puts y = 3 at (6 - 3) / 12 * 300 = 75. A failed conversion again makes the function
    ''' return 0.
    ''' </summary>
    Public Function YPixel(ByVal y As Double) As Integer
        Select Case Me.myScaleMode
            Case EnumScaleMode.XY, EnumScaleMode.LogX
                Try
                    Return (Me.myDomain.YMax - y) / (Me.myDomain.YMax - Me.myDomain.YMin) * Me.Height
                Catch
                End Try
            Case EnumScaleMode.LogY, EnumScaleMode.LogXY
                Try
                    Return (Math.Log10(Me.myDomain.YMax) - Math.Log10(y)) _
                        / (Math.Log10(Me.myDomain.YMax) - Math.Log10(Me.myDomain.YMin)) * Me.Height
                Catch
                End Try
        End Select
    End Function
    ''' <summary>
    ''' Inverse of XPixel: turns a pixel column back into a graph x, for the X property and
    ''' DrawNegativeAdd. Log example: column 100 of 300 with 0.1 to 100 gives 10^(100 / 300 * 3 - 1)
    ''' = 1.
    ''' </summary>
    Public Function XPixelInverse(ByVal x As Integer) As Double
        Select Case Me.myScaleMode
            Case EnumScaleMode.XY, EnumScaleMode.LogY
                Try
                    Return x / Me.Width * (Me.myDomain.XMax - Me.myDomain.XMin) + Me.myDomain.XMin
                Catch
                End Try
            Case EnumScaleMode.LogX, EnumScaleMode.LogXY
                Try
                    Return 10 ^ (x / Me.Width * (Math.Log10(Me.myDomain.XMax) - _
                            Math.Log10(Me.myDomain.XMin)) + Math.Log10(Me.myDomain.XMin))
                Catch
                End Try
        End Select
    End Function
    ''' <summary>
    ''' Inverse of YPixel. Row 0 gives YMax and row Me.Height gives YMin.
    ''' </summary>
    Public Function YPixelInverse(ByVal y As Integer) As Double
        Select Case Me.myScaleMode
            Case EnumScaleMode.XY, EnumScaleMode.LogX
                Try
                    Return Me.myDomain.YMax - y / Me.Height * (Me.myDomain.YMax - Me.myDomain.YMin)
                Catch
                End Try
            Case EnumScaleMode.LogY, EnumScaleMode.LogXY
                Try
                    Return 10 ^ (Math.Log10(Me.myDomain.YMax) - _
                            y / Me.Height * (Math.Log10(Me.myDomain.YMax) - Math.Log10(Me.myDomain.YMin)))
                Catch
                End Try
        End Select
    End Function
    ''' <summary>
    ''' Classifies a function value for the boundary scan in DrawNegativeAdd.
    ''' </summary>
    Public Enum EnumSign
        Plus = 0 : Zero : Minus : NaN
    End Enum
    '　符号
    Public Function Sign(ByVal value As Double) As EnumSign
        ' NaN is tested first because every comparison with NaN is False, which would otherwise
        ' put it in Minus.
        If Double.IsNaN(value) = True Then
            Return EnumSign.NaN
        ElseIf value = 0 Then
            Return EnumSign.Zero
        ElseIf value > 0 Then
            Return EnumSign.Plus
        Else
            Return EnumSign.Minus
        End If
    End Function
    '========================================
    'エラーの例外を発生
    Private Function ThrowExceptionBoolean(ByVal errorNumber As Integer) As Boolean
        ' Throws the numbered DrawGraphException when enabled; otherwise returns False, which no
        ' caller in this class checks. Numbers used here: 1 for an explicit curve, 10 and 11 for
        ' the parametric x and y formulas, 20 for polar, 30 for the domain, 31 for DivideMax and
        ' 40 for the inequality.
        If Me.myIsThrowException = True Then Throw New DrawGraphException(errorNumber)
        Return False
    End Function
End Class
