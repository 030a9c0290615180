Imports MathematicsAnalyzerRoot

Public Class FofXTests

    ''' <summary>
    ''' Builds a formula object with exceptions on by default and radians unless the caller asks for
    ''' degrees.
    ''' </summary>
    Private Shared Function NewF(ByVal mode As FofX.EnumFunctionMode, Optional ByVal isThrow As Boolean = True, _
            Optional ByVal trig As FofX.EnumTrigonometricalType = FofX.EnumTrigonometricalType.Rad) As FofX
        Dim f As New FofX
        ' Arguments are positional: the throw flag first, the angle unit third, the function mode
        ' last.
        f.SetProperty(isThrow, True, trig, "x", "abx", mode)
        Return f
    End Function

    <Fact>
    Public Sub ParseErrorsThrowOrReturnFalse()
        Dim f = NewF(FofX.EnumFunctionMode.One)
        ' A formula object that has not yet parsed anything reports an error state.
        Assert.True(f.MakeFErrorOccured)
        ' Each of these is rejected. The failure leaves the error flag set, and the message is
        ' never empty.
        For Each bad In New String() {"", "x+", "abc", "(x", "x)", "sin x", "x$2", "a*x"}
            Dim ex = Assert.Throws(Of FofXException)(Function() f.MakeF(bad))
            Assert.False(String.IsNullOrEmpty(ex.Message))
            Assert.True(f.MakeFErrorOccured)
        Next
        ' In One mode the letter a is refused with error number 5, though Defined mode accepts it
        ' below.
        Assert.Equal(5, Assert.Throws(Of FofXException)(Function() f.MakeF("a*x")).ErrorNumber)
        ' A successful parse clears the error flag and records the text in OldFormula.
        Assert.True(f.MakeF("x^2"))
        Assert.False(f.MakeFErrorOccured)
        Assert.Equal("x^2", f.OldFormula)
        ' With throwing off, a bad formula returns False instead, and evaluating the failed
        ' formula gives NaN.
        f.IsThrowException = False
        Assert.False(f.MakeF("x+"))
        Assert.True(f.MakeFErrorOccured)
        Assert.True(Double.IsNaN(f.CalcF(1)))
        ' Defined mode lets a and b in, with their values from FunctionValue.
        Dim g = NewF(FofX.EnumFunctionMode.Defined)
        Assert.True(g.MakeF("a*x+b"))
        g.FunctionValue = New FofX.StructureFunctionValue With {.a = 2, .b = 3}
        ' 2*2+3 = 7.
        Assert.Equal(7.0, g.CalcF(2), 12)
    End Sub

    <Fact>
    Public Sub EvaluatesWithPrecedenceAndTheNaNRule()
        Dim f = NewF(FofX.EnumFunctionMode.One, False)
        ' At x = 5: -2^2 is -4, and 0.5^2 binds first, giving 2^0.25. So the result is -4 +
        ' 3*(-4)/2^0.25.
        f.MakeF("-2^2+3*(1-x)/2^0.5^2") : Assert.Equal(-4 + 3 * (1 - 5) / 2 ^ 0.25, f.CalcF(5), 12)
        ' At x = 3 this is exp(1)*9 + 1 + 2 + pi, so log is base 10.
        f.MakeF("exp(x/3)*x^2+ln(e)+log(100)+pi") : Assert.Equal(Math.Exp(1) * 9 + 1 + 2 + Math.PI, f.CalcF(3), 12)
        ' At x = 1 these give ln(-1), asin(2), (-8)^(1/3) and 1/0, and each evaluates to NaN
        ' rather than throwing or returning infinity.
        For Each notReal In New String() {"ln(x-2)", "asin(2*x)", "(x-9)^(1/3)", "1/(x-1)"}
            f.MakeF(notReal)
            Assert.True(Double.IsNaN(f.CalcF(1)), notReal)
        Next
        ' A negative base with an integer power is still real: (1-9)^3 = -512.
        f.MakeF("(x-9)^3") : Assert.Equal(-512.0, f.CalcF(1), 12)
        f.IsThrowException = True
        f.MakeF("ln(x)")
        ' With throwing on, the same kind of non-real result raises error number 11 instead of
        ' returning NaN.
        Assert.Equal(11, Assert.Throws(Of FofXException)(Function() f.CalcF(-1)).ErrorNumber)
        Dim c = NewF(FofX.EnumFunctionMode.None)
        ' In None mode, F evaluates a constant expression directly, with E notation and pi
        ' allowed, and any x is an error.
        Assert.Equal(1.5E-05, c.F("1.5E-05"))
        Assert.Equal(Math.PI / 4, c.F("pi/4"), 12)
        Assert.Throws(Of FofXException)(Function() c.F("x"))
        Dim d = NewF(FofX.EnumFunctionMode.One, True, FofX.EnumTrigonometricalType.Deg)
        d.MakeF("sin(x)+atan(1)")
        ' In degrees, sin(90) = 1 and atan(1) = 45.
        Assert.Equal(46.0, d.CalcF(90), 9)
    End Sub

    <Fact>
    Public Sub PrimeFofXIsAMakeableCentralDifference()
        Dim f = NewF(FofX.EnumFunctionMode.One)
        f.MakeF("x^3-3*x+exp(x)")
        Dim g = f.Clone()
        ' PrimeFofX returns text that MakeF accepts. At 2 the derivative 3x^2-3+e^x is 9+e^2,
        ' matched to 6 digits.
        g.MakeF(f.PrimeFofX())
        Assert.Equal(3 * 4 - 3 + Math.Exp(2), g.CalcF(2), 6)
        ' CalcFDiff agrees with evaluating the PrimeFofX formula.
        Assert.Equal(g.CalcF(2), f.CalcFDiff(2), 9)
        g.MakeF(g.PrimeFofX())
        ' The second difference should give 6x+e^x = 12+e^2, but it is only checked to 3 digits.
        Assert.Equal(6 * 2 + Math.Exp(2), g.CalcF(2), 3)
        ' The clone keeps its own formula; CloneNew keeps none.
        Assert.Equal("x^3-3*x+exp(x)", f.OldFormula)
        Assert.True(f.CloneNew().MakeFErrorOccured)
    End Sub

