''' <summary>
''' 関数式を一度解析し、何度でも計算できるようにします。
''' 計算はComplexNumberとCalcimaを複素数フラグなしで使うので、実数にならない値は非数(NaN)になります。
''' </summary>
Public NotInheritable Class FofX

#Region "列挙体と構造体"
    ''' <summary>
    ''' 変数の扱いです。None:変数なし One:variableのみ Multi, Defined:functionUsingの全ての文字
    ''' </summary>
    Public Enum EnumFunctionMode
        None
        One
        Multi
        Defined
    End Enum

    Public Enum EnumTrigonometricalType
        Rad
        Deg
    End Enum

    ''' <summary>
    ''' 関数式で使える変数の値です。
    ''' </summary>
    Public Structure StructureFunctionValue
        ''' <summary>
        ''' Evaluate reads these five fields by name, and ParsePrimary accepts no other
        ''' single-letter variable. A new variable needs a field here and a Case in both Evaluate
        ''' and CalcF(Double).
        ''' </summary>
        Public a, b, t, x, y As Double
    End Structure

    Public Structure StructurePropertyAll
        Public IsThrowException As Boolean
        Public IsRepeat As Boolean
        Public TrigonometricalType As EnumTrigonometricalType
        Public Variable As String
        Public FunctionUsing As String
        Public FunctionMode As EnumFunctionMode
        Public DiffDelta As Double
    End Structure

    ''' <summary>
    ''' Number and Variable push one value, and Negate and FunctionCall replace the top value. Every
    ''' other operation pops two values and pushes one, which is how Evaluate's Case Else treats
    ''' them.
    ''' </summary>
    Private Enum EnumOperation
        Number
        Variable
        Add
        Subtract
        Multiply
        Divide
        Power
        Negate
        FunctionCall
    End Enum

    ''' <summary>
    ''' 後置記法の一命令です。
    ''' </summary>
    Private Structure StructureInstruction
        ''' <summary>
        ''' Value is read only for Number, and Name only for Variable and FunctionCall.
        ''' </summary>
        Public Operation As EnumOperation
        Public Value As Double
        Public Name As String
    End Structure
#End Region

