' Implements the form's view controls: zooming each axis in or out, switching between linear and
' log scales, redrawing all graphs with the current a and b values, animating a and b on a timer,
' showing the cursor position in the status bar, and marking found points in red. Every change to
' the view ends by writing DrawGraph1.Domain or ScaleMode and then calling ReDraw, or by raising
' the Click of the matching menu item. Toolbar buttons hold no logic of their own and only forward
' to menu items, so each action has one implementation. The flag myReDraw is shared between the
' animation timer and TextBox2's handler so that one tick produces one redraw.
Option Explicit On 
Option Strict On

Partial Public Class GraphAnalyzer
    Inherits System.Windows.Forms.Form

#Region "拡大・縮小・各軸でのスケールの倍率を変更するサブルーチン群"
    ''' <summary>
    ''' Broader narrows the visible range, so the graph looks magnified. Each side moves inward by
    ''' width / Scale. With -10..10 and a step of 20, the range becomes -9..9; with a step of
    ''' 4, it becomes -5..5.
    ''' </summary>
    Private Sub MnuOptionBroaderX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionBroaderX.Click
        ' TempDomain starts as a copy of the current domain, so the axis that is not handled below
        ' keeps its bounds when the copy is written back.
        Dim TempDomain As DrawGraph.StructureDomain = DrawGraph1.Domain
        '倍率の設定
        Dim Scale As Double
        If MnuOptionMoveWidely.Checked Then
            Scale = 4
        Else
            Scale = 20
        End If

        ' Both new bounds are computed from DrawGraph1.Domain and not from TempDomain, so setting
        ' XMax first does not shift the XMin result. The width becomes w - 2w/Scale: 0.9w with the
        ' fine step and 0.5w with the wide step. A mode outside these cases leaves X as it was,
        ' but the domain is still written back and redrawn.
        Select Case DrawGraph1.ScaleMode
            Case DrawGraph.EnumScaleMode.XY, DrawGraph.EnumScaleMode.LogY
                TempDomain.XMax = DrawGraph1.Domain.XMax - (DrawGraph1.Domain.XMax - DrawGraph1.Domain.XMin) / Scale
                TempDomain.XMin = DrawGraph1.Domain.XMin + (DrawGraph1.Domain.XMax - DrawGraph1.Domain.XMin) / Scale
            ' On a log axis the same step is applied to the decimal exponents. Both bounds must be
            ' positive, because Math.Log10 returns NaN for negatives and -Infinity for zero.
            Case DrawGraph.EnumScaleMode.LogX, DrawGraph.EnumScaleMode.LogXY
                TempDomain.XMax = 10 ^ (Math.Log10(DrawGraph1.Domain.XMax) - (Math.Log10(DrawGraph1.Domain.XMax) - Math.Log10(DrawGraph1.Domain.XMin)) / Scale)
                TempDomain.XMin = 10 ^ (Math.Log10(DrawGraph1.Domain.XMin) + (Math.Log10(DrawGraph1.Domain.XMax) - Math.Log10(DrawGraph1.Domain.XMin)) / Scale)
        End Select

        DrawGraph1.Domain = TempDomain
        ReDraw()
    End Sub

    ''' <summary>
    ''' Same as MnuOptionBroaderX_Click but on Y. The log branch here belongs to LogY and LogXY,
    ''' which is the reverse of the X handler's pairing.
    ''' </summary>
    Private Sub MnuOptionBroaderY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionBroaderY.Click
        Dim TempDomain As DrawGraph.StructureDomain = DrawGraph1.Domain
        '倍率の設定
        Dim Scale As Double
        If MnuOptionMoveWidely.Checked Then
            Scale = 4
        Else
            Scale = 20
        End If

        Select Case DrawGraph1.ScaleMode
            Case DrawGraph.EnumScaleMode.XY, DrawGraph.EnumScaleMode.LogX
                TempDomain.YMax = DrawGraph1.Domain.YMax - (DrawGraph1.Domain.YMax - DrawGraph1.Domain.YMin) / Scale
                TempDomain.YMin = DrawGraph1.Domain.YMin + (DrawGraph1.Domain.YMax - DrawGraph1.Domain.YMin) / Scale
            ' Example with YMin 1, YMax 10000 and a step of 20: the exponents 0..4 move in by 0.2
            ' each, giving 10^0.2..10^3.8, which is about 1.585..6310.
            Case DrawGraph.EnumScaleMode.LogY, DrawGraph.EnumScaleMode.LogXY
                TempDomain.YMax = 10 ^ (Math.Log10(DrawGraph1.Domain.YMax) - (Math.Log10(DrawGraph1.Domain.YMax) - Math.Log10(DrawGraph1.Domain.YMin)) / Scale)
                TempDomain.YMin = 10 ^ (Math.Log10(DrawGraph1.Domain.YMin) + (Math.Log10(DrawGraph1.Domain.YMax) - Math.Log10(DrawGraph1.Domain.YMin)) / Scale)
        End Select

        DrawGraph1.Domain = TempDomain
        ReDraw()
    End Sub

    ''' <summary>
    ''' Narrower widens the visible range by width / Scale on each side. With -10..10 and a
    ''' step of 20, the range becomes -11..11.
    ''' </summary>
    Private Sub MnuOptionNarrowerX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionNarrowerX.Click
        Dim TempDomain As DrawGraph.StructureDomain = DrawGraph1.Domain
        '倍率の設定
        Dim Scale As Double
        If MnuOptionMoveWidely.Checked Then
            Scale = 4
        Else
            Scale = 20
        End If

        ' Each side moves out by w/Scale, so the width becomes 1.1w or 1.5w. This is not the exact
        ' inverse of Broader: -10..10 narrowed in by a step of 20 gives -9..9, and widening that
        ' again gives -9.9..9.9, not -10..10.
        Select Case DrawGraph1.ScaleMode
            Case DrawGraph.EnumScaleMode.XY, DrawGraph.EnumScaleMode.LogY
                TempDomain.XMax = DrawGraph1.Domain.XMax + (DrawGraph1.Domain.XMax - DrawGraph1.Domain.XMin) / Scale
                TempDomain.XMin = DrawGraph1.Domain.XMin - (DrawGraph1.Domain.XMax - DrawGraph1.Domain.XMin) / Scale
            ' On a log axis the exponents widen. With X from 10 to 1000 and a step of 4, the
            ' exponents 1..3 become 0.5..3.5.
            Case DrawGraph.EnumScaleMode.LogX, DrawGraph.EnumScaleMode.LogXY
                TempDomain.XMax = 10 ^ (Math.Log10(DrawGraph1.Domain.XMax) + (Math.Log10(DrawGraph1.Domain.XMax) - Math.Log10(DrawGraph1.Domain.XMin)) / Scale)
                TempDomain.XMin = 10 ^ (Math.Log10(DrawGraph1.Domain.XMin) - (Math.Log10(DrawGraph1.Domain.XMax) - Math.Log10(DrawGraph1.Domain.XMin)) / Scale)
        End Select

        DrawGraph1.Domain = TempDomain
        ReDraw()
    End Sub

    ''' <summary>
    ''' Same as MnuOptionNarrowerX_Click but on Y, again with the log branch taken in LogY and
    ''' LogXY.
    ''' </summary>
    Private Sub MnuOptionNarrowerY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionNarrowerY.Click
        Dim TempDomain As DrawGraph.StructureDomain = DrawGraph1.Domain
        '倍率の設定
        Dim Scale As Double
        If MnuOptionMoveWidely.Checked Then
            Scale = 4
        Else
            Scale = 20
        End If

        Select Case DrawGraph1.ScaleMode
            Case DrawGraph.EnumScaleMode.XY, DrawGraph.EnumScaleMode.LogX
                TempDomain.YMax = DrawGraph1.Domain.YMax + (DrawGraph1.Domain.YMax - DrawGraph1.Domain.YMin) / Scale
                TempDomain.YMin = DrawGraph1.Domain.YMin - (DrawGraph1.Domain.YMax - DrawGraph1.Domain.YMin) / Scale
            Case DrawGraph.EnumScaleMode.LogY, DrawGraph.EnumScaleMode.LogXY
                TempDomain.YMax = 10 ^ (Math.Log10(DrawGraph1.Domain.YMax) + (Math.Log10(DrawGraph1.Domain.YMax) - Math.Log10(DrawGraph1.Domain.YMin)) / Scale)
                TempDomain.YMin = 10 ^ (Math.Log10(DrawGraph1.Domain.YMin) - (Math.Log10(DrawGraph1.Domain.YMax) - Math.Log10(DrawGraph1.Domain.YMin)) / Scale)
        End Select

        DrawGraph1.Domain = TempDomain
        ReDraw()
    End Sub
#End Region

#Region "Sub MnuOptionMoveWidely_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)"
    ''' <summary>
    ''' Flips the zoom-step size read by the four Broader/Narrower handlers (4 when checked, 20 when
    ''' not). The two toolbar buttons are kept as an exclusive pair that mirrors the menu check.
    ''' </summary>
    Private Sub MnuOptionMoveWidely_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionMoveWidely.Click
        MnuOptionMoveWidely.Checked = Not MnuOptionMoveWidely.Checked
        ToolBarWidely.Checked = MnuOptionMoveWidely.Checked
        ToolBarNotWidely.Checked = Not (MnuOptionMoveWidely.Checked)
    End Sub
#End Region '思ったより広くを１トグルにした

#Region "Sub MnuOptionOpacity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)"
    ''' <summary>
    ''' Toggles the window between 75% opaque and fully opaque, keeping the toolbar button's check
    ''' in step with the menu.
    ''' </summary>
    Private Sub MnuOptionOpacity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionOpacity.Click
        MnuOptionOpacity.Checked = Not MnuOptionOpacity.Checked
        ToolBarTransparent.Checked = MnuOptionOpacity.Checked
        If MnuOptionOpacity.Checked Then
            Me.Opacity = 0.75
        Else
            Me.Opacity = 1
        End If
    End Sub
#End Region '不透明度をトグルに

#Region "スケールモードを変更するサブルーチン群"
    ''' <summary>
    ''' Switching scale mode discards the current domain. The value-type StructureDomain is reset
    ''' with the mode's own initializer, so the bounds always fit the new mode.
    ''' </summary>
    Private Sub MnuOptionScaleXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionScaleXY.Click
        DrawGraph1.ScaleMode = DrawGraph.EnumScaleMode.XY
        Dim s As DrawGraph.StructureDomain
        s.InitializeXY()
        DrawGraph1.Domain = s
        ' No ReDraw is called here; the follow-up step is left to the Click handler of
        ' MnuOptionOption.
        MnuOptionOption.PerformClick()
    End Sub

    Private Sub MnuOptionScaleLogY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionScaleLogY.Click
        DrawGraph1.ScaleMode = DrawGraph.EnumScaleMode.LogY
        Dim s As DrawGraph.StructureDomain
        s.InitializeLogY()
        DrawGraph1.Domain = s
        MnuOptionOption.PerformClick()
    End Sub
    Private Sub MnuOptionScaleLogX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionScaleLogX.Click
        DrawGraph1.ScaleMode = DrawGraph.EnumScaleMode.LogX
        Dim s As DrawGraph.StructureDomain
        s.InitializeLogX()
        DrawGraph1.Domain = s
        MnuOptionOption.PerformClick()
    End Sub

    Private Sub MnuOptionScaleLogXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionScaleLogXY.Click
        DrawGraph1.ScaleMode = DrawGraph.EnumScaleMode.LogXY
        Dim s As DrawGraph.StructureDomain
        s.InitializeLogXY()
        DrawGraph1.Domain = s
        MnuOptionOption.PerformClick()
    End Sub
#End Region '４つのグラフケールモード変換ルーチン

#Region "Sub DrawGraph1_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrawGraph1.SizeChanged"
    ''' <summary>
    ''' Shows the graph size as "width×height" and redraws. Any exception from either step is
    ''' discarded, so a resize never stops on a failed draw.
    ''' </summary>
    Private Sub DrawGraph1_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrawGraph1.SizeChanged
        Try
            StatusBarPanelGraphSize.Text = DrawGraph1.Width & "×" & DrawGraph1.Height
            ReDraw()
        Catch
        End Try
    End Sub
#End Region

#Region "Sub ReDraw()"
    ''' <summary>
    ''' Builds one a/b value set and gives it to all four formulas, so they all draw with the same
    ''' parameters. Outside Defined mode, s keeps the default values of a new
    ''' StructureFunctionValue.
    ''' </summary>
    Private Sub ReDraw()
        Dim s As New FofX.StructureFunctionValue
        If DrawGraph1.FunctionMode = FofX.EnumFunctionMode.Defined Then
            ' Parse failures are swallowed. If TextBox2 parses but TextBox4 does not, a is set and
            ' b keeps its default value.
            Try
                s.a = CDbl(TextBox2.Text)
                s.b = CDbl(TextBox4.Text)
            Catch
            End Try
        End If
        myFormulaXY.FunctionValue = s
        myFormulaParaX.FunctionValue = s
        myFormulaParaY.FunctionValue = s
        myFormulaPolar.FunctionValue = s
        ' The XY graph is drawn first and the parametric and polar graphs are added to it. A
        ' single Try covers all three calls, so an exception in one skips the ones after it, but
        ' Refresh still runs.
        Try
            DrawGraph1.DrawXY(myFormulaXY, myColorXY)
            DrawGraph1.DrawParaAdd(myFormulaParaX, myFormulaParaY, myColorPara)
            DrawGraph1.DrawPolarAdd(myFormulaPolar, myColorPolar)
        Catch
        End Try
        Me.Refresh()
    End Sub

