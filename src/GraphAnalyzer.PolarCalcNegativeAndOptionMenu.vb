' Menu handlers on the graph form for a polar curve r(t), for implicit curves f(x, y)=0, and for
' the options dialog and moving or zooming the view. The polar handlers build x = r·cos(t) and y =
' r·sin(t) as formula text from myFormulaPolar.OldFormula. Most of them then ask the Solver for t
' values between Domain.TMin and Domain.TMax, append the results to TextBox1 and pass them to
' ColoringPolar. A result array holding a single NaN means nothing was found. The view handlers
' start from DrawGraph1.Domain, change bounds with linear or log arithmetic depending on
' ScaleMode, assign the domain back and call ReDraw.
Option Strict Off
Option Explicit On 
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Math
Imports System.Drawing.Drawing2D

Partial Public Class GraphAnalyzer
    Inherits System.Windows.Forms.Form

#Region " 内部変数 "
#End Region

#Region " 極座標の計算 "
    ''' <summary>
    ''' Finds the t values where y = r(t)·sin(t) has a local maximum or minimum over the t range,
    ''' and reports r, x and y at each one.
    ''' </summary>
    Private Sub MnuPolarYMaxMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarYMaxMin.Click
        Dim dMaxMins() As Double
        Dim myFX As FofX
        Dim myFY As FofX
        Dim mysolver As New Solver()
        Dim i As Integer
        ' Solver settings come from the shared mySolverProperty, so changes made in the options
        ' dialog apply to every later search.
        mysolver.PropertyAll = mySolverProperty

        TextBox1.Text &= vbCrLf & "y軸方向の極大極小" & vbCrLf

        ' The stored formula text is wrapped in parentheses so r is multiplied as a whole: for r =
        ' 1+cos(t) the x text becomes (1+cos(t))*cos(t), not 1+cos(t)*cos(t), which would parse
        ' differently.
        myFX = myFormulaPolar.Clone()
        myFX.MakeF("(" & myFormulaPolar.OldFormula & ")*cos(t)")
        myFY = myFormulaPolar.Clone()
        myFY.MakeF("(" & myFormulaPolar.OldFormula & ")*sin(t)")

        ' The search covers t from Domain.TMin to Domain.TMax, so extrema outside the drawn t
        ' range are not reported.
        dMaxMins = mysolver.MaxMins(myFY, DrawGraph1.Domain.TMin, DrawGraph1.Domain.TMax, Solver.EnumDirection.Up)

        ' The solver signals "nothing found" with a one-element array whose only value is NaN; any
        ' other array is treated as a list of results.
        If dMaxMins.Length = 1 And Double.IsNaN(dMaxMins(0)) = True Then
            TextBox1.Text &= "ありませんでした。" & vbCrLf
        Else
            For i = 0 To dMaxMins.Length - 1
                ' Results are numbered from 1, and each value is evaluated again with the r, x and
                ' y formulas for the report.
                TextBox1.Text &= "t" & (i + 1) & "=" & dMaxMins(i) & vbCrLf
                TextBox1.Text &= "  r=" & myFormulaPolar.CalcF(dMaxMins(i)) & vbCrLf
                TextBox1.Text &= "  x=" & myFX.CalcF(dMaxMins(i)) & vbCrLf
                TextBox1.Text &= "  y=" & myFY.CalcF(dMaxMins(i)) & vbCrLf
            Next
            ' The x and y formulas go to ColoringPolar along with the t values, so it can work
            ' from the t values alone.
            ColoringPolar(dMaxMins, True, myFX, myFY)
        End If
    End Sub

    ''' <summary>
    ''' Asks for a y value, draws that horizontal line, and lists each t where the curve reaches it,
    ''' with r and x; y is not printed because it equals the input.
    ''' </summary>
    Private Sub MnuPolarCalcX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarCalcX.Click
        Dim blnExit As Boolean = False
        Dim myFofX As FofX = Me.myFormulaPolar.CloneNew()
        Dim y0 As Double
        Dim i As Integer

        ' This evaluator only turns the typed text into a number through F; it is set up
        ' separately from the polar formula it was built from.
        myFofX.SetProperty(True, True, myFofXProperty.TrigonometricalType, "x", "", FofX.EnumFunctionMode.None)

        ' The dialog reopens until the user either cancels or enters text that evaluates; each
        ' pass creates a new input box, so text typed before is not shown again.
        Do
            Dim myInputBox As New FormInputBox()
            Dim dRoots() As Double
            Dim myFX As FofX
            Dim myFY As FofX
            Dim myF As FofX
            Dim mysolver As Solver

            myInputBox.SetProperty("y の値を入力してください。", "xの値の計算")
            Try
                If myInputBox.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    y0 = myFofX.F(myInputBox.Result)
                    ' The line spans the visible x range at height y0 and is drawn before solving,
                    ' so it stays on screen even when no crossing is found.
                    Me.DrawGraph1.DrawSingleLine(Me.DrawGraph1.Domain.XMin, y0, Me.DrawGraph1.Domain.XMax, y0, Color.Green)

                    mysolver = New Solver()
                    mysolver.PropertyAll = mySolverProperty

                    myF = myFormulaPolar.Clone()
                    ' The y value is wrapped in its own parentheses so a negative input stays
                    ' valid: for y = -2 the text becomes "(r)*sin(t)-(-2)" rather than ending in
                    ' "--2". The roots in t are where the curve meets the horizontal line y = y0.
                    myF.MakeF("(" & myFormulaPolar.OldFormula & ")*sin(t)-(" & y0 & ")")

                    ' These x and y formulas feed the report and ColoringPolar, not the root
                    ' search.
                    myFX = myFormulaPolar.Clone()
                    myFX.MakeF("(" & myFormulaPolar.OldFormula & ")*cos(t)")
                    myFY = myFormulaPolar.Clone()
                    myFY.MakeF("(" & myFormulaPolar.OldFormula & ")*sin(t)")

                    TextBox1.Text &= vbCrLf & "xの値の計算" & vbCrLf
                    TextBox1.Text &= "y=" & y0 & vbCrLf

                    ' The roots in t of r(t)·sin(t) − y0 are sought only inside TMin..TMax.
                    dRoots = mysolver.Roots(myF, Me.DrawGraph1.Domain.TMin, Me.DrawGraph1.Domain.TMax, Solver.EnumDirection.Up)

                    If dRoots.Length = 1 And Double.IsNaN(dRoots(0)) = True Then
                        TextBox1.Text &= "ありませんでした。" & vbCrLf
                    Else
                        For i = 0 To dRoots.Length - 1
                            TextBox1.Text &= "t" & (i + 1) & "=" & dRoots(i) & vbCrLf
                            TextBox1.Text &= "  r=" & myFormulaPolar.CalcF(dRoots(i)) & vbCrLf
                            TextBox1.Text &= "  x=" & myFX.CalcF(dRoots(i)) & vbCrLf
                        Next
                        ColoringPolar(dRoots, True, myFX, myFY)
                    End If
                    ' Reaching here, whether or not roots were found, ends the loop.
                    blnExit = True
                Else
                    ' Cancel also ends the loop without drawing anything.
                    blnExit = True
                End If
            Catch ex As BaseFofXException
                ' A formula error leaves blnExit False, so the loop shows the input box again.
                MessageBox.Show(ex.Message)
            End Try
        Loop Until blnExit
    End Sub

    ''' <summary>
    ''' Mirrors the y-value handler with x fixed: it draws a vertical line at x0, solves r(t)·cos(t)
    ''' = x0 and prints y at each root, since x is known.
    ''' </summary>
    Private Sub MnuPolarCalcY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarCalcY.Click
        Dim blnExit As Boolean = False
        Dim myFofX As FofX = Me.myFormulaPolar.CloneNew()
        Dim x0 As Double
        Dim i As Integer

        myFofX.SetProperty(True, True, myFofXProperty.TrigonometricalType, "x", "", FofX.EnumFunctionMode.None)

        Do
            Dim myInputBox As New FormInputBox()
            Dim dRoots() As Double
            Dim myFX As FofX
            Dim myFY As FofX
            Dim myF As FofX
            Dim mysolver As Solver

            myInputBox.SetProperty("x の値を入力してください。", "yの値の計算")
            Try
                If myInputBox.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    x0 = myFofX.F(myInputBox.Result)
                    ' The line runs from the bottom to the top of the visible y range.
                    Me.DrawGraph1.DrawSingleLine(x0, Me.DrawGraph1.Domain.YMin, x0, Me.DrawGraph1.Domain.YMax, Color.Green)

                    mysolver = New Solver()
                    mysolver.PropertyAll = mySolverProperty

                    myF = myFormulaPolar.Clone()
                    ' This uses the same construction as the x calculation, but with cos: the
                    ' roots are where the curve crosses the vertical line x = x0.
                    myF.MakeF("(" & myFormulaPolar.OldFormula & ")*cos(t)-(" & x0 & ")")

                    myFX = myFormulaPolar.Clone()
                    myFX.MakeF("(" & myFormulaPolar.OldFormula & ")*cos(t)")
                    myFY = myFormulaPolar.Clone()
                    myFY.MakeF("(" & myFormulaPolar.OldFormula & ")*sin(t)")

                    TextBox1.Text &= vbCrLf & "yの値の計算" & vbCrLf
                    TextBox1.Text &= "x=" & x0 & vbCrLf

                    ' This uses the same t range and the same NaN convention as the other
                    ' searches.
                    dRoots = mysolver.Roots(myF, Me.DrawGraph1.Domain.TMin, Me.DrawGraph1.Domain.TMax, Solver.EnumDirection.Up)

                    If dRoots.Length = 1 And Double.IsNaN(dRoots(0)) = True Then
                        TextBox1.Text &= "ありませんでした。" & vbCrLf
                    Else
                        For i = 0 To dRoots.Length - 1
                            TextBox1.Text &= "t" & (i + 1) & "=" & dRoots(i) & vbCrLf
                            TextBox1.Text &= "  r=" & myFormulaPolar.CalcF(dRoots(i)) & vbCrLf
                            TextBox1.Text &= "  y=" & myFY.CalcF(dRoots(i)) & vbCrLf
                        Next
                        ColoringPolar(dRoots, True, myFX, myFY)
                    End If
                    blnExit = True
                Else
                    blnExit = True
                End If
            Catch ex As BaseFofXException
                MessageBox.Show(ex.Message)
            End Try
        Loop Until blnExit
    End Sub

    ''' <summary>
    ''' Asks for a radius r0 and finds each t where r(t) equals it. It prints x and y rather than r,
    ''' which is already known. For example, with r = 2·cos(t) and r0 = 1 the roots are where cos(t)
    ''' = 1/2, such as t = ±π/3 when they lie in the t range.
    ''' </summary>
    Private Sub MnuPolarCalcT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarCalcT.Click
        Dim blnExit As Boolean = False
        Dim myFofX As FofX = Me.myFormulaPolar.CloneNew()
        Dim r0 As Double
        Dim i As Integer

        myFofX.SetProperty(True, True, myFofXProperty.TrigonometricalType, "x", "", FofX.EnumFunctionMode.None)

        Do
            Dim myInputBox As New FormInputBox()
            Dim dRoots() As Double
            Dim myFX As FofX
            Dim myFY As FofX
            Dim myF As FofX
            Dim mysolver As Solver

            myInputBox.SetProperty("r の値を入力してください。", "tの値の計算")
            Try
                If myInputBox.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    r0 = myFofX.F(myInputBox.Result)
                    ' The circle of radius r0 around the origin marks every point at distance r0.
                    Me.DrawGraph1.DrawCircle(0, 0, r0, Color.Green)

                    mysolver = New Solver()
                    mysolver.PropertyAll = mySolverProperty

                    myF = myFormulaPolar.Clone()
                    ' Both r and r0 are parenthesised for the same reason as the y case, so a
                    ' negative r0 still produces valid text.
                    myF.MakeF("(" & myFormulaPolar.OldFormula & ")-(" & r0 & ")")

                    myFX = myFormulaPolar.Clone()
                    myFX.MakeF("(" & myFormulaPolar.OldFormula & ")*cos(t)")
                    myFY = myFormulaPolar.Clone()
                    myFY.MakeF("(" & myFormulaPolar.OldFormula & ")*sin(t)")

                    TextBox1.Text &= vbCrLf & "tの値の計算" & vbCrLf
                    TextBox1.Text &= "r=" & r0 & vbCrLf

                    dRoots = mysolver.Roots(myF, Me.DrawGraph1.Domain.TMin, Me.DrawGraph1.Domain.TMax, Solver.EnumDirection.Up)

                    If dRoots.Length = 1 And Double.IsNaN(dRoots(0)) = True Then
                        TextBox1.Text &= "ありませんでした。" & vbCrLf
                    Else
                        For i = 0 To dRoots.Length - 1
                            TextBox1.Text &= "t" & (i + 1) & "=" & dRoots(i) & vbCrLf
                            TextBox1.Text &= "  x=" & myFX.CalcF(dRoots(i)) & vbCrLf
                            TextBox1.Text &= "  y=" & myFY.CalcF(dRoots(i)) & vbCrLf
                        Next
                        ' Points on the circle are passed to ColoringPolar in the same way as in
                        ' the other searches.
                        ColoringPolar(dRoots, True, myFX, myFY)
                    End If
                    blnExit = True
                Else
                    blnExit = True
                End If
            Catch ex As BaseFofXException
                MessageBox.Show(ex.Message)
            End Try
        Loop Until blnExit
    End Sub

    ''' <summary>
    ''' Evaluates the curve at a single t given by the user, with no solving. It prints r, x and y
    ''' and passes that t to ColoringPolar with False in place of the True used by the searches.
    ''' </summary>
    Private Sub MnuPolarCalcR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarCalcR.Click
        Dim blnExit As Boolean = False
        Dim myFofX As FofX = Me.myFormulaPolar.CloneNew()
        Dim t0 As Double

        myFofX.SetProperty(True, True, myFofXProperty.TrigonometricalType, "x", "", FofX.EnumFunctionMode.None)

        Do
            Dim myInputBox As New FormInputBox()
            Dim dRoots() As Double
            Dim myFX As FofX
            Dim myFY As FofX

            myInputBox.SetProperty("t の値を入力してください。", "rの値の計算")
            Try
                If myInputBox.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    t0 = myFofX.F(myInputBox.Result)
                    ' The single t is put into a one-element array so the array-based
                    ' ColoringPolar call and the report code can be reused.
                    ReDim dRoots(0)
                    dRoots(0) = t0

                    myFX = myFormulaPolar.Clone()
                    myFX.MakeF("(" & myFormulaPolar.OldFormula & ")*cos(t)")
                    myFY = myFormulaPolar.Clone()
                    myFY.MakeF("(" & myFormulaPolar.OldFormula & ")*sin(t)")

                    ' Here ColoringPolar runs before the text report, the reverse of the order in
                    ' the search handlers.
                    ColoringPolar(dRoots, False, myFX, myFY)

                    TextBox1.Text &= vbCrLf & "rの値の計算" & vbCrLf
                    TextBox1.Text &= "t=" & dRoots(0) & vbCrLf
                    TextBox1.Text &= "  r=" & myFormulaPolar.CalcF(dRoots(0)) & vbCrLf
                    TextBox1.Text &= "  x=" & myFX.CalcF(dRoots(0)) & vbCrLf
                    TextBox1.Text &= "  y=" & myFY.CalcF(dRoots(0)) & vbCrLf

                    blnExit = True
                Else
                    blnExit = True
                End If
            Catch ex As BaseFofXException
                MessageBox.Show(ex.Message)
            End Try
        Loop Until blnExit
    End Sub
#End Region

#Region " 陰関数のグラフを描く "
    ''' <summary>
    ''' Reads f(x, y) from the user and passes it to DrawGraph1.DrawNegativeAdd, which plots f(x,
    ''' y)=0 in the chosen implicit-curve color.
    ''' </summary>
    Private Sub MnuNegativeAddFormula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuNegativeAddFormula.Click
        Dim blnExit As Boolean
        Dim myf As New FofX()
        Dim str As String = ""

        ' The evaluator is set up with "xy" and Defined mode, unlike the single-value evaluators
        ' above that use "" and None.
        myf.SetProperty(True, True, myFofXProperty.TrigonometricalType, "x", "xy", FofX.EnumFunctionMode.Defined)
        blnExit = False
        Do
            Dim myInputBox As New FormInputBox()
            ' The last entered text is offered as the default, so after a parse error the user
            ' edits the previous entry instead of retyping it.
            myInputBox.SetProperty("関数式 f(x, y)=0 のf(x, y)を入力してください。", "関数式の入力", str)
            Try
                If myInputBox.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ' The text is saved before MakeF, so it is kept for the next dialog even when
                    ' MakeF throws.
                    str = myInputBox.Result
                    myf.MakeF(myInputBox.Result)
                    ' IsThrowException is turned off only after MakeF succeeds, so parse errors
                    ' still reach the Catch below.
                    myf.IsThrowException = False
                    Me.DrawGraph1.DrawNegativeAdd(myf, Me.myColorNegativeAdd)
                    blnExit = True
                Else
                    blnExit = True
                End If
            Catch ex As BaseFofXException
                MessageBox.Show(ex.Message)
            End Try
        Loop Until blnExit

    End Sub

    ''' <summary>
    ''' The color dialog opens on the current implicit-curve color; Cancel leaves it unchanged.
    ''' </summary>
    Private Sub MnuNegativeAddColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuNegativeAddColor.Click

        Me.ColorDialog1.Color = Me.myColorNegativeAdd
        If Me.ColorDialog1.ShowDialog() = DialogResult.OK Then
            Me.myColorNegativeAdd = Me.ColorDialog1.Color
        End If
    End Sub

