Imports MathematicsAnalyzerRoot

''' <summary>
''' Answers the modal dialogs that GraphAnalyzer opens, from a timer that runs inside their loops:
''' a queued String is typed into the next FormInputBox and OK pressed (Nothing presses Cancel), a
''' queued Action(Of FormOption) handles the next options dialog, and each message box is counted
''' and closed.
''' </summary>
Friend Class DialogAnswerer
    Implements IDisposable

    ''' <summary>
    ''' Answers waiting to be used, in the order the dialogs appear. A String or Nothing goes to a
    ''' FormInputBox, and an Action(Of FormOption) goes to an options dialog, so a wrong type at the
    ''' head makes the DirectCast in Tick throw.
    ''' </summary>
    Private ReadOnly myAnswers As New Queue(Of Object)
    ''' <summary>
    ''' Forms already answered. A dialog can stay visible across several ticks, for example before
    ''' its posted click runs or after an options OK is refused, and it must not take a second
    ''' answer.
    ''' </summary>
    Private ReadOnly myHandled As New HashSet(Of Form)
    ''' <summary>
    ''' A Windows Forms timer raises Tick through the message loop on the UI thread, so it keeps
    ''' firing while a modal dialog's own loop is pumping messages.
    ''' </summary>
    Private WithEvents myTimer As New Timer With {.Interval = 20}
    ''' <summary>
    ''' Read by the test after Dispose to check how many message boxes appeared.
    ''' </summary>
    Public MessageCount As Integer

    Public Sub New(ByVal ParamArray answers As Object())
        For Each a In answers
            myAnswers.Enqueue(a)
        Next
        ' The timer starts at construction, so the answerer must be created just before the click
        ' that opens the dialogs.
        myTimer.Start()
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs) Handles myTimer.Tick
        ' ToList takes a snapshot, because closing a form below changes Application.OpenForms
        ' while the loop is still running.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible OrElse myHandled.Contains(f) Then Continue For
            ' Each answer is posted, so that a message box it opens is met by a later tick.
            If TypeOf f Is FormInputBox Then
                myHandled.Add(f)
                Dim box = DirectCast(f, FormInputBox)
                ' Queue.Dequeue throws when the queue is empty, so a dialog that appears with no
                ' queued answer makes the tick fail.
                Dim a = myAnswers.Dequeue()
                If a IsNot Nothing Then box.TextBox1.Text = CStr(a)
                Dim button = If(a Is Nothing, box.ButtonCancel, box.ButtonOK)
                box.BeginInvoke(New Action(AddressOf button.PerformClick))
            ElseIf TypeOf f Is FormOption Then
                myHandled.Add(f)
                Dim answer = DirectCast(myAnswers.Dequeue(), Action(Of FormOption))
                f.BeginInvoke(New Action(Sub() answer(DirectCast(f, FormOption))))
            ElseIf f.GetType().Name.Contains("MessageBox") Then
                myHandled.Add(f)
                MessageCount += 1
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' By the time Using ends, PerformClick has returned and every modal dialog has closed. The
    ''' final assertion fails the test if fewer dialogs appeared than answers were queued.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        myTimer.Stop()
        Assert.Empty(myAnswers)
    End Sub
End Class