End Class

Public Class SolverTests

    Private Shared Function Cubic() As FofX
        Dim f As New FofX
        f.SetProperty(False, True, FofX.EnumTrigonometricalType.Rad, "x", "x", FofX.EnumFunctionMode.One)
        f.MakeF("x^3-3*x")
        Return f
    End Function

    <Fact>
    Public Sub RootsExtremaAndIntegrals()
        Dim s As New Solver
        Dim f = Cubic()
        ' x^3-3x = x(x^2-3), so the roots -sqrt 3, 0 and sqrt 3 come back in ascending order.
        Dim roots = s.Roots(f, -8, 8, Solver.EnumDirection.Up)
        Assert.Equal(3, roots.Length)
        Assert.Equal(-Math.Sqrt(3), roots(0), 6) : Assert.Equal(0.0, roots(1), 6) : Assert.Equal(Math.Sqrt(3), roots(2), 6)
        ' f' = 3x^2-3 is zero at -1, a maximum where f = 2, and at 1, a minimum where f = -2.
        Assert.Equal(-1.0, Assert.Single(s.Maxs(f, -8, 8, Solver.EnumDirection.Up)), 4)
        Assert.Equal(1.0, Assert.Single(s.Mins(f, -8, 8, Solver.EnumDirection.Up)), 4)
        Assert.Equal(2, s.MaxMins(f, -8, 8, Solver.EnumDirection.Up).Length)
        ' Over 0..2 the integral is 4 - 6 = -2. Both rules match to 9 digits for this cubic.
        Assert.Equal(-2.0, s.IntegralSimpson(f, 0, 2), 9)
        Assert.Equal(-2.0, s.IntegralGauss(f, 0, 2), 9)
    End Sub

    <Fact>
    Public Sub RefusesConstantOrUnmadeFormulas()
        Dim s As New Solver
        Dim f As New FofX
        f.SetProperty(False, True, FofX.EnumTrigonometricalType.Rad, "x", "", FofX.EnumFunctionMode.None)
        f.MakeF("2")
        ' A constant formula is refused with error 0.
        Assert.Equal(0, Assert.Throws(Of SolverException)(Function() s.Solve(f, 1)).ErrorNumber)
        Dim g As New FofX
        ' An unparsed formula gives error 2 for integration and error 22 for root finding.
        Assert.Equal(2, Assert.Throws(Of SolverException)(Function() s.IntegralSimpson(g, 0, 1)).ErrorNumber)
        Assert.Equal(22, Assert.Throws(Of SolverException)(Function() s.Root(g, 0, 1, Solver.EnumDirection.Up)).ErrorNumber)
        ' MaxMin passes on errors other than "no root", so MaxMins ends instead of listing 0.
        g.IsThrowException = False
        Assert.Equal(22, Assert.Throws(Of SolverException)(Function() s.MaxMin(g, 0, 1, Solver.EnumDirection.Up)).ErrorNumber)
    End Sub

    <Fact>
    Public Sub RootKeepsTheFormulasExceptionsOffForTheWholeScan()
        Dim f As New FofX
        f.SetProperty(True, True, FofX.EnumTrigonometricalType.Rad, "x", "x", FofX.EnumFunctionMode.One)
        ' Newton from the sample just left of the double root at 1 lands right of that sample, so
        ' the scan goes on through the undefined stretch 1.5 < x < 1.6 to the root at 2.
        f.MakeF("(x-1)^2*(x-2)+0*ln((x-1.5)*(x-1.6))")
        Assert.Equal(2.0, New Solver().Root(f, 0.0007, 3, Solver.EnumDirection.Up), 6)
        ' Root restores the caller's throw setting after scanning with it off.
        Assert.True(f.IsThrowException)
    End Sub