#Region "メンバー変数"
    ''' <summary>
    ''' Names are compared after lower-casing, so SIN and Sin also match. Each listed name must be
    ''' followed by "(" and is computed in CallFunction, whose Case Else handles any name without
    ''' its own Case.
    ''' </summary>
    Private Shared ReadOnly myFunctionNames As String() = _
        {"sin", "cos", "tan", "asin", "acos", "atan", "sinh", "cosh", "tanh", "exp", "ln", "log"}

    Private myIsThrowException As Boolean = True
    Private myIsRepeat As Boolean = True
    Private myTrigonometricalType As EnumTrigonometricalType = EnumTrigonometricalType.Rad
    Private myVariable As String = "x"
    Private myFunctionUsing As String = "x"
    Private myFunctionMode As EnumFunctionMode = EnumFunctionMode.One
    ' 0.0001より小さいと、二階微分で倍精度の桁落ちが目立ちます。
    Private myDiffDelta As Double = 0.0001
    Private myFunctionValue As StructureFunctionValue
    ''' <summary>
    ''' Set at the start of MakeF, so it holds the last formula even when parsing failed.
    ''' </summary>
    Private myOldFormula As String = ""
    ''' <summary>
    ''' Starts True, so CalcF reports error 10 until a MakeF succeeds. MakeF sets it True before
    ''' parsing and False only after.
    ''' </summary>
    Private myMakeFErrorOccured As Boolean = True
    ''' <summary>
    ''' The postfix program for the stored formula. It is replaced rather than changed in place, so
    ''' copies made by Clone do not affect each other.
    ''' </summary>
    Private myProgram As StructureInstruction() = New StructureInstruction() {}

    ' 解析中の字句
    Private myTokens As List(Of String)
    ''' <summary>
    ''' Position of the next unread token. Every Parse helper reads it through Peek and advances it.
    ''' </summary>
    Private myPosition As Integer
    ''' <summary>
    ''' Instructions emitted so far. Each Parse call resets these three fields, so F and MakeF both
    ''' overwrite them.
    ''' </summary>
    Private myOutput As List(Of StructureInstruction)
#End Region

#Region "プロパティ"
    Public Property IsThrowException() As Boolean
        Get
            Return myIsThrowException
        End Get
        Set(ByVal value As Boolean)
            myIsThrowException = value
        End Set
    End Property

    Public ReadOnly Property IsRepeat() As Boolean
        Get
            Return myIsRepeat
        End Get
    End Property

    Public ReadOnly Property FunctionMode() As EnumFunctionMode
        Get
            Return myFunctionMode
        End Get
    End Property

    ''' <summary>
    ''' Read by PrimeFofX and CalcFDiff. With 0, CalcFDiff computes (f(v)-f(v))/0 = NaN, and Result
    ''' reports error 11.
    ''' </summary>
    Public Property DiffDelta() As Double
        Get
            Return myDiffDelta
        End Get
        Set(ByVal value As Double)
            myDiffDelta = value
        End Set
    End Property

    ''' <summary>
    ''' Supplies the variables that CalcF(Double) does not replace, and all variables for F.
    ''' </summary>
    Public Property FunctionValue() As StructureFunctionValue
        Get
            Return myFunctionValue
        End Get
        Set(ByVal value As StructureFunctionValue)
            myFunctionValue = value
        End Set
    End Property

    ''' <summary>
    ''' 最後にMakeFに渡された関数式です。
    ''' </summary>
    Public ReadOnly Property OldFormula() As String
        Get
            Return myOldFormula
        End Get
    End Property

    ''' <summary>
    ''' 作成直後と、MakeFが失敗した後はTrueです。
    ''' </summary>
    Public ReadOnly Property MakeFErrorOccured() As Boolean
        Get
            Return myMakeFErrorOccured
        End Get
    End Property

    ''' <summary>
    ''' A snapshot of the settings only, without FunctionValue or the formula. Since it is
    ''' read-only, settings go back in through SetProperty, which does not take DiffDelta.
    ''' </summary>
    Public ReadOnly Property PropertyAll() As StructurePropertyAll
        Get
            Return New StructurePropertyAll With { _
                .IsThrowException = myIsThrowException, _
                .IsRepeat = myIsRepeat, _
                .TrigonometricalType = myTrigonometricalType, _
                .Variable = myVariable, _
                .FunctionUsing = myFunctionUsing, _
                .FunctionMode = myFunctionMode, _
                .DiffDelta = myDiffDelta}
        End Get
    End Property
#End Region