#End Region

#Region " オプション関連 "
    ''' <summary>
    ''' Opens the options dialog with the current formula, solver and drawing settings. On OK it
    ''' stores the new settings and redraws, then syncs the toolbar and menu checks with the drawing
    ''' mode either way.
    ''' </summary>
    Private Sub MnuOptionOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionOption.Click
        Dim myFormOption As FormOption
        ' The mode is read before the dialog so a switch from Defined to One can be detected after
        ' OK.
        Dim enmPrev As FofX.EnumFunctionMode = DrawGraph1.FunctionMode

        myFormOption = New FormOption()
        myFormOption.Icon = Me.Icon
        myFormOption.FofXProperty = myFofXProperty
        myFormOption.SolverProperty = mySolverProperty
        myFormOption.DrawGraphProperty = DrawGraph1.PropertyAll
        myFormOption.DrawGraphSize = Me.DrawGraph1.Size
        If myFormOption.ShowDialog = Windows.Forms.DialogResult.OK Then
            myFofXProperty = myFormOption.FofXProperty
            mySolverProperty = myFormOption.SolverProperty
            DrawGraph1.PropertyAll = myFormOption.DrawGraphProperty

            ' When the a, b variables are turned off, every stored formula and its status-bar text
            ' is cleared, and the message tells the user why.
            If enmPrev = FofX.EnumFunctionMode.Defined And DrawGraph1.FunctionMode = FofX.EnumFunctionMode.One Then
                MessageBox.Show("変数「a b」不使用に変更されたので、関数式を削除します。")
                myFormulaXY.MakeF("")
                myFormulaParaX.MakeF("")
                myFormulaParaY.MakeF("")
                myFormulaPolar.MakeF("")

                StatusBarPanelFormulaXY.Text = ""
                StatusBarPanelFormulaParaX.Text = ""
                StatusBarPanelFormulaParaY.Text = ""
                StatusBarPanelFormulaPolar.Text = ""
            End If
            ' ReDraw runs only after OK; Cancel leaves the graph as it was.
            ReDraw()
        End If

        ' This runs after both OK and Cancel, so the AB button and Panel1 always follow the
        ' current FunctionMode.
        If DrawGraph1.FunctionMode = FofX.EnumFunctionMode.Defined Then
            ToolBarAB.Checked = True
            Panel1.Enabled = True
        Else
            ToolBarAB.Checked = False
            Panel1.Enabled = False
        End If

        ' All eight scale checks are cleared first so exactly one toolbar button and one menu item
        ' end up checked.
        ToolBarXY.Checked = False
        ToolBarLogY.Checked = False
        ToolBarLogX.Checked = False
        ToolBarLogXY.Checked = False
        MnuOptionScaleXY.Checked = False
        MnuOptionScaleLogY.Checked = False
        MnuOptionScaleLogX.Checked = False
        MnuOptionScaleLogXY.Checked = False

        Select Case DrawGraph1.ScaleMode
            Case DrawGraph.EnumScaleMode.XY
                ToolBarXY.Checked = True
                MnuOptionScaleXY.Checked = True
            Case DrawGraph.EnumScaleMode.LogY
                ToolBarLogY.Checked = True
                MnuOptionScaleLogY.Checked = True
            Case DrawGraph.EnumScaleMode.LogX
                ToolBarLogX.Checked = True
                MnuOptionScaleLogX.Checked = True
            ' Case Else covers LogXY and any other ScaleMode value.
            Case Else
                ToolBarLogXY.Checked = True
                MnuOptionScaleLogXY.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Moves the view up by 1/2 of the y range when MnuOptionMoveWidely is checked, otherwise by
    ''' 1/10. For y from 0 to 10 the normal step gives 1 to 11, and the wide step gives 5 to 15.
    ''' </summary>
    Private Sub MnuOptionUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionUp.Click
        ' TempDomain starts from the current domain, so the x and t bounds pass through unchanged
        ' when it is assigned back.
        Dim TempDomain As DrawGraph.StructureDomain = DrawGraph1.Domain()
        Dim Scale As Double

        If MnuOptionMoveWidely.Checked Then
            Scale = 2
        Else
            Scale = 10
        End If

        Select Case DrawGraph1.ScaleMode
            Case DrawGraph.EnumScaleMode.XY, DrawGraph.EnumScaleMode.LogX
                ' Both bounds are computed from DrawGraph1.Domain() rather than TempDomain, so
                ' each uses the old width and the window moves without changing size.
                TempDomain.YMax = DrawGraph1.Domain().YMax + (DrawGraph1.Domain().YMax - DrawGraph1.Domain().YMin) / Scale
                TempDomain.YMin = DrawGraph1.Domain().YMin + (DrawGraph1.Domain().YMax - DrawGraph1.Domain().YMin) / Scale
            Case DrawGraph.EnumScaleMode.LogY, DrawGraph.EnumScaleMode.LogXY
                ' On a log y axis the shift is applied to log10 of the bounds: y from 1 to 100
                ' spans 2 decades, so a 1/10 step gives about 1.585 to 158.5. The bounds must be
                ' positive for Log10.
                TempDomain.YMax = 10 ^ (Log10(DrawGraph1.Domain().YMax) + (Log10(DrawGraph1.Domain().YMax) - Log10(DrawGraph1.Domain().YMin)) / Scale)
                TempDomain.YMin = 10 ^ (Log10(DrawGraph1.Domain().YMin) + (Log10(DrawGraph1.Domain().YMax) - Log10(DrawGraph1.Domain().YMin)) / Scale)
        End Select

        DrawGraph1.Domain = TempDomain
        ReDraw()
    End Sub

    ''' <summary>
    ''' Moves the view down, mirroring the up handler with the step subtracted.
    ''' </summary>
    Private Sub MnuOptionDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionDown.Click
        Dim TempDomain As DrawGraph.StructureDomain = DrawGraph1.Domain()
        Dim Scale As Double

        If MnuOptionMoveWidely.Checked Then
            Scale = 2
        Else
            Scale = 10
        End If

        Select Case DrawGraph1.ScaleMode
            Case DrawGraph.EnumScaleMode.XY, DrawGraph.EnumScaleMode.LogX
                TempDomain.YMax = DrawGraph1.Domain().YMax - (DrawGraph1.Domain().YMax - DrawGraph1.Domain().YMin) / Scale
                TempDomain.YMin = DrawGraph1.Domain().YMin - (DrawGraph1.Domain().YMax - DrawGraph1.Domain().YMin) / Scale
            Case DrawGraph.EnumScaleMode.LogY, DrawGraph.EnumScaleMode.LogXY
                TempDomain.YMax = 10 ^ (Log10(DrawGraph1.Domain().YMax) - (Log10(DrawGraph1.Domain().YMax) - Log10(DrawGraph1.Domain().YMin)) / Scale)
                TempDomain.YMin = 10 ^ (Log10(DrawGraph1.Domain().YMin) - (Log10(DrawGraph1.Domain().YMax) - Log10(DrawGraph1.Domain().YMin)) / Scale)
        End Select

        DrawGraph1.Domain = TempDomain
        ReDraw()
    End Sub

    ''' <summary>
    ''' Moves the view right. The x axis is linear in the XY and LogY modes and logarithmic in LogX
    ''' and LogXY.
    ''' </summary>
    Private Sub MnuOptionRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionRight.Click
        Dim TempDomain As DrawGraph.StructureDomain = DrawGraph1.Domain()
        Dim Scale As Double

        If MnuOptionMoveWidely.Checked Then
            Scale = 2
        Else
            Scale = 10
        End If

        Select Case DrawGraph1.ScaleMode
            Case DrawGraph.EnumScaleMode.XY, DrawGraph.EnumScaleMode.LogY
                TempDomain.XMax = DrawGraph1.Domain().XMax + (DrawGraph1.Domain().XMax - DrawGraph1.Domain().XMin) / Scale
                TempDomain.XMin = DrawGraph1.Domain().XMin + (DrawGraph1.Domain().XMax - DrawGraph1.Domain().XMin) / Scale
            Case DrawGraph.EnumScaleMode.LogX, DrawGraph.EnumScaleMode.LogXY
                TempDomain.XMax = 10 ^ (Log10(DrawGraph1.Domain().XMax) + (Log10(DrawGraph1.Domain().XMax) - Log10(DrawGraph1.Domain().XMin)) / Scale)
                TempDomain.XMin = 10 ^ (Log10(DrawGraph1.Domain().XMin) + (Log10(DrawGraph1.Domain().XMax) - Log10(DrawGraph1.Domain().XMin)) / Scale)
        End Select

        DrawGraph1.Domain = TempDomain
        ReDraw()
    End Sub

    ''' <summary>
    ''' Moves the view left, mirroring the right handler.
    ''' </summary>
    Private Sub MnuOptionLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionLeft.Click
        Dim TempDomain As DrawGraph.StructureDomain = DrawGraph1.Domain()

        Dim Scale As Double

        If MnuOptionMoveWidely.Checked Then
            Scale = 2
        Else
            Scale = 10
        End If

        Select Case DrawGraph1.ScaleMode
            Case DrawGraph.EnumScaleMode.XY, DrawGraph.EnumScaleMode.LogY
                TempDomain.XMax = DrawGraph1.Domain().XMax - (DrawGraph1.Domain().XMax - DrawGraph1.Domain().XMin) / Scale
                TempDomain.XMin = DrawGraph1.Domain().XMin - (DrawGraph1.Domain().XMax - DrawGraph1.Domain().XMin) / Scale
            Case DrawGraph.EnumScaleMode.LogX, DrawGraph.EnumScaleMode.LogXY
                TempDomain.XMax = 10 ^ (Log10(DrawGraph1.Domain().XMax) - (Log10(DrawGraph1.Domain().XMax) - Log10(DrawGraph1.Domain().XMin)) / Scale)
                TempDomain.XMin = 10 ^ (Log10(DrawGraph1.Domain().XMin) - (Log10(DrawGraph1.Domain().XMax) - Log10(DrawGraph1.Domain().XMin)) / Scale)
        End Select

        DrawGraph1.Domain = TempDomain
        ReDraw()
    End Sub

    ''' <summary>
    ''' Moves every x and y bound inward by range/Scale, which shrinks the visible area. For x from
    ''' −10 to 10, Scale 20 gives −9 to 9 and Scale 4 gives −5 to 5.
    ''' </summary>
    Private Sub MnuOptionBroaderXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionBroaderXY.Click
        Dim TempDomain As DrawGraph.StructureDomain = DrawGraph1.Domain()
        Dim Scale As Double

        If MnuOptionMoveWidely.Checked Then
            Scale = 4
        Else
            Scale = 20
        End If

        ' Each axis picks linear or log arithmetic on its own, so in LogY mode x shrinks linearly
        ' while y shrinks in decades.
        Select Case DrawGraph1.ScaleMode
            Case DrawGraph.EnumScaleMode.XY, DrawGraph.EnumScaleMode.LogY
                TempDomain.XMax = DrawGraph1.Domain().XMax - (DrawGraph1.Domain().XMax - DrawGraph1.Domain().XMin) / Scale
                TempDomain.XMin = DrawGraph1.Domain().XMin + (DrawGraph1.Domain().XMax - DrawGraph1.Domain().XMin) / Scale
            Case DrawGraph.EnumScaleMode.LogX, DrawGraph.EnumScaleMode.LogXY
                TempDomain.XMax = 10 ^ (Log10(DrawGraph1.Domain().XMax) - (Log10(DrawGraph1.Domain().XMax) - Log10(DrawGraph1.Domain().XMin)) / Scale)
                TempDomain.XMin = 10 ^ (Log10(DrawGraph1.Domain().XMin) + (Log10(DrawGraph1.Domain().XMax) - Log10(DrawGraph1.Domain().XMin)) / Scale)
        End Select
        Select Case DrawGraph1.ScaleMode
            Case DrawGraph.EnumScaleMode.XY, DrawGraph.EnumScaleMode.LogX
                TempDomain.YMax = DrawGraph1.Domain().YMax - (DrawGraph1.Domain().YMax - DrawGraph1.Domain().YMin) / Scale
                TempDomain.YMin = DrawGraph1.Domain().YMin + (DrawGraph1.Domain().YMax - DrawGraph1.Domain().YMin) / Scale
            Case DrawGraph.EnumScaleMode.LogY, DrawGraph.EnumScaleMode.LogXY
                TempDomain.YMax = 10 ^ (Log10(DrawGraph1.Domain().YMax) - (Log10(DrawGraph1.Domain().YMax) - Log10(DrawGraph1.Domain().YMin)) / Scale)
                TempDomain.YMin = 10 ^ (Log10(DrawGraph1.Domain().YMin) + (Log10(DrawGraph1.Domain().YMax) - Log10(DrawGraph1.Domain().YMin)) / Scale)
        End Select

        DrawGraph1.Domain = TempDomain
        ReDraw()
    End Sub

    ''' <summary>
    ''' Moves every bound outward by range/Scale, so −10 to 10 becomes −11 to 11. It does not
    ''' exactly undo the inward zoom: −9 to 9 has width 18, which becomes −9.9 to 9.9.
    ''' </summary>
    Private Sub MnuOptionNarrowerXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionNarrowerXY.Click
        Dim TempDomain As DrawGraph.StructureDomain = DrawGraph1.Domain()
        Dim Scale As Double

        If MnuOptionMoveWidely.Checked Then
            Scale = 4
        Else
            Scale = 20
        End If

        Select Case DrawGraph1.ScaleMode
            Case DrawGraph.EnumScaleMode.XY, DrawGraph.EnumScaleMode.LogY
                TempDomain.XMax = DrawGraph1.Domain().XMax + (DrawGraph1.Domain().XMax - DrawGraph1.Domain().XMin) / Scale
                TempDomain.XMin = DrawGraph1.Domain().XMin - (DrawGraph1.Domain().XMax - DrawGraph1.Domain().XMin) / Scale
            Case DrawGraph.EnumScaleMode.LogX, DrawGraph.EnumScaleMode.LogXY
                TempDomain.XMax = 10 ^ (Log10(DrawGraph1.Domain().XMax) + (Log10(DrawGraph1.Domain().XMax) - Log10(DrawGraph1.Domain().XMin)) / Scale)
                TempDomain.XMin = 10 ^ (Log10(DrawGraph1.Domain().XMin) - (Log10(DrawGraph1.Domain().XMax) - Log10(DrawGraph1.Domain().XMin)) / Scale)
        End Select
        Select Case DrawGraph1.ScaleMode
            Case DrawGraph.EnumScaleMode.XY, DrawGraph.EnumScaleMode.LogX
                TempDomain.YMax = DrawGraph1.Domain().YMax + (DrawGraph1.Domain().YMax - DrawGraph1.Domain().YMin) / Scale
                TempDomain.YMin = DrawGraph1.Domain().YMin - (DrawGraph1.Domain().YMax - DrawGraph1.Domain().YMin) / Scale
            Case DrawGraph.EnumScaleMode.LogY, DrawGraph.EnumScaleMode.LogXY
                TempDomain.YMax = 10 ^ (Log10(DrawGraph1.Domain().YMax) + (Log10(DrawGraph1.Domain().YMax) - Log10(DrawGraph1.Domain().YMin)) / Scale)
                TempDomain.YMin = 10 ^ (Log10(DrawGraph1.Domain().YMin) - (Log10(DrawGraph1.Domain().YMax) - Log10(DrawGraph1.Domain().YMin)) / Scale)
        End Select

        ' Only this assignment and ReDraw make the new bounds visible.
        DrawGraph1.Domain = TempDomain
        ReDraw()
    End Sub
#End Region

End Class