#End Region

#Region "Sub XYEnable(ByVal b As Boolean)"

    ''' <summary>
    ''' Enables or disables every XY-analysis menu item as one group, so none of them can be enabled
    ''' while the others are not.
    ''' </summary>
    Private Sub XYEnable(ByVal b As Boolean)
        MnuXYFormulaDelete.Enabled = b
        MnuXYRoot.Enabled = b
        MnuXYMax.Enabled = b
        MnuXYMin.Enabled = b
        MnuXYMaxMin.Enabled = b
        MnuXYCalcX.Enabled = b
        MnuXYCalcY.Enabled = b
        MnuXYHenkyokuten.Enabled = b
        MnuXYSessen.Enabled = b
        MnuXYIntegral.Enabled = b
        MnuXYYSeppen.Enabled = b
        MnuXYDiffGraph.Enabled = b
        MnuXYDiffMaxMin.Enabled = b
        MnuXYDiffRoot.Enabled = b
        MnuXYCursor.Enabled = b
    End Sub
#End Region

#Region "Sub ParaEnable(ByVal b As Boolean)"
    ''' <summary>
    ''' Same gating for the parametric-curve menu items.
    ''' </summary>
    Private Sub ParaEnable(ByVal b As Boolean)
        MnuParaDelete.Enabled = b
        MnuParaRootX.Enabled = b
        MnuParaRootY.Enabled = b
        MnuParaXMax.Enabled = b
        MnuParaXMin.Enabled = b
        MnuParaXMaxMin.Enabled = b
        MnuParaYMax.Enabled = b
        MnuParaYMin.Enabled = b
        MnuParaYMaxMin.Enabled = b
        MnuParaCalcX.Enabled = b
        MnuParaCalcY.Enabled = b
        MnuParaCalcFromT.Enabled = b
    End Sub
#End Region

#Region "Sub PolarEnable(ByVal b As Boolean)"
    ''' <summary>
    ''' Same gating for the polar-curve menu items.
    ''' </summary>
    Private Sub PolarEnable(ByVal b As Boolean)
        MnuPolarDelete.Enabled = b
        MnuPolarRootX.Enabled = b
        MnuPolarRootY.Enabled = b
        MnuPolarOrigin.Enabled = b
        MnuPolarXMax.Enabled = b
        MnuPolarXMin.Enabled = b
        MnuPolarXMaxMin.Enabled = b
        MnuPolarYMax.Enabled = b
        MnuPolarYMin.Enabled = b
        MnuPolarYMaxMin.Enabled = b
        MnuPolarCalcX.Enabled = b
        MnuPolarCalcY.Enabled = b
        MnuPolarCalcT.Enabled = b
        MnuPolarCalcR.Enabled = b
    End Sub
