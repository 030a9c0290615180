''' <summary>
''' FofX、Solver、DrawGraphの設定を編集するダイアログです。
''' OKで、編集した構造体をプロパティに入れてDialogResult.OKで閉じます。キャンセルでは何も変わりません。
''' </summary>
Public Class FormOption

    ''' <summary>
    ''' Copies of the three setting structures. Load shows them, and OK writes edited versions back
    ''' for the caller to read.
    ''' </summary>
    Private myFofXProperty As FofX.StructurePropertyAll
    Private mySolverProperty As Solver.StructurePropertyAll
    Private myDrawGraphProperty As DrawGraph.StructurePropertyAll
    ''' <summary>
    ''' Only shown in a label and never edited here.
    ''' </summary>
    Private myDrawGraphSize As Size

    Public Property FofXProperty() As FofX.StructurePropertyAll
        Get
            Return myFofXProperty
        End Get
        Set(ByVal value As FofX.StructurePropertyAll)
            myFofXProperty = value
        End Set
    End Property

    Public Property SolverProperty() As Solver.StructurePropertyAll
        Get
            Return mySolverProperty
        End Get
        Set(ByVal value As Solver.StructurePropertyAll)
            mySolverProperty = value
        End Set
    End Property

    Public Property DrawGraphProperty() As DrawGraph.StructurePropertyAll
        Get
            Return myDrawGraphProperty
        End Get
        Set(ByVal value As DrawGraph.StructurePropertyAll)
            myDrawGraphProperty = value
        End Set
    End Property

    ''' <summary>
    ''' グラフの大きさ(ピクセル)です。定義域の横に表示します。
    ''' </summary>
    Public Property DrawGraphSize() As Size
        Get
            Return myDrawGraphSize
        End Get
        Set(ByVal value As Size)
            myDrawGraphSize = value
        End Set
    End Property

    Private Sub FormOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Exactly one of the two radio buttons ends up checked.
        RadioButtonDeg.Checked = (myFofXProperty.TrigonometricalType = FofX.EnumTrigonometricalType.Deg)
        RadioButtonRad.Checked = Not RadioButtonDeg.Checked

        ' CStr here and CInt/CDbl in ButtonOK_Click all use the current culture, so the shown text
        ' converts back.
        TextBoxSolveMax.Text = CStr(mySolverProperty.SolveMax)
        TextBoxSolveEpsilon.Text = CStr(mySolverProperty.SolveEpsilon)
        TextBoxSolveEqualZero.Text = CStr(mySolverProperty.SolveEqualZero)
        TextBoxRootStep.Text = CStr(mySolverProperty.RootStep)
        TextBoxRootReach.Text = CStr(mySolverProperty.RootReach)
        TextBoxIntegralMax.Text = CStr(mySolverProperty.IntegralMax)

        With myDrawGraphProperty.Domain
            TextBoxXMin.Text = CStr(.XMin) : TextBoxXMax.Text = CStr(.XMax) : TextBoxXStep.Text = CStr(.XStep)
            TextBoxYMin.Text = CStr(.YMin) : TextBoxYMax.Text = CStr(.YMax) : TextBoxYStep.Text = CStr(.YStep)
            TextBoxTMin.Text = CStr(.TMin) : TextBoxTMax.Text = CStr(.TMax) : TextBoxTStep.Text = CStr(.TStep)
        End With
        TextBoxDivideMax.Text = CStr(myDrawGraphProperty.DivideMax)
        LabelGraphSize.Text = "グラフの大きさ: " & myDrawGraphSize.Width & "×" & myDrawGraphSize.Height
        ' Checked only when the graph mode is Defined.
        CheckBoxAB.Checked = (myDrawGraphProperty.FunctionMode = FofX.EnumFunctionMode.Defined)
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' Edits go into local copies and reach the fields only at the end. A bad number or an
        ' invalid domain leaves every property as it was, and the dialog stays open.
        Dim s As Solver.StructurePropertyAll = mySolverProperty
        Dim d As DrawGraph.StructurePropertyAll = myDrawGraphProperty
        Try
            ' CInt rounds to even, so 2.5 gives 2 and 3.5 gives 4. Any text that does not convert
            ' goes to the Catch.
            s.SolveMax = CInt(TextBoxSolveMax.Text)
            s.SolveEpsilon = CDbl(TextBoxSolveEpsilon.Text)
            s.SolveEqualZero = CDbl(TextBoxSolveEqualZero.Text)
            s.RootStep = CDbl(TextBoxRootStep.Text)
            s.RootReach = CDbl(TextBoxRootReach.Text)
            s.IntegralMax = CInt(TextBoxIntegralMax.Text)
            d.Domain.XMin = CDbl(TextBoxXMin.Text) : d.Domain.XMax = CDbl(TextBoxXMax.Text) : d.Domain.XStep = CDbl(TextBoxXStep.Text)
            d.Domain.YMin = CDbl(TextBoxYMin.Text) : d.Domain.YMax = CDbl(TextBoxYMax.Text) : d.Domain.YStep = CDbl(TextBoxYStep.Text)
            d.Domain.TMin = CDbl(TextBoxTMin.Text) : d.Domain.TMax = CDbl(TextBoxTMax.Text) : d.Domain.TStep = CDbl(TextBoxTStep.Text)
            d.DivideMax = CInt(TextBoxDivideMax.Text)
        Catch ex As Exception
            MessageBox.Show("数値を入力してください。")
            Exit Sub
        End Try
        ' The domain check depends on the scale mode already held in the graph settings.
        If Not d.Domain.IsValid(d.ScaleMode) Then
            MessageBox.Show("定義域が正しくありません。")
            Exit Sub
        End If

        ' Checked means Defined mode with a and b as extra variables, and unchecked means mode One
        ' with none.
        If CheckBoxAB.Checked Then
            d.FunctionMode = FofX.EnumFunctionMode.Defined
            d.FunctionUsing = "ab"
        Else
            d.FunctionMode = FofX.EnumFunctionMode.One
            d.FunctionUsing = ""
        End If
        ' Only the trigonometric type of the FofX settings is edited; its other fields pass
        ' through unchanged.
        If RadioButtonDeg.Checked Then
            myFofXProperty.TrigonometricalType = FofX.EnumTrigonometricalType.Deg
        Else
            myFofXProperty.TrigonometricalType = FofX.EnumTrigonometricalType.Rad
        End If
        mySolverProperty = s
        myDrawGraphProperty = d
        ' Setting DialogResult closes the modal dialog with OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
