' Menu handlers of GraphAnalyzer that analyse the parametric curve (x(t), y(t)) and the polar
' curve r=f(t) drawn in DrawGraph1. Each analysis handler builds a fresh Solver from the shared
' settings in mySolverProperty and searches t over DrawGraph1.Domain.TMin to TMax. It then appends
' a heading and one block per found t to TextBox1 and marks the points through ColoringPara or
' ColoringPolar. The polar handlers get Cartesian components by building the text formulas
' (r)*cos(t) and (r)*sin(t) from myFormulaPolar.OldFormula on clones of that formula. The input
' handlers keep reopening a FormInputBox while a BaseFofXException is raised, showing its message
' each time, and stop on accepted input or Cancel.
Option Strict On

Imports SlideRuleDesigner

Partial Public Class GraphAnalyzer
    Inherits System.Windows.Forms.Form


    ' y軸方向の極小
    Private Sub MnuParaYMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuParaYMin.Click
        ' Finds the t where y(t) has a local minimum by giving only the y formula to Solver.Mins;
        ' x(t) is evaluated afterwards just for the report.
        Dim RootArr() As Double
        Dim mySolver As New Solver
        Dim N As Integer

        ' A new Solver is built on each click, so a change to mySolverProperty takes effect on the
        ' next menu use.
        mySolver.PropertyAll = mySolverProperty

        TextBox1.Text &= vbCrLf & "y軸方向の極小" & vbCrLf
        RootArr = mySolver.Mins(myFormulaParaY, _
                        DrawGraph1.Domain.TMin, _
                        DrawGraph1.Domain.TMax, Solver.EnumDirection.Up)
        ' A result of exactly one NaN element is read as nothing found; any other array is printed
        ' element by element, numbered from t1.
        If (RootArr.Length = 1) And (Double.IsNaN(RootArr(0))) = True Then
            TextBox1.Text &= "ありませんでした。" & vbCrLf
        Else
            For N = 0 To RootArr.Length - 1
                ' For example, with y(t)=t^2-2t and 1 inside the t domain, this prints t1=1, then
                ' x(1), then y=-1.
                TextBox1.Text &= "t" & CStr(N + 1) & "=" & CStr(RootArr(N)) & vbCrLf
                TextBox1.Text &= "  x=" & CStr(myFormulaParaX.CalcF(RootArr(N))) & vbCrLf
                TextBox1.Text &= "  y=" & CStr(myFormulaParaY.CalcF(RootArr(N))) & vbCrLf

            Next
            ' Every solver-based handler passes True here; MnuParaCalcFromT_Click passes False for
            ' its single typed t.
            ColoringPara(RootArr, True)
        End If

    End Sub

    ' y軸方向の極大極小
    Private Sub MnuParaYMaxMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuParaYMaxMin.Click
        Dim RootArr() As Double
        Dim mySolver As New Solver
        Dim N As Integer

        mySolver.PropertyAll = mySolverProperty

        TextBox1.Text &= vbCrLf & "y軸方向の極大極小" & vbCrLf
        ' Same flow as the minimum handler, but MaxMins returns maxima and minima of y(t) in one
        ' array, and the printout does not label which is which.
        RootArr = mySolver.MaxMins(myFormulaParaY, _
                        DrawGraph1.Domain.TMin, _
                        DrawGraph1.Domain.TMax, Solver.EnumDirection.Up)
        If (RootArr.Length = 1) And (Double.IsNaN(RootArr(0))) = True Then
            TextBox1.Text &= "ありませんでした。" & vbCrLf
        Else
            For N = 0 To RootArr.Length - 1
                TextBox1.Text &= "t" & CStr(N + 1) & "=" & CStr(RootArr(N)) & vbCrLf
                TextBox1.Text &= "  x=" & CStr(myFormulaParaX.CalcF(RootArr(N))) & vbCrLf
                TextBox1.Text &= "  y=" & CStr(myFormulaParaY.CalcF(RootArr(N))) & vbCrLf

            Next
            ColoringPara(RootArr, True)
        End If
    End Sub


    ' パラメーター表示で、 x の値を入力し、 y の値を計算する。
    Private Sub MnuParaCalcX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuParaCalcX.Click
        ' Stays False while an input raises BaseFofXException, so the Do loop opens the box again;
        ' OK with valid input or Cancel sets it True.
        Dim MyEnd As Boolean = False

        Dim myFofX As FofX
        ' Copy of the x formula's parser, reset to variable x with no function mode, used only to
        ' turn the typed text into a number through F.
        myFofX = myFormulaParaX.CloneNew
        myFofX.SetProperty(True, True, myFofXProperty.TrigonometricalType, "x", "", FofX.EnumFunctionMode.None)

        Do Until MyEnd = True
            Dim FormInputBox1 As New FormInputBox
            FormInputBox1.SetProperty("y の値を入力してください。", "xの値の計算")
            Try
                If FormInputBox1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    ' The typed value is a y target; a green horizontal line at that height is
                    ' drawn across the whole x range before any root search.
                    Dim y0 As Double = myFofX.F(FormInputBox1.Result)
                    DrawGraph1.DrawSingleLine( _
                   DrawGraph1.Domain.XMin, y0, DrawGraph1.Domain.XMax, y0, Color.Green) '緑色で描く
                    Dim Solver1 As New Solver
                    Solver1.PropertyAll = mySolverProperty
                    Dim fy As FofX = myFormulaParaY.Clone
                    ' Builds y(t)-(y0) as text so the roots are the t where the curve reaches
                    ' height y0. With y(t)=t^2 and y0=4 the roots are t=-2 and t=2 if both lie in
                    ' the domain. The parentheses keep a negative target intact: y0=-1 gives
                    ' t^2-(-1), not t^2--1.
                    fy.MakeF(myFormulaParaY.OldFormula & "-(" & y0 & ")")
                    Dim RootArr() As Double

                    TextBox1.Text &= vbCrLf & "xの値の計算" & vbCrLf
                    TextBox1.Text &= "y=" & y0 & vbCrLf
                    ' Only t inside TMin..TMax is searched, so crossings outside the current
                    ' domain are not reported.
                    RootArr = Solver1.Roots(fy, _
                                                DrawGraph1.Domain.TMin, _
                                                DrawGraph1.Domain.TMax, Solver.EnumDirection.Up)
                    Dim N As Integer
                    If (RootArr.Length = 1) And (Double.IsNaN(RootArr(0))) = True Then
                        TextBox1.Text &= "ありませんでした。" & vbCrLf
                    Else
                        For N = 0 To RootArr.Length - 1
                            TextBox1.Text &= "t" & CStr(N + 1) & "=" & CStr(RootArr(N)) & vbCrLf
                            ' Only x is printed because y at each root equals the typed y0, up to
                            ' solver precision.
                            TextBox1.Text &= "  x=" & CStr(myFormulaParaX.CalcF(RootArr(N))) & vbCrLf

                        Next
                        ColoringPara(RootArr, True)
                    End If
                    ' The loop ends after a completed search, whether or not any root was found.
                    MyEnd = True
                Else
                    MyEnd = True
                End If
            Catch ex As BaseFofXException
                ' MyEnd stays False, so a new box opens; it starts empty rather than with the
                ' rejected text.
                MessageBox.Show(ex.Message)
            End Try
        Loop
    End Sub

    ' パラメーター表示で、 y の値を入力し、 x の値を計算する。
    Private Sub MnuParaCalcY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuParaCalcY.Click
        Dim MyEnd As Boolean = False

        Dim myFofX As FofX
        myFofX = myFormulaParaX.CloneNew
        myFofX.SetProperty(True, True, myFofXProperty.TrigonometricalType, "x", "", FofX.EnumFunctionMode.None)

        Do Until MyEnd = True
            Dim FormInputBox1 As New FormInputBox
            FormInputBox1.SetProperty("x の値を入力してください。", "yの値の計算")
            Try
                If FormInputBox1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    ' Mirror of MnuParaCalcX_Click: the typed value is an x target, marked by a
                    ' green vertical line across the y range.
                    Dim x0 As Double = myFofX.F(FormInputBox1.Result)
                    DrawGraph1.DrawSingleLine( _
                    x0, DrawGraph1.Domain.YMin, x0, DrawGraph1.Domain.YMax, Color.Green) '緑色で描く
                    Dim Solver1 As New Solver
                    Solver1.PropertyAll = mySolverProperty
                    Dim fx As FofX = myFormulaParaX.Clone
                    ' Roots of x(t)-(x0) are the t where the curve meets the vertical line x=x0;
                    ' with x(t)=cos(t) and x0=0 they are π/2 plus multiples of π within the
                    ' domain.
                    fx.MakeF(myFormulaParaX.OldFormula & "-(" & x0 & ")")
                    Dim RootArr() As Double

                    TextBox1.Text &= vbCrLf & "yの値の計算" & vbCrLf
                    TextBox1.Text &= "x=" & x0 & vbCrLf
                    RootArr = Solver1.Roots(fx, _
                                                DrawGraph1.Domain.TMin, _
                                                DrawGraph1.Domain.TMax, Solver.EnumDirection.Up)
                    Dim N As Integer
                    If (RootArr.Length = 1) And (Double.IsNaN(RootArr(0))) = True Then
                        TextBox1.Text &= "ありませんでした。" & vbCrLf
                    Else
                        For N = 0 To RootArr.Length - 1
                            TextBox1.Text &= "t" & CStr(N + 1) & "=" & CStr(RootArr(N)) & vbCrLf
                            ' Only y is printed since x at these t equals x0.
                            TextBox1.Text &= "  y=" & CStr(myFormulaParaY.CalcF(RootArr(N))) & vbCrLf

                        Next
                        ColoringPara(RootArr, True)
                    End If
                    MyEnd = True
                Else
                    MyEnd = True
                End If
            Catch ex As BaseFofXException
                MessageBox.Show(ex.Message)
            End Try
        Loop
    End Sub

    ' パラメーター表示で、t の値を入力し、 点の (x,y) を計算する。
    Private Sub MnuParaCalcFromT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuParaCalcFromT.Click
        Dim MyEnd As Boolean = False

        Dim RootArr() As Double

        Dim myFofX As FofX
        myFofX = myFormulaParaX.CloneNew
        myFofX.SetProperty(True, True, myFofXProperty.TrigonometricalType, "x", "", FofX.EnumFunctionMode.None)


        Do Until MyEnd = True
            Dim FormInputBox1 As New FormInputBox
            FormInputBox1.SetProperty("t の値を入力してください。", "tの値による点の計算")
            Try
                If FormInputBox1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    ' The typed t is used directly as the parameter with no solver; it goes into a
                    ' one-element array because ColoringPara takes an array.
                    Dim t0 As Double = myFofX.F(FormInputBox1.Result)
                    ReDim RootArr(0)
                    RootArr(0) = t0
                    ' Colouring is done before the text is appended, and with False rather than
                    ' the True the solver handlers pass.
                    ColoringPara(RootArr, False)    '点に色を塗る
                    TextBox1.Text &= vbCrLf & "tの値による点の計算" & vbCrLf
                    TextBox1.Text &= "t=" & CStr(RootArr(0)) & vbCrLf
                    ' x and y are evaluated from the stored formulas at t0 even when t0 lies
                    ' outside TMin..TMax, since no domain check is made.
                    TextBox1.Text &= "  x=" & CStr(myFormulaParaX.CalcF(RootArr(0))) & vbCrLf
                    TextBox1.Text &= "  y=" & CStr(myFormulaParaY.CalcF(RootArr(0))) & vbCrLf
                    MyEnd = True
                Else
                    MyEnd = True
                End If
            Catch ex As BaseFofXException
                MessageBox.Show(ex.Message)
            End Try
        Loop
    End Sub


    ' 関数式のクリック：r=f(t) のf(t)を入力して描く
    Private Sub MnuPolarFormula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarFormula.Click
        Dim MyEnd As Boolean
        Dim strFormula, strOldFormula As String

        ' strOldFormula keeps the formula from before the dialog, so Cancel can put it back.
        ' strFormula keeps the last text typed.
        strOldFormula = myFormulaPolar.OldFormula
        strFormula = strOldFormula

        MyEnd = False
        Do Until MyEnd = True
            Dim FormInputBox1 As New FormInputBox
            ' The box opens with strFormula, so after a rejected entry the user edits the same
            ' text instead of retyping it.
            FormInputBox1.SetProperty("関数式 r=f(t) のf(t)を入力してください。", "関数式の入力", strFormula)
            Try
                If FormInputBox1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    ' Recorded before FormulaPolar runs, so if that call throws, the next box
                    ' still shows what was typed.
                    strFormula = FormInputBox1.Result
                    FormulaPolar(FormInputBox1.Result)
                    MyEnd = True
                Else
                    Try
                        ' Cancel re-applies the formula from before the dialog, and any failure
                        ' here is swallowed so Cancel always ends the loop.
                        FormulaPolar(strOldFormula)
                    Catch
                    End Try
                    MyEnd = True
                End If
            Catch ex As BaseFofXException
                MessageBox.Show(ex.Message)
            End Try
        Loop
    End Sub

    ' 関数式の削除
    Private Sub MnuPolarDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarDelete.Click
        ' Resets the polar formula text, blanks its status bar label and redraws;
        ' PolarEnable(False) is called last, after the redraw.
        myFormulaPolar.MakeF("")
        StatusBarPanelFormulaPolar.Text = ""
        ReDraw()
        PolarEnable(False)
    End Sub


    ' 関数色の設定
    Private Sub MnuPolarColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarColor.Click
        ' The dialog opens on the current polar colour; only OK changes myColorPolar and redraws,
        ' so Cancel leaves the graph as it was.
        ColorDialog1.Color = myColorPolar 'デフォルトの色を設定します。
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            myColorPolar = ColorDialog1.Color
            ReDraw()
        End If
    End Sub

    ''' <summary>
    ''' Unlike MnuPolarColor_Click, no redraw follows: the chosen colour is only used by later calls
    ''' to MnuPolarAddFormula_Click, and nothing already on screen is repainted.
    ''' </summary>
    Private Sub MnuPolarAddColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarAddColor.Click
        ColorDialog1.Color = myColorPolarAdd 'デフォルトの色を設定します。
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            myColorPolarAdd = ColorDialog1.Color
        End If
    End Sub

    ' 関数追加
    Private Sub MnuPolarAddFormula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarAddFormula.Click
        Dim MyEnd As Boolean
        ' A separate formula object, so drawing an extra curve leaves myFormulaPolar unchanged.
        Dim EditFormula As New FofX
        Dim strFormula As String = ""
        ' Configured with t as its variable, matching r=f(t).
        EditFormula.SetProperty(True, True, myFofXProperty.TrigonometricalType, "t", "t", FofX.EnumFunctionMode.One)
        MyEnd = False
        Do Until MyEnd = True
            Dim FormInputBox1 As New FormInputBox
            FormInputBox1.SetProperty("関数式 r=f(t) のf(t)を入力してください。", "関数式の入力", strFormula)
            Try
                If FormInputBox1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    strFormula = FormInputBox1.Result
                    EditFormula.MakeF(FormInputBox1.Result)
                    ' The flag is cleared only after MakeF has run, so a parse error still raises
                    ' BaseFofXException into the Catch below and the box reopens with the typed
                    ' text.
                    EditFormula.IsThrowException = False
                    DrawGraph1.DrawPolarAdd(EditFormula, myColorPolarAdd)
                    MyEnd = True
                Else
                    MyEnd = True
                End If

            Catch ex As BaseFofXException
                MessageBox.Show(ex.Message)
            End Try
        Loop
    End Sub

    ' x軸交点の表示
    Private Sub MnuPolarRootX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarRootX.Click
        ' Crossings with the x axis are the t where y=r(t)sin(t) is zero; fx is built only to
        ' report x and to be passed on for the marks.
        Dim RootArr() As Double
        Dim fx, fy As FofX
        Dim mySolver As New Solver
        Dim N As Integer

        mySolver.PropertyAll = mySolverProperty

        TextBox1.Text &= vbCrLf & "x軸との交点" & vbCrLf
        fx = myFormulaPolar.Clone()
        ' Wrapping the old formula in parentheses keeps the product correct for sums: r=1+t
        ' becomes (1+t)*cos(t), not 1+t*cos(t).
        fx.MakeF("(" & myFormulaPolar.OldFormula & ")*cos(t)")
        fy = myFormulaPolar.Clone()
        fy.MakeF("(" & myFormulaPolar.OldFormula & ")*sin(t)")
        ' Roots of fy include t where r(t)=0, since the origin lies on the x axis, as well as t
        ' where sin(t)=0, e.g. t=0 and t=π for r=1.
        RootArr = mySolver.Roots(fy, _
                        DrawGraph1.Domain.TMin, _
                        DrawGraph1.Domain.TMax, Solver.EnumDirection.Up)
        If (RootArr.Length = 1) And (Double.IsNaN(RootArr(0))) = True Then
            TextBox1.Text &= "ありませんでした。" & vbCrLf
        Else
            For N = 0 To RootArr.Length - 1
                TextBox1.Text &= "t" & CStr(N + 1) & "=" & CStr(RootArr(N)) & vbCrLf
                TextBox1.Text &= "  x=" & CStr(fx.CalcF(RootArr(N))) & vbCrLf
            Next
            ' ColoringPolar receives the same fx and fy that produced the report.
            ColoringPolar(RootArr, True, fx, fy)
        End If
    End Sub

    ' y軸交点の表示
    Private Sub MnuPolarRootY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarRootY.Click
        Dim RootArr() As Double
        Dim fx, fy As FofX
        Dim mySolver As New Solver
        Dim N As Integer

        mySolver.PropertyAll = mySolverProperty

        TextBox1.Text &= vbCrLf & "y軸との交点" & vbCrLf
        fx = myFormulaPolar.Clone()
        fx.MakeF("(" & myFormulaPolar.OldFormula & ")*cos(t)")
        fy = myFormulaPolar.Clone()
        fy.MakeF("(" & myFormulaPolar.OldFormula & ")*sin(t)")
        ' Crossings with the y axis are the t where x=r(t)cos(t) vanishes; for r=1 these are π/2
        ' and 3π/2 when they lie in the domain.
        RootArr = mySolver.Roots(fx, _
                        DrawGraph1.Domain.TMin, _
                        DrawGraph1.Domain.TMax, Solver.EnumDirection.Up)
        If (RootArr.Length = 1) And (Double.IsNaN(RootArr(0))) = True Then
            TextBox1.Text &= "ありませんでした。" & vbCrLf
        Else
            For N = 0 To RootArr.Length - 1
                TextBox1.Text &= "t" & CStr(N + 1) & "=" & CStr(RootArr(N)) & vbCrLf
                TextBox1.Text &= "  y=" & CStr(fy.CalcF(RootArr(N))) & vbCrLf
            Next
            ColoringPolar(RootArr, True, fx, fy)
        End If
    End Sub

    ' 原点の表示
    Private Sub MnuPolarOrigin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarOrigin.Click
        Dim RootArr() As Double
        Dim mySolver As New Solver
        Dim N As Integer

        mySolver.PropertyAll = mySolverProperty

        TextBox1.Text &= vbCrLf & "原点" & vbCrLf
        ' The curve passes through the origin exactly where r(t)=0, so the polar formula itself is
        ' searched and no Cartesian formulas are needed.
        RootArr = mySolver.Roots(myFormulaPolar, _
                        DrawGraph1.Domain.TMin, _
                        DrawGraph1.Domain.TMax, Solver.EnumDirection.Up)
        If (RootArr.Length = 1) And (Double.IsNaN(RootArr(0))) = True Then
            TextBox1.Text &= "ありませんでした。" & vbCrLf
        Else
            For N = 0 To RootArr.Length - 1
                TextBox1.Text &= "t" & CStr(N + 1) & "=" & CStr(RootArr(N)) & vbCrLf
            Next
            ' A 3-pixel red pen draws a short vertical stroke at x=0, from one pixel off YPixel(0)
            ' to two pixels off on the other side. The ends are converted back to graph units by
            ' YPixelInverse, so the mark keeps the same screen size at any scale. The pen is
            ' disposed right after because Pen is disposable.
            Dim myPen As New Pen(Color.Red, 3)
            DrawGraph1.DrawSingleLine(0, DrawGraph1.YPixelInverse(DrawGraph1.YPixel(0) - 1), _
                                            0, DrawGraph1.YPixelInverse(DrawGraph1.YPixel(0) + 2), myPen)
            myPen.Dispose()
        End If
    End Sub

    ' x軸方向の極大
    Private Sub MnuPolarXMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarXMax.Click
        Dim RootArr() As Double
        Dim fx, fy As FofX
        Dim mySolver As New Solver
        Dim N As Integer

        mySolver.PropertyAll = mySolverProperty

        TextBox1.Text &= vbCrLf & "x軸方向の極大" & vbCrLf
        fx = myFormulaPolar.Clone()
        fx.MakeF("(" & myFormulaPolar.OldFormula & ")*cos(t)")
        fy = myFormulaPolar.Clone()
        fy.MakeF("(" & myFormulaPolar.OldFormula & ")*sin(t)")
        ' Maxs on fx finds local maxima of x(t)=r(t)cos(t), the locally rightmost points of the
        ' curve, not where r is largest.
        RootArr = mySolver.Maxs(fx, _
                        DrawGraph1.Domain.TMin, _
                        DrawGraph1.Domain.TMax, Solver.EnumDirection.Up)
        If (RootArr.Length = 1) And (Double.IsNaN(RootArr(0))) = True Then
            TextBox1.Text &= "ありませんでした。" & vbCrLf
        Else
            For N = 0 To RootArr.Length - 1
                TextBox1.Text &= "t" & CStr(N + 1) & "=" & CStr(RootArr(N)) & vbCrLf
                ' r comes from the original polar formula, while x and y come from the built
                ' products at the same t.
                TextBox1.Text &= "  r=" & CStr(myFormulaPolar.CalcF(RootArr(N))) & vbCrLf
                TextBox1.Text &= "  x=" & CStr(fx.CalcF(RootArr(N))) & vbCrLf
                TextBox1.Text &= "  y=" & CStr(fy.CalcF(RootArr(N))) & vbCrLf
            Next
            ColoringPolar(RootArr, True, fx, fy)
        End If
    End Sub

    ' x軸方向の極小
    Private Sub MnuPolarXMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarXMin.Click
        Dim RootArr() As Double
        Dim fx, fy As FofX
        Dim mySolver As New Solver
        Dim N As Integer

        mySolver.PropertyAll = mySolverProperty

        TextBox1.Text &= vbCrLf & "x軸方向の極小" & vbCrLf
        fx = myFormulaPolar.Clone()
        fx.MakeF("(" & myFormulaPolar.OldFormula & ")*cos(t)")
        fy = myFormulaPolar.Clone()
        fy.MakeF("(" & myFormulaPolar.OldFormula & ")*sin(t)")
        ' Mins on fx gives local minima of x(t), the locally leftmost points of the curve.
        RootArr = mySolver.Mins(fx, _
                        DrawGraph1.Domain.TMin, _
                        DrawGraph1.Domain.TMax, Solver.EnumDirection.Up)
        If (RootArr.Length = 1) And (Double.IsNaN(RootArr(0))) = True Then
            TextBox1.Text &= "ありませんでした。" & vbCrLf
        Else
            For N = 0 To RootArr.Length - 1
                TextBox1.Text &= "t" & CStr(N + 1) & "=" & CStr(RootArr(N)) & vbCrLf
                TextBox1.Text &= "  r=" & CStr(myFormulaPolar.CalcF(RootArr(N))) & vbCrLf
                TextBox1.Text &= "  x=" & CStr(fx.CalcF(RootArr(N))) & vbCrLf
                TextBox1.Text &= "  y=" & CStr(fy.CalcF(RootArr(N))) & vbCrLf
            Next
            ColoringPolar(RootArr, True, fx, fy)
        End If
    End Sub

    ' x軸方向の極大極小
    Private Sub MnuPolarXMaxMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarXMaxMin.Click
        Dim RootArr() As Double
        Dim fx, fy As FofX
        Dim mySolver As New Solver
        Dim N As Integer

        mySolver.PropertyAll = mySolverProperty

        TextBox1.Text &= vbCrLf & "x軸方向の極大極小" & vbCrLf
        fx = myFormulaPolar.Clone()
        fx.MakeF("(" & myFormulaPolar.OldFormula & ")*cos(t)")
        fy = myFormulaPolar.Clone()
        fy.MakeF("(" & myFormulaPolar.OldFormula & ")*sin(t)")
        ' MaxMins on fx returns both kinds of turning point of x(t) in one unlabelled list.
        RootArr = mySolver.MaxMins(fx, _
                        DrawGraph1.Domain.TMin, _
                        DrawGraph1.Domain.TMax, Solver.EnumDirection.Up)
        If (RootArr.Length = 1) And (Double.IsNaN(RootArr(0))) = True Then
            TextBox1.Text &= "ありませんでした。" & vbCrLf
        Else
            For N = 0 To RootArr.Length - 1
                TextBox1.Text &= "t" & CStr(N + 1) & "=" & CStr(RootArr(N)) & vbCrLf
                TextBox1.Text &= "  r=" & CStr(myFormulaPolar.CalcF(RootArr(N))) & vbCrLf
                TextBox1.Text &= "  x=" & CStr(fx.CalcF(RootArr(N))) & vbCrLf
                TextBox1.Text &= "  y=" & CStr(fy.CalcF(RootArr(N))) & vbCrLf
            Next
            ColoringPolar(RootArr, True, fx, fy)
        End If
    End Sub

    ' y軸方向の極大
    Private Sub MnuPolarYMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarYMax.Click
        Dim RootArr() As Double
        Dim fx, fy As FofX
        Dim mySolver As New Solver
        Dim N As Integer

        mySolver.PropertyAll = mySolverProperty

        TextBox1.Text &= vbCrLf & "y軸方向の極大" & vbCrLf
        fx = myFormulaPolar.Clone()
        fx.MakeF("(" & myFormulaPolar.OldFormula & ")*cos(t)")
        fy = myFormulaPolar.Clone()
        fy.MakeF("(" & myFormulaPolar.OldFormula & ")*sin(t)")
        ' Maxs on fy gives local maxima of y(t)=r(t)sin(t), the locally highest points of the
        ' curve.
        RootArr = mySolver.Maxs(fy, _
                        DrawGraph1.Domain.TMin, _
                        DrawGraph1.Domain.TMax, Solver.EnumDirection.Up)
        If (RootArr.Length = 1) And (Double.IsNaN(RootArr(0))) = True Then
            TextBox1.Text &= "ありませんでした。" & vbCrLf
        Else
            For N = 0 To RootArr.Length - 1
                TextBox1.Text &= "t" & CStr(N + 1) & "=" & CStr(RootArr(N)) & vbCrLf
                TextBox1.Text &= "  r=" & CStr(myFormulaPolar.CalcF(RootArr(N))) & vbCrLf
                TextBox1.Text &= "  x=" & CStr(fx.CalcF(RootArr(N))) & vbCrLf
                TextBox1.Text &= "  y=" & CStr(fy.CalcF(RootArr(N))) & vbCrLf
            Next
            ColoringPolar(RootArr, True, fx, fy)
        End If
    End Sub

    ' y軸方向の極小
    Private Sub MnuPolarYMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPolarYMin.Click
        Dim RootArr() As Double
        Dim fx, fy As FofX
        Dim mySolver As New Solver
        Dim N As Integer

        mySolver.PropertyAll = mySolverProperty

        TextBox1.Text &= vbCrLf & "y軸方向の極小" & vbCrLf
        fx = myFormulaPolar.Clone()
        fx.MakeF("(" & myFormulaPolar.OldFormula & ")*cos(t)")
        fy = myFormulaPolar.Clone()
        fy.MakeF("(" & myFormulaPolar.OldFormula & ")*sin(t)")
        ' Mins on fy gives local minima of y(t), the locally lowest points of the curve.
        RootArr = mySolver.Mins(fy, _
                        DrawGraph1.Domain.TMin, _
                        DrawGraph1.Domain.TMax, Solver.EnumDirection.Up)
        If (RootArr.Length = 1) And (Double.IsNaN(RootArr(0))) = True Then
            TextBox1.Text &= "ありませんでした。" & vbCrLf
        Else
            For N = 0 To RootArr.Length - 1
                TextBox1.Text &= "t" & CStr(N + 1) & "=" & CStr(RootArr(N)) & vbCrLf
                TextBox1.Text &= "  r=" & CStr(myFormulaPolar.CalcF(RootArr(N))) & vbCrLf
                TextBox1.Text &= "  x=" & CStr(fx.CalcF(RootArr(N))) & vbCrLf
                TextBox1.Text &= "  y=" & CStr(fy.CalcF(RootArr(N))) & vbCrLf
            Next
            ColoringPolar(RootArr, True, fx, fy)
        End If
    End Sub


End Class
