Imports MathematicsAnalyzerRoot

''' <summary>
''' Answers the modal dialogs that GraphAnalyzer opens, from a timer that runs inside their loops:
''' a queued String is typed into the next FormInputBox and OK pressed (Nothing presses Cancel), a
''' queued Action(Of FormOption) handles the next options dialog, and each message box is counted
''' and closed.
''' </summary>
Friend Class DialogAnswerer
    Implements IDisposable

    Private ReadOnly myAnswers As New Queue(Of Object)
    Private WithEvents myTimer As New Timer With {.Interval = 20}
    Public MessageCount As Integer

    Public Sub New(ByVal ParamArray answers As Object())
        For Each a In answers
            myAnswers.Enqueue(a)
        Next
        myTimer.Start()
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs) Handles myTimer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible Then Continue For
            If TypeOf f Is FormInputBox Then
                Dim box = DirectCast(f, FormInputBox)
                Dim a = myAnswers.Dequeue()
                If a Is Nothing Then
                    box.ButtonCancel.PerformClick()
                Else
                    box.TextBox1.Text = CStr(a)
                    box.ButtonOK.PerformClick()
                End If
            ElseIf TypeOf f Is FormOption Then
                DirectCast(myAnswers.Dequeue(), Action(Of FormOption))(DirectCast(f, FormOption))
            ElseIf f.GetType().Name.Contains("MessageBox") Then
                MessageCount += 1
                f.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        myTimer.Stop()
        Assert.Empty(myAnswers)
    End Sub
End Class

Public Class GraphAnalyzerTests
    Implements IDisposable

    Private ReadOnly myLauncher As New MathematicsAnalyzer
    Private ReadOnly g As GraphAnalyzer

    Public Sub New()
        myLauncher.Show()
        myLauncher.Button2.PerformClick()
        g = Application.OpenForms.OfType(Of GraphAnalyzer)().Single()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        g.Close()
        myLauncher.Close()
    End Sub

    Private Function Run(ByVal item As ToolStripMenuItem, ByVal ParamArray answers As Object()) As String
        Dim before = g.TextBox1.Text.Length
        Using New DialogAnswerer(answers)
            item.PerformClick()
        End Using
        Return g.TextBox1.Text.Substring(before).Replace(vbCr, "")
    End Function

    ''' <summary>The numbers after "name=" on the lines of text, in order.</summary>
    Private Shared Function Values(ByVal output As String, ByVal name As String) As Double()
        Return System.Text.RegularExpressions.Regex.Matches(output, "(?m)^\s*" & name & "\d*=(\S+)$").Cast(Of System.Text.RegularExpressions.Match)() _
            .Select(Function(m) Double.Parse(m.Groups(1).Value, Globalization.CultureInfo.InvariantCulture)).ToArray()
    End Function

    Private Shared Sub Near(ByVal expected As Double(), ByVal actual As Double(), Optional ByVal digits As Integer = 6)
        Assert.Equal(expected.Length, actual.Length)
        For i = 0 To expected.Length - 1
            Assert.Equal(expected(i), actual(i), digits)
        Next
    End Sub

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

    <Fact>
    Public Sub ExplicitGraphJobs()
        Assert.Equal("Graph Analyzer 11", g.Text)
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
        Assert.True(CountPixels(Drawing.Color.LawnGreen) > 100)
        Near({2}, Values(Run(g.MnuXYCalcY, "2"), "y"))
        Near({-r3, 0, r3}, Values(Run(g.MnuXYCalcX, "0"), "x"))
        Near({0}, Values(Run(g.MnuXYYSeppen), "y"))
        Near({-1, 1}, Values(Run(g.MnuXYDiffRoot), "x"))
        t = Run(g.MnuXYDiffMaxMin)
        Near({0}, Values(t, "x"), 4) : Near({-3}, Values(t, "y"), 4)
        Run(g.MnuXYDiffGraph)
        Assert.True(CountPixels(Drawing.Color.Gold) > 100)
    End Sub

    <Fact>
    Public Sub BadFormulaShowsTheMessageAndAsksAgain()
        Dim answers As New DialogAnswerer("x+", "abc", Nothing)
        Using answers
            g.MnuXYFormula.PerformClick()
        End Using
        Assert.Equal(2, answers.MessageCount)
        Assert.False(g.MnuXYRoot.Enabled)
        Assert.Equal("", g.StatusBarPanelFormulaXY.Text)
    End Sub
End Class
