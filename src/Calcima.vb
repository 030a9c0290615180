''' <summary>
''' Static elementary functions over ComplexNumber, each taking an isComplexNumber flag that selects
''' the mode. With the flag set, each function evaluates a complex formula, either from System.Math
''' calls on the parts or by composing other functions here: Tan from Sin and Cos, Log from Ln, Sinh
''' and Cosh from Exp, and Asin, Acos and Atan from Ln. Without the flag, input with a nonzero
''' imaginary part, or outside a checked real domain, returns NaN in both parts. In-range input goes
''' to the matching System.Math function with imaginary part 0. No state is kept between calls.
''' </summary>
Public Class Calcima

    Public Shared Function Sin(ByVal value As ComplexNumber, ByVal isComplexNumber As Boolean) As ComplexNumber
        ' The initial NaN value is replaced on every branch below; it only supplies the default.
        Dim result As ComplexNumber = New ComplexNumber(Double.NaN, Double.NaN)

        If isComplexNumber Then
            ' Uses sin(a+bi) = sin a cosh b + i cos a sinh b, so 0+1i gives 0 + 1.1752i.
            Dim real As Double = Math.Sin(value.Real) * Math.Cosh(value.Imaginary)
            Dim imaginary As Double = Math.Cos(value.Real) * Math.Sinh(value.Imaginary)
            result = New ComplexNumber(real, imaginary)
        Else
            ' Real mode rejects any imaginary part, even a tiny rounding remainder, rather than
            ' dropping it.
            If value.Imaginary <> 0 Then
                result = New ComplexNumber(Double.NaN, Double.NaN)
            Else
                result = New ComplexNumber(Math.Sin(value.Real), 0)
            End If
        End If

        Return result
    End Function

    Public Shared Function Cos(ByVal value As ComplexNumber, ByVal isComplexNumber As Boolean) As ComplexNumber
        Dim result As ComplexNumber = New ComplexNumber(Double.NaN, Double.NaN)

        If isComplexNumber Then
            ' Uses cos(a+bi) = cos a cosh b − i sin a sinh b; the minus sign applies to the
            ' imaginary part only.
            Dim real As Double = Math.Cos(value.Real) * Math.Cosh(value.Imaginary)
            Dim imaginary As Double = -Math.Sin(value.Real) * Math.Sinh(value.Imaginary)
            result = New ComplexNumber(real, imaginary)
        Else
            If value.Imaginary <> 0 Then
                result = New ComplexNumber(Double.NaN, Double.NaN)
            Else
                result = New ComplexNumber(Math.Cos(value.Real), 0)
            End If
        End If

        Return result
    End Function

    Public Shared Function Tan(ByVal value As ComplexNumber, ByVal isComplexNumber As Boolean) As ComplexNumber
        If isComplexNumber Then
            ' Complex tangent is the quotient of the two complex results, so where Cos is zero its
            ' behaviour follows ComplexNumber division.
            Return Sin(value, isComplexNumber) / Cos(value, isComplexNumber)
        ElseIf value.Imaginary <> 0 Then
            Return New ComplexNumber(Double.NaN, Double.NaN)
        Else
            Return New ComplexNumber(Math.Tan(value.Real), 0)
        End If
    End Function

    Public Shared Function Exp(ByVal value As ComplexNumber, ByVal isComplexNumber As Boolean) As ComplexNumber
        If isComplexNumber Then
            ' Euler form e^a (cos b + i sin b): 0+πi gives −1 with an imaginary part near 1.2e−16
            ' from rounding.
            Return New ComplexNumber(Math.Exp(value.Real) * Math.Cos(value.Imaginary), Math.Exp(value.Real) * Math.Sin(value.Imaginary))
        Else
            If value.Imaginary <> 0 Then
                Return New ComplexNumber(Double.NaN, Double.NaN)
            Else
                Return New ComplexNumber(Math.Exp(value.Real), 0)
            End If
        End If
    End Function

    Public Shared Function Ln(ByVal value As ComplexNumber, ByVal isComplexNumber As Boolean) As ComplexNumber
        If isComplexNumber Then
            ' The real part is the log of value.R and the imaginary part is value.Theta, so the
            ' branch of the result follows whatever range Theta produces.
            Return New ComplexNumber(Math.Log(value.R), value.Theta)
        Else
            If value.Imaginary <> 0 Then
                Return New ComplexNumber(Double.NaN, Double.NaN)
            ElseIf value.Real <= 0 Then
                Return New ComplexNumber(Double.NaN, Double.NaN)
            Else
                Return New ComplexNumber(Math.Log(value.Real), 0)
            End If
        End If
    End Function

    Public Shared Function Log(ByVal value As ComplexNumber, ByVal isComplexNumber As Boolean) As ComplexNumber
        If isComplexNumber Then
            ' Base-10 logarithm by change of base, dividing by the complex-mode logarithm of 10.
            Return Ln(value, isComplexNumber) / Ln(New ComplexNumber(10, 0), isComplexNumber)
        Else
            If value.Imaginary <> 0 Then
                Return New ComplexNumber(Double.NaN, Double.NaN)
            ElseIf value.Real <= 0 Then
                Return New ComplexNumber(Double.NaN, Double.NaN)
            Else
                Return New ComplexNumber(Math.Log10(value.Real), 0)
            End If
        End If
    End Function

    Public Shared Function Sinh(ByVal value As ComplexNumber, ByVal isComplexNumber As Boolean) As ComplexNumber
        If isComplexNumber Then
            ' Computes (e^z − e^−z)/2, with −z formed as 0 − value.
            Return (Exp(value, isComplexNumber) - Exp(New ComplexNumber(0, 0) - value, isComplexNumber)) / New ComplexNumber(2, 0)
        Else
            If value.Imaginary <> 0 Then
                Return New ComplexNumber(Double.NaN, Double.NaN)
            Else
                Return New ComplexNumber(Math.Sinh(value.Real), 0)
            End If
        End If
    End Function

    Public Shared Function Cosh(ByVal value As ComplexNumber, ByVal isComplexNumber As Boolean) As ComplexNumber
        If isComplexNumber Then
            ' Same as Sinh, but the two exponentials are added.
            Return (Exp(value, isComplexNumber) + Exp(New ComplexNumber(0, 0) - value, isComplexNumber)) / New ComplexNumber(2, 0)
        Else
            If value.Imaginary <> 0 Then
                Return New ComplexNumber(Double.NaN, Double.NaN)
            Else
                Return New ComplexNumber(Math.Cosh(value.Real), 0)
            End If
        End If
    End Function

    Public Shared Function Tanh(ByVal value As ComplexNumber, ByVal isComplexNumber As Boolean) As ComplexNumber
        If isComplexNumber Then
            Return Sinh(value, isComplexNumber) / Cosh(value, isComplexNumber)
        Else
            If value.Imaginary <> 0 Then
                Return New ComplexNumber(Double.NaN, Double.NaN)
            Else
                Return New ComplexNumber(Math.Tanh(value.Real), 0)
            End If
        End If
    End Function

    Public Shared Function Asin(ByVal value As ComplexNumber, ByVal isComplexNumber As Boolean) As ComplexNumber
        If isComplexNumber Then
            ' ±1 are returned directly as ±π/2 instead of going through the logarithm formula
            ' below.
            If value = 1 Then
                Return New ComplexNumber(Math.PI / 2, 0)
            ElseIf value = -1 Then
                Return New ComplexNumber(-Math.PI / 2, 0)
            Else
                ' Computes asin z = −i ln(iz + (1 − z²)^½), building 1 − z² as (0 − z·z) + 1 and
                ' taking the root through the ComplexNumber power operator with exponent 0.5.
                Return New ComplexNumber(0, -1) * Ln(New ComplexNumber(0, 1) * value + ((New ComplexNumber(0, 0) - value * value) + New ComplexNumber(1, 0)) ^ New ComplexNumber(0.5, 0), isComplexNumber)
            End If
        Else
            If value.Imaginary <> 0 Then
                Return New ComplexNumber(Double.NaN, Double.NaN)
            ElseIf value.Real > 1 Then
                Return New ComplexNumber(Double.NaN, Double.NaN)
            ElseIf value.Real < -1 Then
                Return New ComplexNumber(Double.NaN, Double.NaN)
            Else
                Return New ComplexNumber(Math.Asin(value.Real), 0)
            End If
        End If
    End Function

    Public Shared Function Acos(ByVal value As ComplexNumber, ByVal isComplexNumber As Boolean) As ComplexNumber
        If isComplexNumber Then
            ' The endpoints map straight to 0 and π.
            If value = 1 Then
                Return New ComplexNumber(0, 0)
            ElseIf value = -1 Then
                Return New ComplexNumber(Math.PI, 0)
            Else
                ' Computes acos z = −i ln(z + (z² − 1)^½).
                Return New ComplexNumber(0, -1) * Ln(value + (value * value - New ComplexNumber(1, 0)) ^ New ComplexNumber(0.5, 0), isComplexNumber)
            End If
        Else
            If value.Imaginary <> 0 Then
                Return New ComplexNumber(Double.NaN, Double.NaN)
            ElseIf value.Real > 1 Then
                Return New ComplexNumber(Double.NaN, Double.NaN)
            ElseIf value.Real < -1 Then
                Return New ComplexNumber(Double.NaN, Double.NaN)
            Else
                Return New ComplexNumber(Math.Acos(value.Real), 0)
            End If
        End If
    End Function

    Public Shared Function Atan(ByVal value As ComplexNumber, ByVal isComplexNumber As Boolean) As ComplexNumber
        ' Only the real-mode rejection depends on the flag; both operands are evaluated, since And
        ' does not short-circuit.
        If (Not isComplexNumber) And (value.Imaginary <> 0) Then
            Return New ComplexNumber(Double.NaN, Double.NaN)
        End If

        ' Any input with a zero imaginary part takes Math.Atan in either mode, so the logarithm
        ' formula runs only for non-real input in complex mode.
        If value.Imaginary = 0 Then
            Return New ComplexNumber(Math.Atan(value.Real), 0)
        Else
            ' Computes atan z = −(i/2) ln((1 + iz)/(1 − iz)).
            Return New ComplexNumber(0, -0.5) * Ln((New ComplexNumber(1, 0) + New ComplexNumber(0, 1) * value) / (New ComplexNumber(1, 0) - New ComplexNumber(0, 1) * value), isComplexNumber)
        End If
    End Function
End Class