#End Region

#Region "アニメーションのスタート・ストップ"
    ''' <summary>
    ''' Adds the step in TextBox3 to a. If either box holds text that CDbl cannot parse, nothing
    ''' changes. The new text raises TextBox2_TextChanged, which redraws while myReDraw is True.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            TextBox2.Text = CStr(CDbl(TextBox2.Text) + CDbl(TextBox3.Text))
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Subtracts TextBox3's step from a, with the same parse rule as Button1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            TextBox2.Text = CStr(CDbl(TextBox2.Text) - CDbl(TextBox3.Text))
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Adds TextBox5's step to b. The text change always redraws through TextBox4_TextChanged.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            TextBox4.Text = CStr(CDbl(TextBox4.Text) + CDbl(TextBox5.Text))
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Subtracts TextBox5's step from b, with the same parse rule.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            TextBox4.Text = CStr(CDbl(TextBox4.Text) - CDbl(TextBox5.Text))
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The redraw for a depends on myReDraw, which is False only while a Timer2 tick steps a, so a
    ''' tick redraws once, when it steps b. TextBox4 always redraws.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If myReDraw Then ReDraw()
    End Sub

    ''' <summary>
    ''' Redraws unconditionally. Timer2_Tick relies on this to produce its single redraw per tick.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        ReDraw()
    End Sub
    ''' <summary>
    ''' Sets the animation period in milliseconds. CInt rounds, so "12.6" gives 13. Text that fails
    ''' to parse, or a value below 1 that the Windows Forms Timer rejects, is dropped by the Catch
    ''' and the old interval stays.
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        Try
            Timer2.Interval = CInt(TextBox6.Text)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The check box directly starts and stops the animation timer.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Timer2.Enabled = CheckBox1.Checked
    End Sub
