' Menu handlers for the x-y and parametric graph menus of the GraphAnalyzer form. Each input step
' shows a FormInputBox inside a Do loop. The exit flag stays False only when a BaseFofXException
' is caught, so a bad entry shows the message and the same dialog again, while OK or Cancel ends
' the loop. Typed numbers are evaluated through a scratch FofX whose variable is "x". A Solver is
' loaded from the shared mySolverProperty and scans the visible domain of DrawGraph1. Results are
' appended to TextBox1 and marked with ColoringXY, ColoringPara or direct DrawGraph1 calls. The
' solver results use one convention throughout: a single NaN element means nothing was found.
Option Explicit On 
Option Strict On

Imports System.Drawing
Imports System.Math

Partial Public Class GraphAnalyzer
    Inherits System.Windows.Forms.Form

#Region "メンバー関数"

#End Region


#Region "メニュー処理"

#Region "x-y"

    ''' <summary>
    ''' Asks for a y value and finds every visible x where the x-y curve reaches that y. It draws
    ''' the level line in green and lists the x values.
    ''' </summary>
    Private Sub MnuXYCalcX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYCalcX.Click
        Dim blnExit As Boolean = False
        Dim myFormula As FofX

        ' CloneNew plus SetProperty give a separate evaluator with variable "x" and mode None. It
        ' is used only to turn the typed text into a Double through F, so expressions are accepted
        ' as well as plain numbers, and myFormulaXY is left untouched.
        myFormula = myFormulaXY.CloneNew
        myFormula.SetProperty( _
                                    True, _
                                    True, _
                                    myFofXProperty.TrigonometricalType, _
                                    "x", _
                                    "", _
                                    FofX.EnumFunctionMode.None _
                                )
        ' A new FormInputBox is built on each pass, so a retry after an error starts from a fresh
        ' dialog.
        Do
            Dim myInputBox As New FormInputBox
            Dim myX() As Double
            Dim myf As FofX
            Dim mys As Solver

            myInputBox.SetProperty("y の値を入力してください。", "xの値の計算")

            Try
                If myInputBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                    '----------------------------------------
                    Dim dblY As Double
                    Dim i As Integer

                    dblY = myFormula.F(myInputBox.Result)
                    ' Horizontal line y = dblY across the whole visible x range, from Domain.XMin
                    ' to Domain.XMax.
                    DrawGraph1.DrawSingleLine( _
                        DrawGraph1.Domain.XMin,
                        dblY,
                        DrawGraph1.Domain.XMax,
                        dblY,
                        Color.Green
                    )

                    mys = New Solver
                    mys.PropertyAll = mySolverProperty

                    myf = myFormulaXY.Clone
                    ' Rebuilds the curve's own formula text as f(x)-(y), so the roots of this
                    ' shifted copy are the x where f(x)=y. The parentheses keep a negative y
                    ' valid: for y=-2 the text becomes "...-(-2)". Only the clone changes;
                    ' myFormulaXY keeps its formula.
                    myf.MakeF(myFormulaXY.OldFormula & "-(" & CStr(dblY) & ")")

                    TextBox1.Text += vbCrLf & "xの値の計算" & vbCrLf
                    ' The search covers only Domain.XMin..XMax, so crossings outside the current
                    ' view are not reported.
                    myX = mys.Roots( _
                            myf, _
                            DrawGraph1.Domain.XMin, _
                            DrawGraph1.Domain.XMax, _
                            Solver.EnumDirection.Up _
                        )
                    ' Every case except a one-element array holding NaN is treated as a result.
                    ' For example, {NaN} prints the "not found" line, while {1.5} or {-1, 1} are
                    ' listed as x1, x2 and so on.
                    If (myX.Length <> 1) Or (Not Double.IsNaN(myX(0))) Then
                        For i = 0 To myX.Length - 1
                            TextBox1.Text += "x" & CStr(i + 1) & "=" & myX(i) & vbCrLf
                        Next

                        ' Markers are placed on the original curve myFormulaXY, not on the shifted
                        ' clone used for the search.
                        ColoringXY(myX, True, True, myFormulaXY)
                    Else
                        TextBox1.Text += "ありませんでした。" & vbCrLf
                    End If

                    blnExit = True
                    '----------------------------------------
                Else
                    blnExit = True
                End If

            Catch ex As BaseFofXException
                MessageBox.Show(ex.Message)
            End Try

        Loop While blnExit = False
    End Sub

    ''' <summary>
    ''' Lists candidate inflection points as the roots of the second derivative of the x-y formula,
    ''' each with its y on the original curve.
    ''' </summary>
    Private Sub MnuXYHenkyokuten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYHenkyokuten.Click
        Dim mys As New Solver
        Dim myX() As Double
        Dim myFormula As FofX
        Dim i As Integer

        mys.PropertyAll = mySolverProperty
        ' Note:
        '   変極点の探索は傾きが緩やかな場所でも許容最大誤差を打ち切り判定値に使っているため、
        '   誤差を甘く設定しておかないと正確な場所は探せない。
        mys.SetPropertySolve(200, 0.00001, 0.00001)


        ' Two MakeF steps in a row: first the clone becomes f' from myFormulaXY's derivative text.
        ' Then it takes its own PrimeFofX, so the clone ends as f''. Using myFormulaXY.PrimeFofX
        ' again in the second step would leave it at f'.
        myFormula = myFormulaXY.Clone
        myFormula.MakeF(myFormulaXY.PrimeFofX)
        myFormula.MakeF(myFormula.PrimeFofX)

        TextBox1.Text += vbCrLf & "変極点" & vbCrLf
        myX = mys.Roots( _
                myFormula, _
                DrawGraph1.Domain.XMin, _
                DrawGraph1.Domain.XMax, _
                Solver.EnumDirection.Up _
            )
        If (myX.Length <> 1) Or (Not Double.IsNaN(myX(0))) Then
            For i = 0 To myX.Length - 1
                ' Format followed by CDbl rounds each value to 11 significant digits, which trims
                ' solver noise. For example, 1.23456789012345 becomes "1.2345678901e00", then
                ' 1.2345678901. The y on the next line comes from myFormulaXY, not from f''.
                TextBox1.Text += "x" & CStr(i + 1) & "=" & CDbl(Format(myX(i), "0.0000000000e00")) & vbCrLf
                TextBox1.Text += "  y=" & CDbl(Format(myFormulaXY.CalcF(myX(i)), "0.0000000000e00")) & vbCrLf
            Next

            ColoringXY(myX, True, True, myFormulaXY)
        Else
            TextBox1.Text += "ありませんでした。" & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' Asks for x0 and draws the tangent y=ax+b of the x-y curve at that point in red, then writes
    ''' a and b to the text box.
    ''' </summary>
    Private Sub MnuXYSessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYSessen.Click
        Dim blnExit As Boolean = False
        Dim myFormula As FofX

        myFormula = myFormulaXY.CloneNew
        myFormula.SetProperty( _
                                    True, _
                                    True, _
                                    myFofXProperty.TrigonometricalType, _
                                    "x", _
                                    "", _
                                    FofX.EnumFunctionMode.None _
                                )
        Do
            Dim myInputBox As New FormInputBox

            myInputBox.SetProperty("x の値を入力してください。", "接線")

            Try
                If myInputBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                    '----------------------------------------
                    Dim dblA, dblB, dblX As Double
                    Dim myX() As Double

                    dblX = myFormula.F(myInputBox.Result)
                    ' a = f'(x0) and b = f(x0) - a*x0. For f=x^2 and x0=3, a=6 and b=9-18=-9,
                    ' giving y=6x-9.
                    dblA = myFormulaXY.CalcFDiff(dblX)
                    dblB = myFormulaXY.CalcF(dblX) - (dblA * dblX)
                    myX = New Double() {dblX}

                    ColoringXY(myX, True, False, myFormulaXY)
                    ' The line is passed as formula text such as "6*x+(-9)". The parentheses keep
                    ' a negative b parseable.
                    DrawGraph1.DrawXYAdd(CStr(dblA) & "*x+" & "(" & CStr(dblB) & ")", Color.Red)

                    TextBox1.Text += vbCrLf & "接線: y=ax+b" & vbCrLf
                    TextBox1.Text += "x=" & CStr(dblX) & vbCrLf
                    TextBox1.Text += "  a=" & CStr(dblA) & vbCrLf
                    TextBox1.Text += "  b=" & CStr(dblB) & vbCrLf

                    blnExit = True
                    '----------------------------------------
                Else
                    blnExit = True
                End If

            Catch ex As BaseFofXException
                MessageBox.Show(ex.Message)
            End Try

        Loop While blnExit = False
    End Sub

    ''' <summary>
    ''' Evaluates the x-y formula at x=0 and marks that single point. The value is computed even
    ''' when x=0 lies outside the visible range.
    ''' </summary>
    Private Sub MnuXYYSeppen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYYSeppen.Click
        Dim myX() As Double

        TextBox1.Text += vbCrLf & "y切片" & vbCrLf
        TextBox1.Text += "y=" & CStr(myFormulaXY.CalcF(0)) & vbCrLf
        myX = New Double() {0}

        ColoringXY(myX, True, False, myFormulaXY)
    End Sub

    ''' <summary>
    ''' Uses Solver.MaxMins on the original formula to find where its derivative crosses zero in the
    ''' visible range, and marks those x with the flag pair False, True.
    ''' </summary>
    Private Sub MnuXYDiffRoot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYDiffRoot.Click
        Dim mys As New Solver
        Dim myX() As Double
        Dim i As Integer

        mys.PropertyAll = mySolverProperty

        TextBox1.Text += vbCrLf & "微分関数のx軸との交点" & vbCrLf
        myX = mys.MaxMins( _
                myFormulaXY, _
                DrawGraph1.Domain.XMin, _
                DrawGraph1.Domain.XMax, _
                Solver.EnumDirection.Up _
            )
        If (myX.Length <> 1) Or (Not Double.IsNaN(myX(0))) Then
            For i = 0 To myX.Length - 1
                TextBox1.Text += "x" & CStr(i + 1) & "=" & myX(i) & vbCrLf
            Next

            ColoringXY(myX, False, True, myFormulaXY)
        Else
            TextBox1.Text += "ありませんでした。" & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' Finds the extrema of f' by taking roots of f'' in the visible range. It then reports and
    ''' marks them on the f' curve.
    ''' </summary>
    Private Sub MnuXYDiffMaxMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYDiffMaxMin.Click
        Dim mys As New Solver
        Dim myX() As Double
        Dim myFormula As FofX
        Dim i As Integer

        mys.PropertyAll = mySolverProperty
        ' Note:
        '   極大極小を探すため傾きがゆるやかなところも探さないとならない。
        '   そのため許容誤差を変極点の探索と同じ値に設定する。
        mys.SetPropertySolve(200, 0.00001, 0.00001)

        myFormula = myFormulaXY.Clone
        myFormula.MakeF(myFormulaXY.PrimeFofX)
        ' DiffDelta is set on the f' object before its own PrimeFofX is read for the second MakeF.
        myFormula.DiffDelta = 0.000004
        myFormula.MakeF(myFormula.PrimeFofX)

        TextBox1.Text += vbCrLf & "微分関数の極大極小" & vbCrLf
        myX = mys.Roots( _
                myFormula, _
                DrawGraph1.Domain.XMin, _
                DrawGraph1.Domain.XMax, _
                Solver.EnumDirection.Up _
            )
        ' The clone goes back from f'' to f' after the search. This makes the printed y values and
        ' the ColoringXY call refer to the derivative curve, not to f''.
        myFormula.MakeF(myFormulaXY.PrimeFofX)

        If (myX.Length <> 1) Or (Not Double.IsNaN(myX(0))) Then
            For i = 0 To myX.Length - 1
                ' Format "0.00000e00" followed by CDbl rounds to 6 significant digits, for example
                ' 0.123456789 becomes 0.123457.
                TextBox1.Text += "x" & CStr(i + 1) & "=" & CDbl(Format(myX(i), "0.00000e00")) & vbCrLf
                TextBox1.Text += "  y=" & CDbl(Format(myFormula.CalcF(myX(i)), "0.00000e00")) & vbCrLf
            Next

            ColoringXY(myX, True, True, myFormula)
        Else
            TextBox1.Text += "ありませんでした。" & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' Reads a lower and an upper x bound in two dialogs, prints the Simpson integral of the x-y
    ''' formula between them, and shades the area with vertical lines.
    ''' </summary>
    Private Sub MnuXYIntegral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYIntegral.Click
        ' blnExit1 ends the current dialog loop. blnExit2 records a Cancel, so that a Cancel on
        ' the lower bound skips the upper-bound dialog entirely.
        Dim blnExit1 As Boolean = False
        Dim blnExit2 As Boolean = False
        Dim myFormula As FofX

        myFormula = myFormulaXY.CloneNew
        myFormula.SetProperty( _
                                    True, _
                                    True, _
                                    myFofXProperty.TrigonometricalType, _
                                    "x", _
                                    "", _
                                    FofX.EnumFunctionMode.None _
                                )
        Dim mys As New Solver
        mys.PropertyAll = mySolverProperty

        Dim dblXMin, dblXMax As Double

        Do
            Dim myInputBox As New FormInputBox

            myInputBox.SetProperty("x の値(下限)を入力してください。", "面積")

            Try
                If myInputBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                    dblXMin = myFormula.F(myInputBox.Result)

                    blnExit1 = True
                Else
                    blnExit2 = True
                    blnExit1 = True
                End If

            Catch ex As BaseFofXException
                MessageBox.Show(ex.Message)
            End Try

        Loop While blnExit1 = False


        ' Reset so the second loop starts unfinished. blnExit2 keeps its value from the first
        ' loop.
        blnExit1 = False
        If Not blnExit2 Then
            Do
                Dim myInputBox As New FormInputBox

                myInputBox.SetProperty("x の値(上限)を入力してください。", "面積")

                Try
                    If myInputBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                        '----------------------------------------
                        Dim nXMin, nXMax As Integer
                        Dim nXCount As Integer
                        Dim dblX1, dblY1, dblY2 As Double

                        dblXMax = myFormula.F(myInputBox.Result)

                        TextBox1.Text += vbCrLf & "面積" & vbCrLf
                        TextBox1.Text += "  XMin=" & CStr(dblXMin) & vbCrLf
                        TextBox1.Text += "  XMax=" & CStr(dblXMax) & vbCrLf
                        ' The integral is taken in the order the bounds were typed (XMin first).
                        ' The result is printed after rounding to 12 significant digits.
                        TextBox1.Text += "  S=" & CDbl(Format(mys.IntegralSimpson(myFormulaXY, dblXMin, dblXMax), "0.00000000000e00")) & vbCrLf

                        dblY2 = 0
                        ' Zero cannot be placed on a logarithmic y scale. In LogY and LogXY modes
                        ' the shading therefore starts at Domain.YMin instead of at y=0.
                        If DrawGraph1.ScaleMode = DrawGraph.EnumScaleMode.LogY Or DrawGraph1.ScaleMode = DrawGraph.EnumScaleMode.LogXY Then
                            dblY2 = DrawGraph1.Domain.YMin
                        End If


                        nXMin = DrawGraph1.XPixel(dblXMin)
                        nXMax = DrawGraph1.XPixel(dblXMax)
                        ' Steps over the screen columns between the two bounds, two pixels apart.
                        ' Each column is converted back to x and a line is drawn from the baseline
                        ' to f(x). For pixels 100 to 110 this draws 6 lines, at 100, 102 and so on
                        ' up to 110. If the lower bound maps right of the upper one, the positive
                        ' step runs zero times and nothing is shaded.
                        For nXCount = nXMin To nXMax Step 2
                            dblX1 = DrawGraph1.XPixelInverse(nXCount)
                            dblY1 = myFormulaXY.CalcF(dblX1)
                            DrawGraph1.DrawSingleLine(dblX1, dblY2, dblX1, dblY1, Color.LawnGreen)
                        Next

                        ' Both axes are redrawn in black after the shading so the green lines do
                        ' not cover them.
                        DrawGraph1.DrawSingleLine( _
                            DrawGraph1.Domain.XMin, 0, _
                            DrawGraph1.Domain.XMax, 0, _
                            Color.Black _
                        )
                        DrawGraph1.DrawSingleLine( _
                            0, DrawGraph1.Domain.YMin, _
                            0, DrawGraph1.Domain.YMax, _
                            Color.Black _
                        )

                        blnExit1 = True
                        '----------------------------------------
                    Else
                        blnExit2 = True
                        blnExit1 = True
                    End If

                Catch ex As BaseFofXException
                    MessageBox.Show(ex.Message)
                End Try

            Loop While blnExit1 = False
        End If
    End Sub

