' Turns typed formula text into function objects for explicit y=f(x), parametric x(t), y(t) and
' polar r(t) graphs, and runs the menu commands that draw, save and analyse them. The Formula*
' helpers set up a shared formula object and parse the text with MakeF, then update the status
' bar. On a BaseFofXException they turn IsThrowException off and rethrow, so the calling menu loop
' can show the message and prompt again. Load prepares the default properties, the drawing mode
' and the four formula objects. The root, maximum and minimum commands run a new Solver over the
' drawing domain, write results to TextBox1 and mark them on the graph through ColoringXY.
Imports System.Math
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Drawing
Partial Public Class GraphAnalyzer
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "


#End Region

#Region " 陽関数の定義等と描画 Y=F(X) "
    ''' <summary>
    ''' Parses an explicit formula into myFormulaXY. SetProperty is called again here with True as
    ''' the first argument and "abx" as the last text, where Load used False and
    ''' DrawGraph1.FunctionUsing &amp; "x".
    ''' </summary>
    Private Sub FormulaXY(ByVal formula As String)
        myFormulaXY.SetProperty(True, True, myFofXProperty.TrigonometricalType, "x", "abx", DrawGraph1.FunctionMode)
        Try
            myFormulaXY.MakeF(formula)
            ' IsThrowException is turned off only after MakeF succeeds, so the evaluations made by
            ' ReDraw below run with the flag off.
            myFormulaXY.IsThrowException = False
            ReDraw()
            XYEnable(True)
            ' The status bar changes only after a successful parse, so a rejected formula leaves
            ' the old text shown.
            StatusBarPanelFormulaXY.Text = "y= " & formula
        Catch e As BaseFofXException
            ' The flag is also turned off on the failure path, so it is off whichever way control
            ' leaves.
            myFormulaXY.IsThrowException = False
            Throw e
        End Try
    End Sub
#End Region

#Region "パラメータ表示"
    ''' <summary>
    ''' Parses only x(t). Unlike FormulaXY and FormulaPolar, it does not redraw or enable any
    ''' controls, so the caller must also set y(t) and draw.
    ''' </summary>
    Private Sub FormulaParaX(ByVal formula As String)
        myFormulaParaX.SetProperty(True, True, myFofXProperty.TrigonometricalType, "t", "abt", DrawGraph1.FunctionMode)
        Try
            myFormulaParaX.MakeF(formula)
            myFormulaParaX.IsThrowException = False
            StatusBarPanelFormulaParaX.Text = "x= " & formula
        Catch e As BaseFofXException
            myFormulaParaX.IsThrowException = False
            Throw e
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as FormulaParaX for the y(t) half of a parametric curve, using "t" as the
    ''' variable.
    ''' </summary>
    Private Sub FormulaParaY(ByVal formula As String)
        myFormulaParaY.SetProperty(True, True, myFofXProperty.TrigonometricalType, "t", "abt", DrawGraph1.FunctionMode)
        Try
            myFormulaParaY.MakeF(formula)
            myFormulaParaY.IsThrowException = False
            StatusBarPanelFormulaParaY.Text = "y=" & formula
        Catch e As BaseFofXException
            myFormulaParaY.IsThrowException = False
            Throw e
        End Try
    End Sub
#End Region

#Region "極座標表示"
    ''' <summary>
    ''' Parses r(t) and then redraws. PolarEnable(True) runs only when MakeF did not throw.
    ''' </summary>
    Private Sub FormulaPolar(ByVal formula As String)
        myFormulaPolar.SetProperty(True, True, myFofXProperty.TrigonometricalType, "t", "abt", DrawGraph1.FunctionMode)
        Try
            myFormulaPolar.MakeF(formula)
            myFormulaPolar.IsThrowException = False
            StatusBarPanelFormulaPolar.Text = "r= " & formula
            ReDraw()
            PolarEnable(True)
        Catch e As BaseFofXException
            myFormulaPolar.IsThrowException = False    '例外のスロー 選択する
            Throw e
        End Try
    End Sub
#End Region

