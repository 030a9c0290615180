''' <summary>
''' Holds a complex number as a mutable pair of doubles and recomputes its modulus R and argument
''' Theta from them on each read. The arithmetic operators always return new instances built from
''' the operands' parts. Division uses R, and the power operator uses R and Theta; when the power is
''' not purely real, its exponent goes to Calcima.Exp. Equality compares parts exactly, and ToString
''' renders a signed "a + b i" text.
''' </summary>
Public Class ComplexNumber
    Private myReal As Double                                ' 実数部
    Private myImaginary As Double                           ' 虚数部

    Public Property Real() As Double
        Get
            Return myReal
        End Get
        Set(ByVal value As Double)
            myReal = value
        End Set
    End Property
    Public Property Imaginary() As Double
        Get
            Return myImaginary
        End Get
        Set(ByVal value As Double)
            myImaginary = value
        End Set
    End Property
    ''' <summary>
    ''' Modulus sqrt(Real² + Imaginary²); for 3 + 4i it gives 5.
    ''' </summary>
    Public ReadOnly Property R() As Double
        Get
            Return Math.Sqrt(Math.Pow(Real, 2) + Math.Pow(Imaginary, 2))
        End Get
    End Property
    ''' <summary>
    ''' Argument in radians within (-pi, pi], chosen by the sign of Real so the result lands in the
    ''' right quadrant; 0 + 0i gives 0 because Math.Sign(0) is 0.
    ''' </summary>
    Public ReadOnly Property Theta() As Double
        Get
            Dim tmp As Double

            If Real > 0 Then
                tmp = Math.Atan(Imaginary / Real)
            ElseIf Real = 0 Then
                tmp = Math.PI / 2 * Math.Sign(Imaginary)
            ElseIf Imaginary = 0 Then
                tmp = Math.PI
            Else
                ' Off-axis left half-plane: Atan alone points into the opposite quadrant, so pi is
                ' added or subtracted by the sign of Imaginary; for -1 + 1i, Atan(-1) = -pi/4 plus
                ' pi gives 3pi/4, and -1 - 1i gives -3pi/4.
                tmp = Math.Atan(Imaginary / Real) + Math.PI * Math.Sign(Imaginary)
            End If

            Theta = tmp
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return Me.ToString(False)
    End Function
    Public Overloads Function ToString(ByVal withTimes As Boolean) As String
        Dim str As String = ""
        ' NaN and infinite parts both render as the NaN text rather than a partial number.
        If Double.IsNaN(Real) Or Double.IsNaN(Imaginary) Then
            str = Double.NaN.ToString
        ElseIf Double.IsInfinity(Real) Or Double.IsInfinity(Imaginary) Then
            str = Double.NaN.ToString
        Else
            If Real = 0 Then
                If Imaginary = 0.0# Then
                    str = 0
                ElseIf withTimes Then
                    str = Imaginary & " * i"
                Else
                    str = Imaginary & " i"
                End If
            Else
                ' With a nonzero real part the imaginary term is appended only when nonzero, and a
                ' negative one is written as subtraction of its magnitude, so 3 - 2i gives "3 - 2
                ' i" or "3 - 2 * i".
                str = Real
                If Imaginary > 0.0# Then
                    If withTimes Then
                        str = str & " + " & Imaginary & " * i"
                    Else
                        str = str & " + " & Imaginary & " i"
                    End If
                ElseIf Imaginary < 0.0# Then
                    If withTimes Then
                        str = str & " - " & -Imaginary & " * i"
                    Else
                        str = str & " - " & -Imaginary & " i"
                    End If
                End If
            End If
        End If
        Return str
    End Function

    Public Sub New(ByVal real As Double, ByVal imaginary As Double)
        Me.Real = real
        Me.Imaginary = imaginary
    End Sub
    Public Sub New()
        Me.Real = 0
        Me.Imaginary = 0
    End Sub

    Public Shared Operator +(ByVal n1 As ComplexNumber, ByVal n2 As ComplexNumber) As ComplexNumber
        Return New ComplexNumber(n1.Real + n2.Real, n1.Imaginary + n2.Imaginary)
    End Operator
    Public Shared Operator -(ByVal n1 As ComplexNumber, ByVal n2 As ComplexNumber) As ComplexNumber
        Return New ComplexNumber(n1.Real - n2.Real, n1.Imaginary - n2.Imaginary)
    End Operator
    Public Shared Operator *(ByVal n1 As ComplexNumber, ByVal n2 As ComplexNumber) As ComplexNumber
        Return New ComplexNumber(n1.Real * n2.Real - n1.Imaginary * n2.Imaginary, n1.Real * n2.Imaginary + n1.Imaginary * n2.Real)
    End Operator
    Public Shared Operator /(ByVal n1 As ComplexNumber, ByVal n2 As ComplexNumber) As ComplexNumber
        ' Multiplies by the conjugate of n2 and divides by its squared modulus; for (1 + 2i) / (3
        ' + 4i), R² is 25 and the result is 0.44 + 0.08i.
        Return New ComplexNumber((n1.Real * n2.Real + n1.Imaginary * n2.Imaginary) / Math.Pow(n2.R, 2), (n1.Imaginary * n2.Real - n1.Real * n2.Imaginary) / Math.Pow(n2.R, 2))
    End Operator
    Public Shared Operator ^(ByVal n1 As ComplexNumber, ByVal n2 As ComplexNumber) As ComplexNumber
        '●複素数のべき乗：式[(a+bi)^(c+di) = e^((c+di)*ln(a+bi))]
        Dim tmp As ComplexNumber
        ' Two real operands stay on the real ^ operator when the base is non-negative or the
        ' exponent is whole, so (-2) ^ 3 gives exactly -8 + 0i.
        If n1.Imaginary = 0.0# And n2.Imaginary = 0.0# Then
            If n1.Real >= 0.0# Then
                Return New ComplexNumber(n1.Real ^ n2.Real, 0)
            ElseIf n2.Real = Int(n2.Real) Then
                Return New ComplexNumber(n1.Real ^ n2.Real, 0)
            Else
                ' A negative base with a fractional exponent uses the polar form, exponent (c +
                ' di) * (ln R + i Theta); for (-4) ^ 0.5, R is 4 and Theta is pi, giving ln 2 +
                ' (pi/2)i.
                tmp = New ComplexNumber(n2.Real * Math.Log(n1.R) - n1.Theta * n2.Imaginary, (n2.Imaginary) * Math.Log(n1.R) + n1.Theta * n2.Real)
                Return Calcima.Exp(tmp, True)
            End If
        Else
            tmp = New ComplexNumber(n2.Real * Math.Log(n1.R) - n1.Theta * n2.Imaginary, (n2.Imaginary) * Math.Log(n1.R) + n1.Theta * n2.Real)
            Return Calcima.Exp(tmp, True)
        End If
    End Operator

    Public Shared Operator =(ByVal n1 As ComplexNumber, ByVal n2 As ComplexNumber) As Boolean
        Dim tmp As Boolean = False
        ' Parts are compared exactly, so values that differ only by rounding, or that hold NaN,
        ' never compare equal.
        If n1.Real = n2.Real And n1.Imaginary = n2.Imaginary Then tmp = True
        Return tmp
    End Operator
    Public Shared Operator <>(ByVal n1 As ComplexNumber, ByVal n2 As ComplexNumber) As Boolean
        Dim tmp As Boolean = True
        If n1.Real = n2.Real And n1.Imaginary = n2.Imaginary Then tmp = False
        Return tmp
    End Operator
    Public Shared Operator =(ByVal n1 As ComplexNumber, ByVal n2 As Double) As Boolean
        Dim tmp As Boolean = False
        If n1.Real = n2 And n1.Imaginary = 0.0# Then tmp = True
        Return tmp
    End Operator
    Public Shared Operator <>(ByVal n1 As ComplexNumber, ByVal n2 As Double) As Boolean
        Dim tmp As Boolean = True
        If n1.Real = n2 And n1.Imaginary = 0.0# Then tmp = False
        Return tmp
    End Operator

End Class