#End Region

#Region "Para"

    ''' <summary>
    ''' Asks for x=f(t) and then y=g(t) as the main parametric curve. The previous formula texts are
    ''' kept so a Cancel at either step can undo both.
    ''' </summary>
    Private Sub MnuParaFormula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuParaFormula.Click
        Dim blnExit As Boolean
        Dim strFormula As String
        Dim blnCancel As Boolean

        Dim strXOldFormula As String = myFormulaParaX.OldFormula
        Dim strYOldFormula As String = myFormulaParaY.OldFormula

        ' The first dialog is prefilled with the current x formula. After a failed entry,
        ' strFormula holds the last typed text, so the retry shows what the user typed.
        strFormula = strXOldFormula
        blnExit = False
        blnCancel = False
        Do
            Dim myInputBox As New FormInputBox

            myInputBox.SetProperty("関数式 x=f(t) のf(t)を入力してください。", "関数式の入力", strFormula)

            Try
                If myInputBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                    strFormula = myInputBox.Result
                    ' FormulaParaX runs as soon as x is accepted, so a Cancel on the later y
                    ' dialog must still restore x.
                    FormulaParaX(myInputBox.Result)

                    blnExit = True
                Else
                    blnCancel = True

                    blnExit = True
                End If

            Catch ex As BaseFofXException
                MessageBox.Show(ex.Message)
            End Try

        Loop While blnExit = False

        '-----

        blnExit = False
        ' Switches the prefill to the old y formula before the second dialog.
        strFormula = strYOldFormula
        If Not blnCancel Then
            Do
                Dim myInputBox As New FormInputBox

                myInputBox.SetProperty("関数式 y=g(t) のg(t)を入力してください。", "関数式の入力", strFormula)

                Try
                    If myInputBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                        strFormula = myInputBox.Result
                        FormulaParaY(myInputBox.Result)

                        ' The redraw and ParaEnable(True) happen only after both formulas were
                        ' accepted.
                        ReDraw()
                        ParaEnable(True)

                        blnExit = True
                    Else
                        blnCancel = True

                        blnExit = True
                    End If

                Catch ex As BaseFofXException
                    MessageBox.Show(ex.Message)
                End Try

            Loop While blnExit = False
        End If

        ' A Cancel at either dialog rebuilds both formulas from the saved text and also rewrites
        ' both status bar panels to the saved text.
        If blnCancel Then
            '----------------------------------------
            myFormulaParaX.MakeF(strXOldFormula)
            myFormulaParaY.MakeF(strYOldFormula)

            StatusBarPanelFormulaParaX.Text = "x= " & strXOldFormula
            StatusBarPanelFormulaParaY.Text = "y= " & strYOldFormula
            '----------------------------------------
        Else
            TextBox1.Text += vbCrLf & "媒介変数グラフ" & vbCrLf & "x=" & myFormulaParaX.OldFormula & vbCrLf & "y=" & myFormulaParaY.OldFormula & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' Clears both parametric formulas with empty text, redraws the graph and calls
    ''' ParaEnable(False).
    ''' </summary>
    Private Sub MnuParaDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuParaDelete.Click

        StatusBarPanelFormulaParaX.Text = ""
        StatusBarPanelFormulaParaY.Text = ""
        myFormulaParaX.MakeF("")
        myFormulaParaY.MakeF("")

        ReDraw()
        ParaEnable(False)

    End Sub

    ''' <summary>
    ''' Redraws after a color change because the main parametric curve is drawn with myColorPara.
    ''' </summary>
    Private Sub MnuParaColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuParaColor.Click

        ColorDialog1.Color = myColorPara
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            myColorPara = ColorDialog1.Color
            ReDraw()
        End If

    End Sub

    ''' <summary>
    ''' No redraw is done here. The stored color is used only by later DrawParaAdd calls.
    ''' </summary>
    Private Sub MnuParaAddColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuParaAddColor.Click

        ColorDialog1.Color = myColorParaAdd
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            myColorParaAdd = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Reads a pair x=f(t), y=g(t) and draws it once as an extra parametric curve. The two FofX
    ''' objects are local, so the pair is not kept on the form.
    ''' </summary>
    Private Sub MnuParaAddFormula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuParaAddFormula.Click
        Dim myFormulaXT As New FofX
        Dim strFormula As String
        Dim blnExit As Boolean
        Dim blnCancel As Boolean

        strFormula = ""
        ' Both extra formulas use "t" as the variable and FofX.EnumFunctionMode.One, unlike the
        ' "x"-based evaluators used for typed numbers elsewhere in this form.
        myFormulaXT.SetProperty( _
                    True, _
                    True, _
                    myFofXProperty.TrigonometricalType, _
                    "t", _
                    "t", _
                    FofX.EnumFunctionMode.One _
                )

        Dim myFormulaYT As New FofX
        myFormulaYT.SetProperty( _
                    True, _
                    True, _
                    myFofXProperty.TrigonometricalType, _
                    "t", _
                    "t", _
                    FofX.EnumFunctionMode.One _
                )

        blnExit = False
        blnCancel = False
        Do
            Dim myInputBox As New FormInputBox

            myInputBox.SetProperty("関数式 x=f(t) のf(t)を入力してください。", "関数式の入力", strFormula)

            Try
                If myInputBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                    strFormula = myInputBox.Result
                    myFormulaXT.MakeF(myInputBox.Result)
                    ' IsThrowException is changed only after MakeF has returned without an
                    ' exception. A formula that MakeF rejects with a BaseFofXException still
                    ' reaches the Catch and shows the dialog again.
                    myFormulaXT.IsThrowException = False

                    blnExit = True
                Else
                    blnCancel = True

                    blnExit = True
                End If

            Catch ex As BaseFofXException
                MessageBox.Show(ex.Message)
            End Try

        Loop While blnExit = False

        '-----

        blnExit = False
        ' Unlike the main parametric entry, the y dialog starts empty, and no formula is restored
        ' on Cancel, because nothing on the form was changed.
        strFormula = ""
        If Not blnCancel Then
            Do
                Dim myInputBox As New FormInputBox

                myInputBox.SetProperty("関数式 y=g(t) のg(t)を入力してください。", "関数式の入力", strFormula)

                Try
                    If myInputBox.ShowDialog = Windows.Forms.DialogResult.OK Then
                        strFormula = myInputBox.Result
                        myFormulaYT.MakeF(myInputBox.Result)
                        myFormulaYT.IsThrowException = False

                        ' Drawing happens only when both formulas were accepted. A Cancel on
                        ' either dialog draws nothing.
                        DrawGraph1.DrawParaAdd(myFormulaXT, myFormulaYT, myColorParaAdd)

                        blnExit = True
                    Else
                        blnCancel = True

                        blnExit = True
                    End If

                Catch ex As BaseFofXException
                    MessageBox.Show(ex.Message)
                End Try

            Loop While blnExit = False
        End If

    End Sub

    ''' <summary>
    ''' The curve meets the x axis where y(t)=0, so the roots of myFormulaParaY over
    ''' Domain.TMin..TMax are searched and x(t) is printed for each root.
    ''' </summary>
    Private Sub MnuParaRootX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuParaRootX.Click
        Dim myT() As Double
        Dim mys As New Solver
        Dim i As Integer

        mys.PropertyAll = mySolverProperty

        TextBox1.Text += vbCrLf & "x軸との交点" & vbCrLf
        myT = mys.Roots( _
                myFormulaParaY, _
                DrawGraph1.Domain.TMin, _
                DrawGraph1.Domain.TMax, _
                Solver.EnumDirection.Up _
            )
        If (myT.Length <> 1) Or (Not Double.IsNaN(myT(0))) Then
            For i = 0 To myT.Length - 1
                TextBox1.Text += "t" & CStr(i + 1) & "=" & myT(i) & vbCrLf
                TextBox1.Text += "  x=" & myFormulaParaX.CalcF(myT(i)) & vbCrLf
            Next

            ' ColoringPara gets the t values, not x or y coordinates.
            ColoringPara(myT, True)
        Else
            TextBox1.Text += "ありませんでした。" & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' The curve meets the y axis where x(t)=0, so the roots of myFormulaParaX are searched and
    ''' y(t) is printed for each root.
    ''' </summary>
    Private Sub MnuParaRootY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuParaRootY.Click
        Dim myT() As Double
        Dim mys As New Solver
        Dim i As Integer

        mys.PropertyAll = mySolverProperty

        TextBox1.Text += vbCrLf & "y軸との交点" & vbCrLf
        myT = mys.Roots( _
                myFormulaParaX, _
                DrawGraph1.Domain.TMin, _
                DrawGraph1.Domain.TMax, _
                Solver.EnumDirection.Up _
            )
        If (myT.Length <> 1) Or (Not Double.IsNaN(myT(0))) Then
            For i = 0 To myT.Length - 1
                TextBox1.Text += "t" & CStr(i + 1) & "=" & myT(i) & vbCrLf
                TextBox1.Text += "  y=" & myFormulaParaY.CalcF(myT(i)) & vbCrLf
            Next

            ColoringPara(myT, True)
        Else
            TextBox1.Text += "ありませんでした。" & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' Local maxima of x(t) over the t range, each printed with its t, x and y.
    ''' </summary>
    Private Sub MnuParaXMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuParaXMax.Click
        Dim myT() As Double
        Dim mys As New Solver
        Dim i As Integer

        mys.PropertyAll = mySolverProperty

        TextBox1.Text += vbCrLf & "x軸方向の極大" & vbCrLf
        myT = mys.Maxs( _
                myFormulaParaX, _
                DrawGraph1.Domain.TMin, _
                DrawGraph1.Domain.TMax, _
                Solver.EnumDirection.Up _
            )
        If (myT.Length <> 1) Or (Not Double.IsNaN(myT(0))) Then
            For i = 0 To myT.Length - 1
                TextBox1.Text += "t" & CStr(i + 1) & "=" & myT(i) & vbCrLf
                TextBox1.Text += "  x=" & myFormulaParaX.CalcF(myT(i)) & vbCrLf
                TextBox1.Text += "  y=" & myFormulaParaY.CalcF(myT(i)) & vbCrLf
            Next

            ColoringPara(myT, True)
        Else
            TextBox1.Text += "ありませんでした。" & vbCrLf
        End If

    End Sub

    ''' <summary>
    ''' Local minima of x(t) over the t range, printed with the same layout as the maxima.
    ''' </summary>
    Private Sub MnuParaXMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuParaXMin.Click
        Dim myT() As Double
        Dim mys As New Solver
        Dim i As Integer

        mys.PropertyAll = mySolverProperty

        TextBox1.Text += vbCrLf & "x軸方向の極小" & vbCrLf
        myT = mys.Mins( _
                myFormulaParaX, _
                DrawGraph1.Domain.TMin, _
                DrawGraph1.Domain.TMax, _
                Solver.EnumDirection.Up _
            )
        If (myT.Length <> 1) Or (Not Double.IsNaN(myT(0))) Then
            For i = 0 To myT.Length - 1
                TextBox1.Text += "t" & CStr(i + 1) & "=" & myT(i) & vbCrLf
                TextBox1.Text += "  x=" & myFormulaParaX.CalcF(myT(i)) & vbCrLf
                TextBox1.Text += "  y=" & myFormulaParaY.CalcF(myT(i)) & vbCrLf
            Next

            ColoringPara(myT, True)
        Else
            TextBox1.Text += "ありませんでした。" & vbCrLf
        End If

    End Sub

    ''' <summary>
    ''' Both maxima and minima of x(t) in one search, using MaxMins.
    ''' </summary>
    Private Sub MnuParaXMaxMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuParaXMaxMin.Click
        Dim myT() As Double
        Dim mys As New Solver
        Dim i As Integer

        mys.PropertyAll = mySolverProperty

        TextBox1.Text += vbCrLf & "x軸方向の極大極小" & vbCrLf
        myT = mys.MaxMins( _
                myFormulaParaX, _
                DrawGraph1.Domain.TMin, _
                DrawGraph1.Domain.TMax, _
                Solver.EnumDirection.Up _
            )

        If (myT.Length <> 1) Or (Not Double.IsNaN(myT(0))) Then
            For i = 0 To myT.Length - 1
                TextBox1.Text += "t" & CStr(i + 1) & "=" & myT(i) & vbCrLf
                TextBox1.Text += "  x=" & myFormulaParaX.CalcF(myT(i)) & vbCrLf
                TextBox1.Text += "  y=" & myFormulaParaY.CalcF(myT(i)) & vbCrLf
            Next

            ColoringPara(myT, True)
        Else
            TextBox1.Text += "ありませんでした。" & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' Local maxima of y(t) over the t range, each printed with its t, x and y.
    ''' </summary>
    Private Sub MnuParaYMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuParaYMax.Click
        Dim myT() As Double
        Dim mys As New Solver
        Dim i As Integer

        mys.PropertyAll = mySolverProperty

        TextBox1.Text += vbCrLf & "y軸方向の極大" & vbCrLf
        myT = mys.Maxs( _
                myFormulaParaY, _
                DrawGraph1.Domain.TMin, _
                DrawGraph1.Domain.TMax, _
                Solver.EnumDirection.Up _
            )
        If (myT.Length <> 1) Or (Not Double.IsNaN(myT(0))) Then
            For i = 0 To myT.Length - 1
                TextBox1.Text += "t" & CStr(i + 1) & "=" & myT(i) & vbCrLf
                TextBox1.Text += "  x=" & myFormulaParaX.CalcF(myT(i)) & vbCrLf
                TextBox1.Text += "  y=" & myFormulaParaY.CalcF(myT(i)) & vbCrLf
            Next

            ColoringPara(myT, True)
        Else
            TextBox1.Text += "ありませんでした。" & vbCrLf
        End If
    End Sub

#End Region

#End Region


End Class