#Region "初期化関係"
    ''' <summary>
    ''' Startup. DrawGraph1.FunctionMode must be set before the four SetProperty calls, because each
    ''' call reads it.
    ''' </summary>
    Private Sub GraphAnalyzer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Text = "Graph Analyzer 11"
        'FofXの初期化
        Dim f As New FofX
        ' Keeps the property set of a default FofX. Its TrigonometricalType is reused each time a
        ' formula object is configured in this class.
        myFofXProperty = f.PropertyAll
        Dim s As New Solver
        '陽関数での使い回し
        mySolverProperty = s.PropertyAll
        ' Every solver command copies mySolverProperty into a new Solver, so this setting applies
        ' to all of them.
        mySolverProperty.IsThrowException = False


        '座標軸の定義
        DrawGraph1.IsThrowException = False
        DrawGraph1.FunctionMode = FofX.EnumFunctionMode.One

        ' The variable lists here combine DrawGraph1.FunctionUsing with the variable name, "x" for
        ' the explicit formula and "t" for the other three.
        myFormulaXY.SetProperty(False, True, myFofXProperty.TrigonometricalType, "x", DrawGraph1.FunctionUsing & "x", DrawGraph1.FunctionMode)
        myFormulaParaX.SetProperty(False, True, myFofXProperty.TrigonometricalType, "t", DrawGraph1.FunctionUsing & "t", DrawGraph1.FunctionMode)
        myFormulaParaY.SetProperty(False, True, myFofXProperty.TrigonometricalType, "t", DrawGraph1.FunctionUsing & "t", DrawGraph1.FunctionMode)
        myFormulaPolar.SetProperty(False, True, myFofXProperty.TrigonometricalType, "t", DrawGraph1.FunctionUsing & "t", DrawGraph1.FunctionMode)

        'カーソルのみ表示。
        Panel1.Enabled = False

        ' Gives the input dialog the same icon as this form before any dialog is opened.
        FormInputBox.MathAnaIcon = Me.Icon
        '各ラジオボタンの無効化
        XYEnable(False)
        ParaEnable(False)
        PolarEnable(False)

    End Sub
    '**************************************************
#End Region