#End Region

#Region "カーソルの値をステイタスバーに表示"
    ''' <summary>
    ''' Polls the pointer position stored in DrawGraph1.Point and converts it from pixels to graph
    ''' coordinates. Any exception leaves the previous status text in place.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim s As String = ""
        Try
            If MnuXYCursor.Checked Then
                ' After a formula error the cursor mode is switched off. This tick still tries the
                ' XY form, and the Catch covers it if CalcF fails.
                If myFormulaXY.MakeFErrorOccured Then MnuXYCursor.Checked = False
                s = "XY("
                ' Format then CDbl then CStr rounds to four significant digits and drops the
                ' exponent form. For example, 123.456 becomes "1.235e2", then 123.5, then "123.5".
                s += CStr(CDbl(Format(DrawGraph1.XPixelInverse(DrawGraph1.Point.X), "0.000e0")))
                s += ", "
                ' In cursor mode the Y shown is f(x) at the pointer's x, not the pointer's own y.
                s += CStr(CDbl(Format(myFormulaXY.CalcF(DrawGraph1.XPixelInverse(DrawGraph1.Point.X)), "0.000e0")))
                s += ")"
            Else
                s = "("
                s += CStr(CDbl(Format(DrawGraph1.XPixelInverse(DrawGraph1.Point.X), "0.000e0")))
                s += ", "
                s += CStr(CDbl(Format(DrawGraph1.YPixelInverse(DrawGraph1.Point.Y), "0.000e0")))
                s += ")"
            End If
            StatusBarPanelCursor.Text = s
        Catch
        End Try
    End Sub
#End Region

#Region "アニメーションの実行"
    ''' <summary>
    ''' Lowers myReDraw so that stepping a does not redraw. Raising it again before stepping b lets
    ''' TextBox4's handler redraw once with both new values. If b's step fails to parse, b's text
    ''' does not change and no redraw happens on this tick.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        myReDraw = False
        Try
            TextBox2.Text = CStr(CDbl(TextBox2.Text) + CDbl(TextBox3.Text))
        Catch
        End Try
        myReDraw = True
        Try
            TextBox4.Text = CStr(CDbl(TextBox4.Text) + CDbl(TextBox5.Text))
        Catch
        End Try
    End Sub
#End Region

#Region "XY座標上で該当点に印を付ける   Sub ColoringXY(ByVal answer() As Double, ByVal onGraph As Boolean, ByVal number As Boolean, ByVal f As FofX)"
    ''' <summary>
    ''' For each x in answer, draws a short red vertical tick and a label. With onGraph the mark
    ''' sits on the curve at f(x); without it, the mark sits on y = 0. With number the label is the
    ''' 1-based position in answer; without it, the label is the value itself. An empty array draws
    ''' nothing.
    ''' </summary>
    Private Sub ColoringXY(ByVal answer() As Double, ByVal onGraph As Boolean, ByVal number As Boolean, ByVal f As FofX)
        Dim PenRed3 As New System.Drawing.Pen(System.Drawing.Color.Red, 3)
        Dim FontLabel As New System.Drawing.Font(System.Drawing.FontFamily.GenericSerif, 10)
        Dim IndexK As Integer
        For IndexK = 0 To answer.Length - 1
            If number Then
                If onGraph Then
                    ' The tick spans pixel rows YPixel-1 to YPixel+2, converted back through
                    ' YPixelInverse because DrawSingleLine takes graph coordinates. This keeps the
                    ' mark 3 pixels tall at any zoom level and on log scales.
                    DrawGraph1.DrawSingleLine(answer(IndexK), DrawGraph1.YPixelInverse(DrawGraph1.YPixel(f.CalcF(answer(IndexK))) - 1), answer(IndexK), DrawGraph1.YPixelInverse(DrawGraph1.YPixel(f.CalcF(answer(IndexK))) + 2), PenRed3)
                    ' The label is offset 3 pixels along x and 12 pixels back along the pixel y
                    ' axis from the point.
                    DrawGraph1.DrawString(CStr(IndexK + 1), FontLabel, System.Drawing.Brushes.Red, DrawGraph1.XPixel(answer(IndexK)) + 3, DrawGraph1.YPixel(f.CalcF(answer(IndexK))) - 12)
                Else
                    DrawGraph1.DrawSingleLine(answer(IndexK), DrawGraph1.YPixelInverse(DrawGraph1.YPixel(0) - 1), answer(IndexK), DrawGraph1.YPixelInverse(DrawGraph1.YPixel(0) + 2), PenRed3)
                    DrawGraph1.DrawString(CStr(IndexK + 1), FontLabel, System.Drawing.Brushes.Red, DrawGraph1.XPixel(answer(IndexK)) + 3, DrawGraph1.YPixel(0) - 12)
                End If
            Else
                If onGraph Then
                    DrawGraph1.DrawSingleLine(answer(IndexK), DrawGraph1.YPixelInverse(DrawGraph1.YPixel(f.CalcF(answer(IndexK))) - 1), answer(IndexK), DrawGraph1.YPixelInverse(DrawGraph1.YPixel(f.CalcF(answer(IndexK))) + 2), PenRed3)
                    DrawGraph1.DrawString(CStr(answer(IndexK)), FontLabel, System.Drawing.Brushes.Red, DrawGraph1.XPixel(answer(IndexK)) + 3, DrawGraph1.YPixel(f.CalcF(answer(IndexK))) - 12)
                Else
                    DrawGraph1.DrawSingleLine(answer(IndexK), DrawGraph1.YPixelInverse(DrawGraph1.YPixel(0) - 1), answer(IndexK), DrawGraph1.YPixelInverse(DrawGraph1.YPixel(0) + 2), PenRed3)
                    DrawGraph1.DrawString(CStr(answer(IndexK)), FontLabel, System.Drawing.Brushes.Red, DrawGraph1.XPixel(answer(IndexK)) + 3, DrawGraph1.YPixel(0) - 12)
                End If
            End If
        Next
        PenRed3.Dispose()
        FontLabel.Dispose()
    End Sub
#End Region

#Region "パラメータ表示上に印を付ける  Sub ColoringPara(ByVal answer() As Double, ByVal number As Boolean)"
    ''' <summary>
    ''' answer holds parameter values t. Each mark is placed at (x(t), y(t)) from myFormulaParaX and
    ''' myFormulaParaY, with the same tick size and label offsets as ColoringXY.
    ''' </summary>
    Private Sub ColoringPara(ByVal answer() As Double, ByVal number As Boolean)
        Dim PenRed3 As New System.Drawing.Pen(System.Drawing.Color.Red, 3)
        Dim FontLabel As New System.Drawing.Font(System.Drawing.FontFamily.GenericSerif, 10)
        Dim IndexK As Integer
        For IndexK = 0 To answer.Length - 1
            If number Then
                DrawGraph1.DrawSingleLine(myFormulaParaX.CalcF(answer(IndexK)), DrawGraph1.YPixelInverse(DrawGraph1.YPixel(myFormulaParaY.CalcF(answer(IndexK))) - 1), myFormulaParaX.CalcF(answer(IndexK)), DrawGraph1.YPixelInverse(DrawGraph1.YPixel(myFormulaParaY.CalcF(answer(IndexK))) + 2), PenRed3)
                DrawGraph1.DrawString(CStr(IndexK + 1), FontLabel, System.Drawing.Brushes.Red, DrawGraph1.XPixel(myFormulaParaX.CalcF(answer(IndexK))) + 3, DrawGraph1.YPixel(myFormulaParaY.CalcF(answer(IndexK))) - 12)
            Else
                DrawGraph1.DrawSingleLine(myFormulaParaX.CalcF(answer(IndexK)), DrawGraph1.YPixelInverse(DrawGraph1.YPixel(myFormulaParaY.CalcF(answer(IndexK))) - 1), myFormulaParaX.CalcF(answer(IndexK)), DrawGraph1.YPixelInverse(DrawGraph1.YPixel(myFormulaParaY.CalcF(answer(IndexK))) + 2), PenRed3)
                DrawGraph1.DrawString(CStr(answer(IndexK)), FontLabel, System.Drawing.Brushes.Red, DrawGraph1.XPixel(myFormulaParaX.CalcF(answer(IndexK))) + 3, DrawGraph1.YPixel(myFormulaParaY.CalcF(answer(IndexK))) - 12)
            End If
        Next
        PenRed3.Dispose()
        FontLabel.Dispose()
    End Sub
#End Region

#Region "極座標表示上に印を付ける   Sub ColoringPolar(ByVal answer() As Double, ByVal number As Boolean, ByVal fx As FofX, ByVal fy As FofX)"
    ''' <summary>
    ''' Like ColoringPara, but the caller supplies the two formulas that map each answer value to x
    ''' and y.
    ''' </summary>
    Private Sub ColoringPolar(ByVal answer() As Double, ByVal number As Boolean, ByVal fx As FofX, ByVal fy As FofX)
        Dim PenRed3 As New System.Drawing.Pen(System.Drawing.Color.Red, 3)
        Dim FontLabel As New System.Drawing.Font(System.Drawing.FontFamily.GenericSerif, 10)
        Dim IndexK As Integer
        For IndexK = 0 To answer.Length - 1
            If number Then
                DrawGraph1.DrawSingleLine(fx.CalcF(answer(IndexK)), DrawGraph1.YPixelInverse(DrawGraph1.YPixel(fy.CalcF(answer(IndexK))) - 1), fx.CalcF(answer(IndexK)), DrawGraph1.YPixelInverse(DrawGraph1.YPixel(fy.CalcF(answer(IndexK))) + 2), PenRed3)
                DrawGraph1.DrawString(CStr(IndexK + 1), FontLabel, System.Drawing.Brushes.Red, DrawGraph1.XPixel(fx.CalcF(answer(IndexK))) + 3, DrawGraph1.YPixel(fy.CalcF(answer(IndexK))) - 12)
            Else
                DrawGraph1.DrawSingleLine(fx.CalcF(answer(IndexK)), DrawGraph1.YPixelInverse(DrawGraph1.YPixel(fy.CalcF(answer(IndexK))) - 1), fx.CalcF(answer(IndexK)), DrawGraph1.YPixelInverse(DrawGraph1.YPixel(fy.CalcF(answer(IndexK))) + 2), PenRed3)
                DrawGraph1.DrawString(CStr(answer(IndexK)), FontLabel, System.Drawing.Brushes.Red, DrawGraph1.XPixel(fx.CalcF(answer(IndexK))) + 3, DrawGraph1.YPixel(fy.CalcF(answer(IndexK))) - 12)
            End If
        Next
        PenRed3.Dispose()
        FontLabel.Dispose()
    End Sub
#End Region

#Region "ステイタスバーのリサイズ"
    ''' <summary>
    ''' Skipping the minimized state keeps the panels from being resized against a collapsed status
    ''' bar.
    ''' </summary>
    Private Sub GraphAnalyzer_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        If WindowState = FormWindowState.Minimized Then Exit Sub
        ' The four formula panels share the bar width minus 190 pixels, which is left for the
        ' other panels. For example, a bar 990 wide gives (990-190)/4 = 200 per panel.
        StatusBarPanelFormulaXY.Width = CInt((StatusBar1.Width - 190) / 4)
        StatusBarPanelFormulaParaX.Width = CInt((StatusBar1.Width - 190) / 4)
        StatusBarPanelFormulaParaY.Width = CInt((StatusBar1.Width - 190) / 4)
        StatusBarPanelFormulaPolar.Width = CInt((StatusBar1.Width - 190) / 4)
    End Sub
#End Region

#Region "General Event"
#Region "視点の移動関連"
    ''' <summary>
    ''' Each toolbar handler below only raises the Click of its menu item, so the behaviour and the
    ''' menu checks are set in one place.
    ''' </summary>
    Private Sub ToolBarUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarUp.Click
        MnuOptionUp.PerformClick()
    End Sub

    Private Sub ToolBarDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarDown.Click
        MnuOptionDown.PerformClick()
    End Sub

    Private Sub ToolBarLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarLeft.Click
        MnuOptionLeft.PerformClick()
    End Sub

    Private Sub ToolBarRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarRight.Click
        MnuOptionRight.PerformClick()
    End Sub
#End Region

#Region "倍率の変更"
    Private Sub ToolBarBroaderXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarBroaderXY.Click
        MnuOptionBroaderXY.PerformClick()
    End Sub

    Private Sub ToolBarNarrowerXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarNarrowerXY.Click
        MnuOptionNarrowerXY.PerformClick()
    End Sub

    Private Sub ToolBarBroaderX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarBroaderX.Click
        MnuOptionBroaderX.PerformClick()
    End Sub

    Private Sub ToolBarNarrowerX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarNarrowerX.Click
        MnuOptionNarrowerX.PerformClick()
    End Sub


    Private Sub ToolBarBroaderY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarBroaderY.Click
        MnuOptionBroaderY.PerformClick()
    End Sub

    Private Sub ToolBarNarrowerY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarNarrowerY.Click
        MnuOptionNarrowerY.PerformClick()
    End Sub

#End Region

#Region "ちょっと広く"
    ''' <summary>
    ''' Clearing the check first means the toggle in MnuOptionMoveWidely_Click always ends checked,
    ''' so this button selects the wide step whatever the earlier state was.
    ''' </summary>
    Private Sub ToolBarWidely_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarWidely.Click
        MnuOptionMoveWidely.Checked = False
        MnuOptionMoveWidely.PerformClick()
    End Sub

    Private Sub ToolBarNotWidely_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarNotWidely.Click
        ' Setting the check first means the toggle always ends unchecked, which selects the fine
        ' step.
        MnuOptionMoveWidely.Checked = True
        MnuOptionMoveWidely.PerformClick()
    End Sub

#End Region

#Region "スケールの変更"
    Private Sub ToolBarXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarXY.Click
        MnuOptionScaleXY.PerformClick()
    End Sub

    Private Sub ToolBarLogY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarLogY.Click
        MnuOptionScaleLogY.PerformClick()
    End Sub

    Private Sub ToolBarLogX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarLogX.Click
        MnuOptionScaleLogX.PerformClick()
    End Sub

    Private Sub ToolBarLogXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarLogXY.Click
        MnuOptionScaleLogXY.PerformClick()
    End Sub

#End Region

#Region "オプションの設定"
    Private Sub ToolBarOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarOption.Click
        MnuOptionOption.PerformClick()
    End Sub
#End Region

#Region "変数「a b」の使用・不使用"
    Private Sub ToolBarAB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarAB.Click
        MnuOptionAB.PerformClick()
    End Sub

    ''' <summary>
    ''' Switches between the One and Defined function modes. Any mode other than One goes to One.
    ''' Turning a and b on sets FunctionUsing to "ab" and enables Panel1, which holds the a/b
    ''' controls.
    ''' </summary>
    Private Sub MnuOptionAB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOptionAB.Click
        If DrawGraph1.FunctionMode = FofX.EnumFunctionMode.One Then
            DrawGraph1.FunctionMode = FofX.EnumFunctionMode.Defined
            DrawGraph1.FunctionUsing = "ab"
            Panel1.Enabled = True
        Else
            ' Turning a and b off clears all four formulas and their status texts, since formulas
            ' written with a and b can no longer be evaluated in this mode.
            DrawGraph1.FunctionMode = FofX.EnumFunctionMode.One
            DrawGraph1.FunctionUsing = ""
            MessageBox.Show("変数「a b」不使用に変更されたので、関数式を削除します。")
            StatusBarPanelFormulaXY.Text = ""
            StatusBarPanelFormulaParaX.Text = ""
            StatusBarPanelFormulaParaY.Text = ""
            StatusBarPanelFormulaPolar.Text = ""
            myFormulaXY.MakeF("")
            myFormulaParaX.MakeF("")
            myFormulaParaY.MakeF("")
            myFormulaPolar.MakeF("")
            Panel1.Enabled = False
        End If
        ReDraw()
        ' The checks are set from the final mode rather than toggled, so the menu and the toolbar
        ' button always agree with DrawGraph1.FunctionMode.
        If DrawGraph1.FunctionMode = FofX.EnumFunctionMode.Defined Then
            ToolBarAB.Checked = True
            MnuOptionAB.Checked = True
        Else
            ToolBarAB.Checked = False
            MnuOptionAB.Checked = False
        End If
    End Sub

#End Region

#Region "透過"
    ''' <summary>
    ''' Forwards to the opacity toggle, which also updates this button's check.
    ''' </summary>
    Private Sub ToolBarTransparent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarTransparent.Click
        MnuOptionOpacity.PerformClick()
    End Sub
#End Region
#End Region


End Class