End Class

Public Class DrawGraphTests

    ''' <summary>
    ''' The host comes back ByRef so the caller can close it. The control matches the client size,
    ''' so image pixels follow the domain arithmetic.
    ''' </summary>
    Private Shared Function Shown(ByRef host As Form) As DrawGraph
        host = New Form With {.ClientSize = New Drawing.Size(400, 300)}
        Dim g As New DrawGraph With {.Size = New Drawing.Size(400, 300)}
        host.Controls.Add(g)
        host.Show()
        Return g
    End Function

    <Fact>
    Public Sub DrawXYAndDrawNegativeColourTheCurve()
        Dim host As Form = Nothing
        Dim g = Shown(host)
        Try
            g.DrawXY("x")
            Dim bmp = CType(g.Image, Drawing.Bitmap)
            ' y = x at x = 2 is pixel (250, 100) on the default -8..8, -6..6 domain.
            Assert.Equal(Drawing.Color.Blue.ToArgb(), bmp.GetPixel(250, 100).ToArgb())
            ' At (250, 150), y is 0 while x is 2, off the line y = x.
            Assert.NotEqual(Drawing.Color.Blue.ToArgb(), bmp.GetPixel(250, 150).ToArgb())
            g.DrawNegative("x^2+y^2-9", Drawing.Color.Red)
            bmp = CType(g.Image, Drawing.Bitmap)
            Dim red = Drawing.Color.Red.ToArgb()
            ' Accepts red within one pixel horizontally or vertically, since a drawn curve may
            ' land a pixel off.
            Dim near = Function(px As Integer, py As Integer) Enumerable.Range(-1, 3).Any(Function(d) bmp.GetPixel(px + d, py).ToArgb() = red OrElse bmp.GetPixel(px, py + d).ToArgb() = red)
            ' The radius-3 circle meets the axes 75 pixels from the centre (200, 150).
            Assert.True(near(275, 150)) : Assert.True(near(125, 150)) : Assert.True(near(200, 75)) : Assert.True(near(200, 225))
            ' (200, 120) is at y = 1.2 inside the circle, so only the boundary is coloured, not
            ' the negative region.
            Assert.NotEqual(red, bmp.GetPixel(200, 120).ToArgb())
            ' Parse failures reach the caller as DrawGraphException.
            Assert.Throws(Of DrawGraphException)(Sub() g.DrawXY("x+"))
        Finally
            ' Closing in Finally removes the window even when an assertion fails.
            host.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LogYDrawsACurveThatCrossesZeroDownToTheBottomEdge()
        Dim host As Form = Nothing
        Dim g = Shown(host)
        Try
            ' The log y domain is set up on a local and assigned back to the control before
            ' drawing.
            g.ScaleMode = DrawGraph.EnumScaleMode.LogY
            Dim d = g.Domain
            d.InitializeLogY()
            g.Domain = d
            ' Both curves are at 0.1 (the bottom edge) at x = 0.999 or 1.001, pixel column 225.
            For Each formula In New String() {"100*(1-x)", "100*(x-1)"}
                g.DrawXY(formula)
                Dim bmp = CType(g.Image, Drawing.Bitmap)
                ' Row 298 is at the bottom edge, and columns 222 to 228 allow three pixels either
                ' side of 225.
                Assert.True(Enumerable.Range(222, 7).Any(Function(px) bmp.GetPixel(px, 298).ToArgb() = Drawing.Color.Blue.ToArgb()), formula)
            Next
        Finally
            host.Close()
        End Try
    End Sub

End Class
