Imports MathematicsAnalyzerRoot

''' <summary>
''' det(a) = 4·3-6·3 = -6, so a is invertible.
''' </summary>
Public Class CalcMatrixTests

    Private ReadOnly a As Double(,) = {{4, 3}, {6, 3}}

    <Fact>
    Public Sub InverseTimesAndSolveAgree()
        Dim inv = CalcMatrix.Inverse(a)
        Dim id = CalcMatrix.Times(a, inv)
        Assert.Equal(1.0, id(0, 0), 12) : Assert.Equal(0.0, id(0, 1), 12)
        Assert.Equal(0.0, id(1, 0), 12) : Assert.Equal(1.0, id(1, 1), 12)
        ' a·(1, 2) = (4+6, 6+6) = (10, 12), so solving a·x = b must give back (1, 2).
        Dim b = CalcMatrix.Times(a, New Double() {1, 2})
        Assert.Equal(New Double() {10, 12}, b)
        ' A clone is passed so the shared field a is unchanged for the later checks, whatever
        ' SolveLU does with its argument.
        Dim x = CalcMatrix.SolveLU(CType(a.Clone(), Double(,)), b)
        Assert.Equal(1.0, x(0), 12) : Assert.Equal(2.0, x(1), 12)
        Dim lu = CType(a.Clone(), Double(,))
        ' p(1) declares two elements, one per row. LU2 fills lu and p, and SolveEquationLU reuses
        ' both.
        Dim p(1) As Integer
        CalcMatrix.LU2(lu, p)
        Dim y = CalcMatrix.SolveEquationLU(lu, p, b)
        Assert.Equal(1.0, y(0), 12) : Assert.Equal(2.0, y(1), 12)
        Assert.Equal(New Double(,) {{8, 6}, {12, 6}}, CalcMatrix.Add(a, a))
        Assert.Equal(New Double(,) {{0, 0}, {0, 0}}, CalcMatrix.Minus(a, a))
    End Sub

    <Fact>
    Public Sub SingularOrMismatchedMatricesThrow()
        ' The second row is twice the first, so the determinant is 0. xUnit's Assert.Throws(Of
        ' Exception) passes only for that exact type, not for a subclass.
        Dim singular As Double(,) = {{1, 2}, {2, 4}}
        Assert.Throws(Of Exception)(Function() CalcMatrix.Inverse(singular))
        Assert.Throws(Of Exception)(Function() CalcMatrix.Times(a, New Double() {1, 2, 3}))
    End Sub

End Class

Public Class ComplexTests

    <Fact>
    Public Sub ArithmeticAndPrincipalPower()
        Dim z As New ComplexNumber(1, 2)
        Dim w As New ComplexNumber(3, -1)
        Assert.True(z + w = New ComplexNumber(4, 1))
        Assert.True(z - w = New ComplexNumber(-2, 3))
        ' (1+2i)(3-i) = 3-i+6i+2 = 5+5i, and dividing by w returns z.
        Assert.True(z * w = New ComplexNumber(5, 5))
        Dim q = New ComplexNumber(5, 5) / w
        Assert.Equal(1.0, q.Real, 12) : Assert.Equal(2.0, q.Imaginary, 12)
        Assert.True(z <> w)
        Assert.Equal("2 - 3 i", New ComplexNumber(2, -3).ToString())
        Assert.Equal(Math.Sqrt(5), z.R, 12)
        Assert.Equal(3 * Math.PI / 4, New ComplexNumber(-1, 1).Theta, 12)
        ' The principal cube root of -8 is 2·e^(iπ/3) = 1+√3i, not -2. An integer power of -2
        ' still gives exactly -8.
        Dim r = New ComplexNumber(-8, 0) ^ New ComplexNumber(1 / 3, 0)
        Assert.Equal(1.0, r.Real, 9) : Assert.Equal(Math.Sqrt(3), r.Imaginary, 9)
        Assert.True(New ComplexNumber(-2, 0) ^ New ComplexNumber(3, 0) = -8)
    End Sub

    ''' <summary>
    ''' With False, each function returns NaN outside the real domain. With True, ln(-1) = iπ,
    ''' sin(i) = i·sinh 1, asin 1 = π/2, and log 100 = 2 in base 10.
    ''' </summary>
    <Fact>
    Public Sub CalcimaRealModeGivesNaNOutsideTheRealDomain()
        Assert.True(Double.IsNaN(Calcima.Ln(New ComplexNumber(-1, 0), False).Real))
        Assert.True(Double.IsNaN(Calcima.Asin(New ComplexNumber(2, 0), False).Real))
        Assert.True(Double.IsNaN(Calcima.Sin(New ComplexNumber(0, 1), False).Real))
        Assert.True(Double.IsNaN(Calcima.Tan(New ComplexNumber(1, 1), False).Real))
        Dim lnMinusOne = Calcima.Ln(New ComplexNumber(-1, 0), True)
        Assert.Equal(0.0, lnMinusOne.Real, 12) : Assert.Equal(Math.PI, lnMinusOne.Imaginary, 12)
        Assert.Equal(Math.Sinh(1), Calcima.Sin(New ComplexNumber(0, 1), True).Imaginary, 12)
        Assert.Equal(Math.PI / 2, Calcima.Asin(New ComplexNumber(1, 0), True).Real, 12)
        Assert.Equal(2.0, Calcima.Log(New ComplexNumber(100, 0), True).Real, 12)
        Assert.Equal(Math.Atan(1), Calcima.Atan(New ComplexNumber(1, 0), False).Real, 12)
    End Sub

End Class