''' <summary>
''' xUnit creates a new instance for each test, so each test opens its own launcher and
''' GraphAnalyzer and closes both in Dispose.
''' </summary>
Public Class GraphAnalyzerTests
    Implements IDisposable

    Private ReadOnly myLauncher As New MathematicsAnalyzer
    Private ReadOnly g As GraphAnalyzer

    Public Sub New()
        myLauncher.Show()
        myLauncher.Button2.PerformClick()
        ' Single fails if a GraphAnalyzer from an earlier test is still open, or if the click
        ' opened none.
        g = Application.OpenForms.OfType(Of GraphAnalyzer)().Single()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        g.Close()
        myLauncher.Close()
    End Sub

    ''' <summary>
    ''' Returns only the text the job appended to the output box. For example, with 40 characters
    ''' before and "x=1" &amp; vbCrLf appended, it returns "x=1" &amp; vbLf. CR is removed so the
    ''' multiline $ in Values matches at each line end.
    ''' </summary>
    Private Function Run(ByVal item As ToolStripMenuItem, ByVal ParamArray answers As Object()) As String
        Dim before = g.TextBox1.Text.Length
        Using New DialogAnswerer(answers)
            item.PerformClick()
        End Using
        Return g.TextBox1.Text.Substring(before).Replace(vbCr, "")
    End Function

    ''' <summary>The numbers after "name=" on the lines of text, in order.</summary>
    Private Shared Function Values(ByVal output As String, ByVal name As String) As Double()
        ' Matches lines that hold only a name, optional digits (x1=, x2=) and one token. "
        ' x2=1.732" gives 1.732 for name "x", and "ab=3" gives nothing for "a". The name goes into
        ' the pattern unescaped. Parsing uses the invariant culture, so "." is the decimal point.
        Return System.Text.RegularExpressions.Regex.Matches(output, "(?m)^\s*" & name & "\d*=(\S+)$").Cast(Of System.Text.RegularExpressions.Match)() _
            .Select(Function(m) Double.Parse(m.Groups(1).Value, Globalization.CultureInfo.InvariantCulture)).ToArray()
    End Function

    Private Shared Sub Near(ByVal expected As Double(), ByVal actual As Double(), Optional ByVal digits As Integer = 6)
        ' Checking the count first means a missing or extra root fails even when the other values
        ' match.
        Assert.Equal(expected.Length, actual.Length)
        For i = 0 To expected.Length - 1
            Assert.Equal(expected(i), actual(i), digits)
        Next
    End Sub

    ''' <summary>
    ''' Counts exact ARGB matches in every second column of the graph image. The "&gt; 100"
    ''' thresholds in the tests only confirm that a curve in that colour was drawn.
    ''' </summary>
    Private Function CountPixels(ByVal c As Drawing.Color) As Integer
        Dim bmp = CType(g.DrawGraph1.Image, Drawing.Bitmap)
        Dim n = 0
        For x = 0 To bmp.Width - 1 Step 2
            For y = 0 To bmp.Height - 1
                If bmp.GetPixel(x, y).ToArgb() = c.ToArgb() Then n += 1
            Next
        Next
        Return n
    End Function

    ''' <summary>
    ''' For y = x^3-3x: the roots are 0 and ±√3. y' = 3x²-3, so the maximum is (-1, 2) and the
    ''' minimum is (1, -2). The tangent at 2 has slope 9 through (2, 2), so b = -16. The integral
    ''' from 0 to 2 is 4-6 = -2. y' has roots ±1 and its own minimum -3 at 0.
    ''' </summary>
    <Fact>
    Public Sub ExplicitGraphJobs()
        Assert.Equal("Graph Analyzer 11", g.Text)
        ' Root search stays disabled until a formula exists.
        Assert.False(g.MnuXYRoot.Enabled)
        Run(g.MnuXYFormula, "x^3-3*x")
        Assert.Equal("y= x^3-3*x", g.StatusBarPanelFormulaXY.Text)
        Assert.True(g.MnuXYRoot.Enabled)
        Assert.True(CountPixels(Drawing.Color.Blue) > 100)
        Dim r3 = Math.Sqrt(3)
        Near({-r3, 0, r3}, Values(Run(g.MnuXYRoot), "x"))
        Dim t = Run(g.MnuXYMax)
        Near({-1}, Values(t, "x")) : Near({2}, Values(t, "y"))
        t = Run(g.MnuXYMin)
        Near({1}, Values(t, "x")) : Near({-2}, Values(t, "y"))
        Near({-1, 1}, Values(Run(g.MnuXYMaxMin), "x"))
        Near({0}, Values(Run(g.MnuXYHenkyokuten), "x"))
        t = Run(g.MnuXYSessen, "2")
        Near({9}, Values(t, "a")) : Near({-16}, Values(t, "b"))
        Near({-2}, Values(Run(g.MnuXYIntegral, "0", "2"), "S"), 9)
        ' After the integral, LawnGreen pixels must appear on the graph.
        Assert.True(CountPixels(Drawing.Color.LawnGreen) > 100)
        Near({2}, Values(Run(g.MnuXYCalcY, "2"), "y"))
        Near({-r3, 0, r3}, Values(Run(g.MnuXYCalcX, "0"), "x"))
        Near({0}, Values(Run(g.MnuXYYSeppen), "y"))
        Near({-1, 1}, Values(Run(g.MnuXYDiffRoot), "x"))
        t = Run(g.MnuXYDiffMaxMin)
        Near({0}, Values(t, "x"), 4) : Near({-3}, Values(t, "y"), 4)
        Run(g.MnuXYDiffGraph)
        Assert.True(CountPixels(Drawing.Color.Gold) > 100)
        Run(g.MnuXYAddFormula, "x^2")
        Assert.True(CountPixels(Drawing.Color.Red) > 100)
        Run(g.MnuXYFormulaDelete)
        ' Deleting the formula removes every blue pixel and disables the jobs again.
        Assert.Equal(0, CountPixels(Drawing.Color.Blue))
        Assert.False(g.MnuXYRoot.Enabled)
    End Sub

    <Fact>
    Public Sub BadFormulaShowsTheMessageAndAsksAgain()
        Run(g.MnuXYFormula, "x^2")
        ' "x+" and "abc" each bring a message box and a fresh input box, and Nothing then cancels,
        ' so exactly two message boxes are counted.
        Dim answers As New DialogAnswerer("x+", "abc", Nothing)
        Using answers
            g.MnuXYFormula.PerformClick()
        End Using
        Assert.Equal(2, answers.MessageCount)
        ' Cancel puts the previous formula back.
        Assert.Equal("y= x^2", g.StatusBarPanelFormulaXY.Text)
        ' x^2 at 2 gives 4, which confirms that the earlier formula is still in use.
        Near({4}, Values(Run(g.MnuXYCalcY, "2"), "y"))
    End Sub
    <Fact>
    Public Sub ParametricGraphJobs()
        ' On the unit circle, x = 0 at t = π/2 and 3π/2, and y = 0 at t = π and 2π. x is smallest
        ' at π, y is largest at π/2 and smallest at 3π/2.
        Run(g.MnuParaFormula, "cos(t)", "sin(t)")
        Assert.True(g.MnuParaRootX.Enabled)
        Assert.True(CountPixels(Drawing.Color.Blue) > 100)
        Dim pi = Math.PI
        Near({pi, 2 * pi}, Values(Run(g.MnuParaRootX), "t"), 5)
        Near({pi / 2, 3 * pi / 2}, Values(Run(g.MnuParaRootY), "t"), 5)
        Near({pi}, Values(Run(g.MnuParaXMin), "t"), 4)
        Near({pi / 2}, Values(Run(g.MnuParaYMax), "t"), 4)
        Near({3 * pi / 2}, Values(Run(g.MnuParaYMin), "t"), 4)
        Near({pi / 2, 3 * pi / 2}, Values(Run(g.MnuParaYMaxMin), "t"), 4)
        Dim t = Run(g.MnuParaCalcFromT, "0")
        Near({1}, Values(t, "x")) : Near({0}, Values(t, "y"))
        ' An input of 0 yields the two t where cos t = 0.
        Near({pi / 2, 3 * pi / 2}, Values(Run(g.MnuParaCalcY, "0"), "t"), 5)
        Run(g.MnuParaAddFormula, "2*cos(t)", "2*sin(t)")
        Assert.True(CountPixels(Drawing.Color.Red) > 100)
        Run(g.MnuParaDelete)
        ' Deleting clears the status text and disables the parametric jobs.
        Assert.Equal("", g.StatusBarPanelFormulaParaX.Text)
        Assert.False(g.MnuParaRootX.Enabled)
    End Sub

    <Fact>
    Public Sub PolarGraphJobs()
        ' For r = 1+cos t, r touches 0 at π without changing sign, and that check uses only 3
        ' decimals. x = cos t+cos²t has slope -sin t(1+2cos t), which gives the x extremes at π
        ' and 2π and at 2π/3 and 4π/3. y has its extremes where cos t = 1/2.
        Run(g.MnuPolarFormula, "1+cos(t)")
        Assert.True(CountPixels(Drawing.Color.Blue) > 100)
        Dim pi = Math.PI
        Near({pi}, Values(Run(g.MnuPolarOrigin), "t"), 3)
        Near({pi / 2, pi, 3 * pi / 2}, Values(Run(g.MnuPolarRootY), "t"), 5)
        Dim t = Run(g.MnuPolarXMax)
        Near({pi, 2 * pi}, Values(t, "t"), 4) : Near({0, 2}, Values(t, "r"), 6)
        Near({2 * pi / 3, 4 * pi / 3}, Values(Run(g.MnuPolarXMin), "t"), 4)
        Near({pi / 3, 5 * pi / 3}, Values(Run(g.MnuPolarYMaxMin), "t"), 4)
        ' r at t = 0 is 1+1 = 2, and r = 1 needs cos t = 0.
        Near({2}, Values(Run(g.MnuPolarCalcR, "0"), "r"))
        Near({pi / 2, 3 * pi / 2}, Values(Run(g.MnuPolarCalcT, "1"), "t"), 5)
        Assert.True(CountPixels(Drawing.Color.Green) > 20)
        Run(g.MnuPolarDelete)
        Assert.False(g.MnuPolarRootX.Enabled)
    End Sub

    <Fact>
    Public Sub ImplicitGraphOutlinesACircle()
        ' x²+y²-9 = 0 is the circle of radius 3, drawn in red.
        Run(g.MnuNegativeAddFormula, "x^2+y^2-9")
        Assert.True(CountPixels(Drawing.Color.Red) > 100)
    End Sub

    <Fact>
    Public Sub OptionsSetDegreesAndRefuseABadDomain()
        Dim refused = False
        ' The first OK, with XMin 5 above XMax 1, must leave the dialog open; refused records
        ' that. The second OK sets a ±200 domain in degrees.
        Run(g.MnuOptionOption, New Action(Of FormOption)(
            Sub(f)
                f.TextBoxXMin.Text = "5"
                f.TextBoxXMax.Text = "1"
                f.ButtonOK.PerformClick()
                refused = f.Visible
                f.TextBoxXMin.Text = "-200"
                f.TextBoxXMax.Text = "200"
                f.TextBoxXStep.Text = "50"
                f.RadioButtonDeg.Checked = True
                f.ButtonOK.PerformClick()
            End Sub))
        Assert.True(refused)
        Assert.Equal(200.0, g.DrawGraph1.Domain.XMax)
        Run(g.MnuXYFormula, "sin(x)")
        ' In degrees, sin x is zero at multiples of 180. Only -180, 0 and 180 lie within ±200.
        Near({-180, 0, 180}, Values(Run(g.MnuXYRoot), "x"))
        ' A log scale resets the domain and opens the dialog; Cancel keeps the rest.
        Run(g.MnuOptionScaleLogY, New Action(Of FormOption)(Sub(f) f.ButtonCancel.PerformClick()))
        Assert.Equal(DrawGraph.EnumScaleMode.LogY, g.DrawGraph1.ScaleMode)
        Assert.Equal(0.1, g.DrawGraph1.Domain.YMin)
        Assert.True(g.ToolBarLogY.Checked And g.MnuOptionScaleLogY.Checked And Not g.ToolBarXY.Checked)
    End Sub

    <Fact>
    Public Sub ParametersMoveAndScaleTheView()
        g.MnuOptionAB.PerformClick()
        Assert.True(g.Panel1.Enabled)
        ' A root at -1 means -b/a = -1, so after the two button clicks a and b are equal.
        Run(g.MnuXYFormula, "a*x+b")
        g.Button1.PerformClick()
        g.Button3.PerformClick()
        Assert.Equal("1", g.TextBox4.Text)
        Near({-1}, Values(Run(g.MnuXYRoot), "x"))
        g.ToolBarRight.PerformClick()
        Assert.Equal(-6.4, g.DrawGraph1.Domain.XMin, 9)
        g.ToolBarBroaderXY.PerformClick()
        Assert.Equal(8.8, g.DrawGraph1.Domain.XMax, 9)
        g.MnuOptionOpacity.PerformClick()
        Assert.Equal(0.75, g.Opacity)
        ' The empty answerer only closes message boxes. DoEvents lets a tick run before Dispose
        ' stops the timer, and turning the parameters off clears the a*x+b formula.
        Using answers As New DialogAnswerer()
            g.MnuOptionAB.PerformClick()
            Application.DoEvents()
        End Using
        Assert.Equal("", g.StatusBarPanelFormulaXY.Text)
    End Sub
End Class