#Region " 各種メニュークリックで記述"
    ''' <summary>
    ''' Closes the form and then disposes it directly.
    ''' </summary>
    Private Sub MnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuExit.Click
        '終了ボタン
        Me.Close()
        Me.Dispose()
    End Sub

    '----------------------------------------------------------
    '　メニューテキスト削除
    '----------------------------------------------------------
    Private Sub MnuTextDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuTextDelete.Click
        ' Clears only the results log; formulas and graphs are unchanged.
        Me.TextBox1.Text = ""
    End Sub
    '----------------------------------------------------------
    '　メニューグラフ削除
    '----------------------------------------------------------
    Private Sub MnuGraphDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuGraphDelete.Click
        ' Only redraws from the current formula objects; no formula is changed.
        ReDraw()
    End Sub
    '----------------------------------------------------------
    '　メニューグラフ削除ALL
    '----------------------------------------------------------
    Private Sub MnuGraphDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuGraphDeleteAll.Click
        ' Clears all four status texts, then empties every formula with MakeF(""). This happens
        ' before ReDraw so that the redraw sees empty formulas. The control groups are disabled
        ' afterwards.
        Me.StatusBarPanelFormulaXY.Text = ""
        Me.StatusBarPanelFormulaParaX.Text = ""
        Me.StatusBarPanelFormulaParaY.Text = ""
        Me.StatusBarPanelFormulaPolar.Text = ""

        myFormulaXY.MakeF("")
        myFormulaParaX.MakeF("")
        myFormulaParaY.MakeF("")
        myFormulaPolar.MakeF("")
        ReDraw()
        XYEnable(False)
        ParaEnable(False)
        PolarEnable(False)
    End Sub
    '----------------------------------------------------------
    '　メニューテキストセーブ
    '----------------------------------------------------------
    Private Sub MnuTextSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuTextSave.Click
        ' File number 1 is fixed, so this relies on no other file being open under that number.
        ' PrintLine writes the log followed by a line end.
        SaveFileDialog1.Filter = "テキストファイル(*.txt)|*.txt"
        SaveFileDialog1.FileName = ""
        If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            If SaveFileDialog1.FileName <> "" Then
                FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)
                PrintLine(1, TextBox1.Text)
                FileClose(1)
            End If
        End If
    End Sub
    '----------------------------------------------------------
    '　メニューグラフセーブ
    '----------------------------------------------------------
    Private Sub MnuGraphSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuGraphSave.Click
        ' The graph is always written as BMP, whatever extension the user types.
        SaveFileDialog1.Filter = "ビットマップ(*.bmp)|*.bmp"
        SaveFileDialog1.FileName = ""
        If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            If SaveFileDialog1.FileName <> "" Then
                DrawGraph1.Image.Save(SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
            End If
        End If
    End Sub
    '----------------------------------------------------------
    '　メニューX-Yの関数式の入力
    '----------------------------------------------------------
    Private Sub MnuXYFormula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYFormula.Click
        ' Asks for y=f(x) until a formula is accepted or the dialog is cancelled. old keeps the
        ' previous formula so a cancel can restore it.
        Dim norm As Boolean
        Dim res, old As String

        old = myFormulaXY.OldFormula
        ' res prefills the dialog. On the first pass it holds the current formula; after a
        ' rejected entry it holds the rejected text, so the user can edit it.
        res = old

        norm = False
        Do
            Dim f As New FormInputBox
            f.SetProperty("関数式 y=f(x) のf(x)を入力してください。", "関数式の入力", res)
            Try
                If f.ShowDialog = Windows.Forms.DialogResult.OK Then
                    res = f.Result
                    '式の代入
                    FormulaXY(f.Result)
                    norm = True
                    ' The log entry is added only after FormulaXY succeeded.
                    TextBox1.Text &= vbNewLine & "陽関数グラフ" & vbNewLine & "y=" & f.Result & vbNewLine
                Else
                    Try
                        ' Cancel puts the previous formula back and ignores any error from doing
                        ' so. norm is then set so the loop ends either way.
                        FormulaXY(old)
                    Catch

                    End Try
                    norm = True
                End If

            Catch er As BaseFofXException
                MessageBox.Show(er.Message)
            End Try
        Loop While norm = False
    End Sub
    '----------------------------------------------------------
    '　Ｘ-Ｙのグラフ式を削除 クリアー
    '----------------------------------------------------------
    Private Sub MnuXYFormulaDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYFormulaDelete.Click
        ' Empties the explicit formula before ReDraw, so the redraw no longer draws it; then the
        ' XY controls are disabled.
        myFormulaXY.MakeF("")
        Me.StatusBarPanelFormulaXY.Text = ""
        ReDraw()
        XYEnable(False)
    End Sub

    '色の設定
    '----------------------------------------------------------
    '　Ｘ-Ｙの色の設定
    '----------------------------------------------------------
    Private Sub MnuXYColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYColor.Click
        ' The dialog opens showing the current colour. A redraw follows only when OK is chosen.
        ColorDialog1.Color = myColorXY
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            myColorXY = ColorDialog1.Color
            ReDraw()
        End If
    End Sub

    '----------------------------------------------------------
    '　Ｘ-Ｙのグラフ色を追加の設定
    '----------------------------------------------------------
    Private Sub MnuXYAddColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYAddColor.Click

        ' No redraw here. The colour is used only by curves added later through
        ' MnuXYAddFormula_Click.
        ColorDialog1.Color = myColorXYAdd

        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            myColorXYAdd = ColorDialog1.Color
        End If
    End Sub
    '----------------------------------------------------------
    '　Ｘ-Ｙのグラフを追加入力
    '----------------------------------------------------------
    Private Sub MnuXYAddFormula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYAddFormula.Click
        ' A separate FofX is used so that an added curve never replaces myFormulaXY. Its variable
        ' list is just "x" and its mode is fixed to One, whatever DrawGraph1 uses.
        Dim f As New FofX
        Dim norm As Boolean
        Dim res As String

        res = ""
        f.SetProperty(True, True, myFofXProperty.TrigonometricalType, "x", "x", FofX.EnumFunctionMode.One)
        norm = False
        Do
            Dim finput As New FormInputBox
            finput.SetProperty("関数式 y=f(x) のf(x)を入力してください。", "関数式の入力", res)
            Try
                If finput.ShowDialog = Windows.Forms.DialogResult.OK Then
                    res = finput.Result
                    ' A parse error skips drawing, leaves norm False and reopens the dialog with
                    ' the rejected text.
                    f.MakeF(finput.Result)
                    f.IsThrowException = False
                    ' Draws the extra curve in myColorXYAdd without storing it in any field of
                    ' this class.
                    DrawGraph1.DrawXYAdd(f, myColorXYAdd)
                    norm = True
                Else
                    norm = True
                End If
            Catch er As BaseFofXException
                MessageBox.Show(er.Message)
            End Try
        Loop While norm = False
    End Sub
    '----------------------------------------------------------
    '　メニューカーソル (スクロールバー有り無し)
    '----------------------------------------------------------
    Private Sub MnuXYCursor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYCursor.Click
        ' Only toggles the menu check mark.
        MnuXYCursor.Checked = Not MnuXYCursor.Checked
    End Sub

    '----------------------------------------------------------
    '　Ｘ-Ｙの根
    '----------------------------------------------------------
    Private Sub MnuXYRoot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYRoot.Click
        ' A new Solver per command, given the shared settings from Load.
        Dim s As New Solver
        s.PropertyAll = mySolverProperty

        TextBox1.Text &= vbNewLine & "x軸との交点" & vbNewLine

        ' Searches only between the drawing domain's XMin and XMax, so roots outside the visible
        ' range are not reported.
        Dim res As Double() = s.Roots(myFormulaXY, Me.DrawGraph1.Domain.XMin, Me.DrawGraph1.Domain.XMax, Solver.EnumDirection.Up)
        ' The solver reports "none" as a one-element array holding NaN.
        If res.Length = 1 And Double.IsNaN(res(0)) Then
            TextBox1.Text &= "ありませんでした。" & vbNewLine
        Else
            For i As Integer = 0 To res.Length - 1
                TextBox1.Text &= "x" & i + 1 & "=" & res(i) & vbNewLine
            Next
            ' Roots are logged unrounded. ColoringXY gets False, True here, while the extremum
            ' commands pass True, True.
            ColoringXY(res, False, True, myFormulaXY)
        End If
    End Sub
    '----------------------------------------------------------
    '　Ｘ-Ｙの極大
    '----------------------------------------------------------
    Private Sub MnuXYMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYMax.Click
        Dim s As New Solver
        s.PropertyAll = mySolverProperty

        TextBox1.Text &= vbNewLine & "極大" & vbNewLine


        ' Same search range as the roots, but for local maxima.
        Dim res As Double() = s.Maxs(myFormulaXY, Me.DrawGraph1.Domain.XMin, Me.DrawGraph1.Domain.XMax, Solver.EnumDirection.Up)
        If res.Length = 1 And Double.IsNaN(res(0)) Then
            TextBox1.Text &= "ありませんでした。" & vbNewLine
        Else
            For i As Integer = 0 To res.Length - 1
                ' Format rounds to ten decimals in scientific form and CDbl turns it back into a
                ' number. For example, 1.23456789012345 becomes "1.2345678901e00" and is printed
                ' as 1.2345678901.
                TextBox1.Text &= "x" & i + 1 & "=" & CDbl(Format(res(i), "0.0000000000e00")) & vbNewLine
                ' y is computed from the unrounded x, not the rounded value shown above it.
                TextBox1.Text &= "  y=" & myFormulaXY.CalcF(res(i)) & vbNewLine

            Next
            ColoringXY(res, True, True, myFormulaXY)
        End If
    End Sub
    '----------------------------------------------------------
    '　Ｘ-Ｙの極小
    '----------------------------------------------------------
    Private Sub MnuXYMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYMin.Click
        Dim s As New Solver
        s.PropertyAll = mySolverProperty

        TextBox1.Text &= vbNewLine & "極小" & vbNewLine

        ' Local minima over the visible domain. The output and marking follow MnuXYMax_Click.
        Dim res As Double() = s.Mins(myFormulaXY, Me.DrawGraph1.Domain.XMin, Me.DrawGraph1.Domain.XMax, Solver.EnumDirection.Up)
        If res.Length = 1 And Double.IsNaN(res(0)) Then
            TextBox1.Text &= "ありませんでした。" & vbNewLine
        Else
            For i As Integer = 0 To res.Length - 1
                TextBox1.Text &= "x" & i + 1 & "=" & CDbl(Format(res(i), "0.0000000000e00")) & vbNewLine
                TextBox1.Text &= "  y=" & myFormulaXY.CalcF(res(i)) & vbNewLine
            Next
            ColoringXY(res, True, True, myFormulaXY)
        End If
    End Sub
    '----------------------------------------------------------
    '　Ｘ-Ｙの極大極小
    '----------------------------------------------------------
    Private Sub MnuXYMaxMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYMaxMin.Click
        Dim s As New Solver
        s.PropertyAll = mySolverProperty

        TextBox1.Text &= vbNewLine & "極大極小" & vbNewLine

        ' MaxMins returns maxima and minima together in one array, so the numbering x1, x2, … runs
        ' across both kinds.
        Dim res As Double() = s.MaxMins(myFormulaXY, Me.DrawGraph1.Domain.XMin, Me.DrawGraph1.Domain.XMax, Solver.EnumDirection.Up)
        If res.Length = 1 And Double.IsNaN(res(0)) Then
            TextBox1.Text &= "ありませんでした。" & vbNewLine
        Else
            For i As Integer = 0 To res.Length - 1
                TextBox1.Text &= "x" & i + 1 & "=" & CDbl(Format(res(i), "0.0000000000e00")) & vbNewLine
                TextBox1.Text &= "  y=" & myFormulaXY.CalcF(res(i)) & vbNewLine
            Next
            ColoringXY(res, True, True, myFormulaXY)
        End If
    End Sub
    '----------------------------------------------------------
    '　Ｘ-Ｙの導関数
    '----------------------------------------------------------
    Private Sub MnuXYDiffGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYDiffGraph.Click

        ' Clone keeps the settings of myFormulaXY. MakeF then replaces its formula with the text
        ' from PrimeFofX.
        Dim f As FofX = myFormulaXY.Clone
        f.MakeF(myFormulaXY.PrimeFofX)


        ' The derivative is drawn in Gold as an added curve; myFormulaXY itself is unchanged.
        DrawGraph1.DrawXYAdd(f, Color.Gold)
    End Sub

    '----------------------------------------------------------
    '　Ｘ-Ｙのy' 計算 xの値よりyを計算
    '　FofXのF出力を使う場合は注意
    ''----------------------------------------------------------
    Private Sub MnuXYCalcY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuXYCalcY.Click
        Dim norm As Boolean
        Dim x As Double
        ' With FunctionMode None and an empty variable list, f only turns the typed text into a
        ' number. x then holds that value, which is also stored in res(0).
        Dim f As FofX = myFormulaXY.CloneNew

        ' Mode None and an empty variable list are set on the copy only, so myFormulaXY keeps its
        ' own settings.
        f.SetProperty(True, True, myFofXProperty.TrigonometricalType, "x", "", FofX.EnumFunctionMode.None)

        norm = False
        Do
            Dim finput As New FormInputBox
            finput.SetProperty("x の値を入力してください。", "yの値の計算")
            Try
                If finput.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' A text that cannot be evaluated raises BaseFofXException; the message is
                    ' shown and the prompt repeats.
                    x = f.F(finput.Result)
                    Dim res(0) As Double
                    res(0) = x
                    ' ColoringXY takes an array, so the single x is wrapped in a one-element array
                    ' and marked with True, False.
                    ColoringXY(res, True, False, myFormulaXY)
                    TextBox1.Text &= vbNewLine & "yの値の計算" & vbNewLine
                    TextBox1.Text &= "x=" & x & vbNewLine
                    ' Unlike the other entries, this line ends without a line break. The next log
                    ' entry still starts on its own line because each one begins with vbNewLine.
                    TextBox1.Text &= "  y=" & myFormulaXY.CalcF(x)
                    norm = True
                Else
                    norm = True
                End If
            Catch er As BaseFofXException
                MessageBox.Show(er.Message)
            End Try
        Loop While norm = False

    End Sub
#End Region

End Class