#Region "設定と複製"
    ''' <summary>
    ''' Does not re-parse, so a program already made keeps the variable checks of the old mode. A
    ''' new trigonometric type takes effect at the next calculation, because CallFunction reads it
    ''' every time.
    ''' </summary>
    Public Sub SetProperty(ByVal isThrowException As Boolean, ByVal isRepeat As Boolean, _
            ByVal trigonometricalType As EnumTrigonometricalType, ByVal variable As String, _
            ByVal functionUsing As String, ByVal functionMode As EnumFunctionMode)
        myIsThrowException = isThrowException
        myIsRepeat = isRepeat
        myTrigonometricalType = trigonometricalType
        myVariable = variable
        myFunctionUsing = functionUsing
        myFunctionMode = functionMode
    End Sub

    ''' <summary>
    ''' 設定、関数式、変数の値が同じ、独立した複製です。
    ''' </summary>
    Public Function Clone() As FofX
        ' MemberwiseClone copies every field, including FunctionValue and the program array
        ' reference. MakeF and Parse assign new arrays and lists instead of changing old ones, so
        ' the copy and the original stay independent.
        Return CType(Me.MemberwiseClone(), FofX)
    End Function

    ''' <summary>
    ''' 設定だけが同じで、関数式のない複製です。
    ''' </summary>
    Public Function CloneNew() As FofX
        ' FunctionValue and DiffDelta are kept. Only the formula state returns to how it is right
        ' after construction.
        Dim f As FofX = Me.Clone()
        f.myOldFormula = ""
        f.myMakeFErrorOccured = True
        f.myProgram = New StructureInstruction() {}
        Return f
    End Function
#End Region

#Region "関数式の作成"
    ''' <summary>
    ''' 関数式を解析し、繰り返し計算できるようにします。
    ''' 失敗した時は、IsThrowExceptionならFofXExceptionを発生し、そうでなければFalseを返します。
    ''' </summary>
    Public Function MakeF(ByVal formula As String) As Boolean
        ' The formula is recorded and the failure state is set before parsing. A failed parse
        ' therefore leaves an empty program, and CalcF reports error 10 instead of using the
        ' previous formula.
        myOldFormula = formula
        myMakeFErrorOccured = True
        myProgram = New StructureInstruction() {}
        Try
            myProgram = Parse(formula)
        Catch ex As FofXException
            ' Throw without an argument rethrows the same exception.
            If myIsThrowException Then Throw
            Return False
        End Try
        myMakeFErrorOccured = False
        Return True
    End Function

    ''' <summary>
    ''' 変数を含まない値などの関数式を、その場で計算します。保存された関数式は変わりません。
    ''' </summary>
    Public Function F(ByVal formula As String) As Double
        Try
            ' Parses into a local program and leaves myProgram alone. Variables are still checked
            ' against the current mode and read from FunctionValue. For example, F("2^3") returns
            ' 8.
            Return Result(Evaluate(Parse(formula), myFunctionValue))
        Catch ex As FofXException
            If myIsThrowException Then Throw
            Return Double.NaN
        End Try
    End Function

    ''' <summary>
    ''' variableをv+DiffDeltaとv-DiffDeltaに置き換えた、中心差分による導関数の式です。
    ''' </summary>
    Public Function PrimeFofX() As String
        ' With no valid formula the result is "", which MakeF rejects with error 0.
        If myMakeFErrorOccured Then Return ""
        ' CStr of a small delta can come out in exponent form, such as 1E-05 for 0.00001. Tokenize
        ' keeps such text as one number token.
        Dim d As String = CStr(myDiffDelta)
        Dim plus As New System.Text.StringBuilder
        Dim minus As New System.Text.StringBuilder
        For Each token As String In Tokenize(myOldFormula)
            ' Tokens are whole letter runs, so exp is not matched as x. With variable x and delta
            ' 0.0001, x^2 becomes (((x+0.0001)^2)-((x-0.0001)^2))/(2*0.0001).
            If token.ToLowerInvariant() = myVariable Then
                plus.Append("(" & myVariable & "+" & d & ")")
                minus.Append("(" & myVariable & "-" & d & ")")
            Else
                plus.Append(token)
                minus.Append(token)
            End If
        Next
        Return "((" & plus.ToString() & ")-(" & minus.ToString() & "))/(2*" & d & ")"
    End Function
#End Region

#Region "計算"
    ''' <summary>
    ''' variableにvalueを、他の変数にFunctionValueを入れて計算します。
    ''' </summary>
    Public Function CalcF(ByVal value As Double) As Double
        ' A copy, so FunctionValue itself is not changed. If myVariable is none of the five
        ' letters, value is ignored.
        Dim v As StructureFunctionValue = myFunctionValue
        Select Case myVariable
            Case "a" : v.a = value
            Case "b" : v.b = value
            Case "t" : v.t = value
            Case "x" : v.x = value
            Case "y" : v.y = value
        End Select
        Return CalcF(v)
    End Function

    Public Function CalcF(ByVal values As StructureFunctionValue) As Double
        If myMakeFErrorOccured Then Return ThrowExceptionDouble(10)
        Return Result(Evaluate(myProgram, values))
    End Function

    Public Function CalcFDiff(ByVal value As Double) As Double
        ' Central difference: for x^2 at 3 with delta 0.0001, (9.00060001-8.99940001)/0.0002 = 6.
        ' A NaN from either CalcF passes through to Result as error 11.
        Return Result((CalcF(value + myDiffDelta) - CalcF(value - myDiffDelta)) / (2 * myDiffDelta))
    End Function

    Private Function Result(ByVal value As Double) As Double
        ' Both infinities count as not real, so overflow and NaN both give error 11. It is thrown
        ' or returned as NaN, depending on IsThrowException.
        If Double.IsNaN(value) Or Double.IsInfinity(value) Then Return ThrowExceptionDouble(11)
        Return value
    End Function

    Private Function ThrowExceptionDouble(ByVal errorNumber As Integer) As Double
        If myIsThrowException Then Throw New FofXException(errorNumber)
        Return Double.NaN
    End Function

    Private Function Evaluate(ByVal program As StructureInstruction(), ByVal values As StructureFunctionValue) As Double
        ' Length+1 slots are enough, because each instruction pushes at most one value.
        Dim stack(program.Length) As Double
        Dim n As Integer = 0
        For Each ins As StructureInstruction In program
            Select Case ins.Operation
                Case EnumOperation.Number
                    stack(n) = ins.Value : n += 1
                Case EnumOperation.Variable
                    Select Case ins.Name
                        Case "a" : stack(n) = values.a
                        Case "b" : stack(n) = values.b
                        Case "t" : stack(n) = values.t
                        Case "x" : stack(n) = values.x
                        Case "y" : stack(n) = values.y
                    End Select
                    n += 1
                Case EnumOperation.Negate
                    stack(n - 1) = -stack(n - 1)
                Case EnumOperation.FunctionCall
                    stack(n - 1) = CallFunction(ins.Name, stack(n - 1))
                Case Else
                    ' The right operand is on top. For 5-2 the program is 5, 2, Subtract, so
                    ' Operate gets l=5 and r=2 and returns 3.
                    n -= 1
                    stack(n - 1) = Operate(ins.Operation, stack(n - 1), stack(n))
            End Select
        Next
        ' A program from Parse leaves exactly one value, the result, in slot 0.
        Return stack(0)
    End Function

    Private Shared Function Operate(ByVal operation As EnumOperation, ByVal l As Double, ByVal r As Double) As Double
        ' NaN operands skip the arithmetic, so a NaN from a function call flows on to Result.
        If Double.IsNaN(l) Or Double.IsNaN(r) Then Return Double.NaN
        Select Case operation
            Case EnumOperation.Add : Return l + r
            Case EnumOperation.Subtract : Return l - r
            Case EnumOperation.Multiply : Return l * r
            Case EnumOperation.Divide
                ' Division by zero gives NaN rather than an infinity. Result turns both into error
                ' 11.
                If r = 0 Then Return Double.NaN
                Return l / r
            Case Else
                ' Only Power is left here. It is computed with ComplexNumber, and RealPart turns a
                ' result with any imaginary part into NaN.
                Return RealPart(New ComplexNumber(l, 0) ^ New ComplexNumber(r, 0))
        End Select
    End Function

    Private Function CallFunction(ByVal name As String, ByVal value As Double) As Double
        If Double.IsNaN(value) Then Return Double.NaN
        Dim isDeg As Boolean = (myTrigonometricalType = EnumTrigonometricalType.Deg)
        Dim z As ComplexNumber
        ' Degree mode converts the argument only for sin, cos and tan; the other functions take it
        ' as given. For sin(30) the argument becomes 30*pi/180, about 0.5236, which gives about
        ' 0.5.
        If isDeg And (name = "sin" Or name = "cos" Or name = "tan") Then value = value * Math.PI / 180
        z = New ComplexNumber(value, 0)
        Dim r As Double
        Select Case name
            Case "sin" : r = RealPart(Calcima.Sin(z, False))
            Case "cos" : r = RealPart(Calcima.Cos(z, False))
            Case "tan" : r = RealPart(Calcima.Tan(z, False))
            Case "asin" : r = RealPart(Calcima.Asin(z, False))
            Case "acos" : r = RealPart(Calcima.Acos(z, False))
            Case "atan" : r = RealPart(Calcima.Atan(z, False))
            Case "sinh" : r = RealPart(Calcima.Sinh(z, False))
            Case "cosh" : r = RealPart(Calcima.Cosh(z, False))
            Case "tanh" : r = RealPart(Calcima.Tanh(z, False))
            Case "exp" : r = RealPart(Calcima.Exp(z, False))
            Case "ln" : r = RealPart(Calcima.Ln(z, False))
            ' Only log reaches here, since ParsePrimary emits FunctionCall only for names in
            ' myFunctionNames.
            Case Else : r = RealPart(Calcima.Log(z, False))
        End Select
        ' Inverse results are turned back into degrees: atan(1) = pi/4 becomes 45.
        If isDeg And (name = "asin" Or name = "acos" Or name = "atan") Then r = r * 180 / Math.PI
        Return r
    End Function

    ''' <summary>
    ''' 虚数部が0でない値は実数でないので、非数にします。
    ''' </summary>
    Private Shared Function RealPart(ByVal value As ComplexNumber) As Double
        ' The test is exact, so even a tiny imaginary residue gives NaN.
        If value.Imaginary <> 0 Then Return Double.NaN
        Return value.Real
    End Function
#End Region

#Region "解析"
    ''' <summary>
    ''' 数値、名前、記号に分けます。空白は捨てます。
    ''' </summary>
    Private Shared Function Tokenize(ByVal formula As String) As List(Of String)
        Dim tokens As New List(Of String)
        Dim i As Integer = 0
        Do While i < formula.Length
            Dim c As Char = formula(i)
            Dim start As Integer = i
            If Char.IsWhiteSpace(c) Then
                i += 1
                Continue Do
            ElseIf Char.IsDigit(c) Or c = "."c Then
                Do While i < formula.Length AndAlso (Char.IsDigit(formula(i)) Or formula(i) = "."c)
                    i += 1
                Loop
                ' 1.5E-05 のような指数表記
                If i < formula.Length AndAlso (formula(i) = "E"c Or formula(i) = "e"c) Then
                    Dim j As Integer = i + 1
                    If j < formula.Length AndAlso (formula(j) = "+"c Or formula(j) = "-"c) Then j += 1
                    If j < formula.Length AndAlso Char.IsDigit(formula(j)) Then
                        i = j
                        Do While i < formula.Length AndAlso Char.IsDigit(formula(i))
                            i += 1
                        Loop
                    End If
                End If
            ElseIf Char.IsLetter(c) Then
                ' Adjacent letters form one name, so xy is a single unknown name (error 2). There
                ' is no implied multiplication.
                Do While i < formula.Length AndAlso Char.IsLetter(formula(i))
                    i += 1
                Loop
            ElseIf "+-*/^()".IndexOf(c) >= 0 Then
                i += 1
            Else
                ' Any other character, such as a comma, is error 1.
                Throw New FofXException(1)
            End If
            tokens.Add(formula.Substring(start, i - start))
        Loop
        Return tokens
    End Function

    Private Function Parse(ByVal formula As String) As StructureInstruction()
        ' Nothing or blank text is error 0.
        If formula Is Nothing OrElse formula.Trim() = "" Then Throw New FofXException(0)
        myTokens = Tokenize(formula)
        myPosition = 0
        myOutput = New List(Of StructureInstruction)
        ParseExpression()
        ' If tokens are left after a complete expression, a stray ) as in (1+2)) is error 3, and
        ' anything else, as in 2 3, is error 4.
        If myPosition < myTokens.Count Then
            If myTokens(myPosition) = ")" Then Throw New FofXException(3)
            Throw New FofXException(4)
        End If
        Return myOutput.ToArray()
    End Function

    ''' <summary>
    ''' At the end of input it returns "", which matches no operator, so every loop and check stops
    ''' there.
    ''' </summary>
    Private Function Peek() As String
        If myPosition < myTokens.Count Then Return myTokens(myPosition)
        Return ""
    End Function

    Private Sub Emit(ByVal operation As EnumOperation, Optional ByVal value As Double = 0, Optional ByVal name As String = "")
        myOutput.Add(New StructureInstruction With {.Operation = operation, .Value = value, .Name = name})
    End Sub

    ' 式 := 項 (+|- 項)*
    Private Sub ParseExpression()
        ParseTerm()
        ' Each operator is emitted after its right operand, which gives postfix order and left
        ' association: 8-3-2 becomes 8 3 Subtract 2 Subtract = 3.
        Do While Peek() = "+" Or Peek() = "-"
            Dim op As String = Peek()
            myPosition += 1
            ParseTerm()
            Emit(If(op = "+", EnumOperation.Add, EnumOperation.Subtract))
        Loop
    End Sub

    ' 項 := 単項 (*|/ 単項)*
    Private Sub ParseTerm()
        ParseUnary()
        ' The same pattern one level down makes * and / bind tighter: 1+2*3 becomes 1 2 3 Multiply
        ' Add = 7.
        Do While Peek() = "*" Or Peek() = "/"
            Dim op As String = Peek()
            myPosition += 1
            ParseUnary()
            Emit(If(op = "*", EnumOperation.Multiply, EnumOperation.Divide))
        Loop
    End Sub

    ' 単項 := (+|-) 単項 | 累乗。 -2^2 は -(2^2) です。
    Private Sub ParseUnary()
        If Peek() = "-" Then
            myPosition += 1
            ' Recursing allows repeated signs: --3 becomes 3 Negate Negate = 3. A unary plus emits
            ' nothing.
            ParseUnary()
            Emit(EnumOperation.Negate)
        ElseIf Peek() = "+" Then
            myPosition += 1
            ParseUnary()
        Else
            ParsePower()
        End If
    End Sub

    ' 累乗 := 要素 (^ 単項)?  右結合です。
    Private Sub ParsePower()
        ParsePrimary()
        If Peek() = "^" Then
            myPosition += 1
            ' The exponent goes through ParseUnary, which reaches ParsePower again. So 2^3^2 = 2^9
            ' = 512, and 2^-1 = 0.5 is also accepted.
            ParseUnary()
            Emit(EnumOperation.Power)
        End If
    End Sub

    ' 要素 := 数値 | 定数 | 変数 | 関数(式) | (式)
    Private Sub ParsePrimary()
        Dim token As String = Peek()
        ' Input that ends where a value is needed, as in 1+, is error 4.
        If token = "" Then Throw New FofXException(4)
        myPosition += 1
        If token = "(" Then
            ParseExpression()
            ' An unclosed parenthesis, as in (1+2, is error 3.
            If Peek() <> ")" Then Throw New FofXException(3)
            myPosition += 1
        ElseIf Char.IsDigit(token(0)) Or token(0) = "."c Then
            Dim value As Double
            ' InvariantCulture makes the dot the decimal point whatever the user's locale.
            If Not Double.TryParse(token, Globalization.NumberStyles.Float, _
                    Globalization.CultureInfo.InvariantCulture, value) Then Throw New FofXException(1)
            Emit(EnumOperation.Number, value)
        ElseIf Char.IsLetter(token(0)) Then
            Dim name As String = token.ToLowerInvariant()
            If Array.IndexOf(myFunctionNames, name) >= 0 Then
                ' A function name without a following (, as in sin x, is error 6.
                If Peek() <> "(" Then Throw New FofXException(6)
                ' Only the bracketed argument is parsed here, so ParsePower applies a following ^
                ' to the call: sin(x)^2 is (sin x)^2.
                ParsePrimary()
                Emit(EnumOperation.FunctionCall, 0, name)
            ElseIf name = "pi" Then
                Emit(EnumOperation.Number, Math.PI)
            ElseIf name = "e" Then
                Emit(EnumOperation.Number, Math.E)
            ElseIf name.Length = 1 And "abtxy".Contains(name) Then
                If Not IsVariableAllowed(name) Then Throw New FofXException(5)
                Emit(EnumOperation.Variable, 0, name)
            Else
                Throw New FofXException(2)
            End If
        ElseIf token = ")" Then
            ' A ) where a value is expected, as in (), is error 3. Any other operator there, as in
            ' *2, is error 4.
            Throw New FofXException(3)
        Else
            Throw New FofXException(4)
        End If
    End Sub

    Private Function IsVariableAllowed(ByVal name As String) As Boolean
        ' None rejects every variable, and One accepts only myVariable. Multi and Defined accept
        ' any letter in myFunctionUsing, so an empty FunctionUsing rejects all variables.
        Select Case myFunctionMode
            Case EnumFunctionMode.None : Return False
            Case EnumFunctionMode.One : Return name = myVariable
            Case Else : Return myFunctionUsing.Contains(name)
        End Select
    End Function
#End Region

End Class
