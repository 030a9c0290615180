''' <summary>
''' 1変数の関数の解析ができます。
''' </summary>
Public NotInheritable Class Solver
    ''' <summary>
    ''' 方向の列挙体です。
    ''' </summary>
    Public Enum EnumDirection
        ''' <summary>
        ''' 増加する方向です。
        ''' </summary>
        Up
        ''' <summary>
        ''' 減少する方向です。
        ''' </summary>
        Down
    End Enum

    'メンバー変数

    Private myIsThrowException As Boolean = True

    ''' <summary>
    ''' Upper bound on Newton steps in Solve. When it is reached, Solve reports error 3. Root treats
    ''' that error as "no root at this spot" and keeps scanning instead of failing.
    ''' </summary>
    Private mySolveMax As Integer = 200
    ''' <summary>
    ''' Solve stops once a single Newton step moves the estimate by no more than this. The same
    ''' value also sets the size of the nudge, 100 times this value, that Solve applies when an
    ''' iterate becomes NaN or infinite.
    ''' </summary>
    Private mySolveEpsilon As Double = 0.000000001
    ''' <summary>
    ''' Tolerance Solve uses to snap its result to exactly 0: the result must lie within this
    ''' distance of 0 and f(0) must equal the target exactly.
    ''' </summary>
    Private mySolveEqualZero As Double = 0.00001

    ''' <summary>
    ''' Scan increment used by Root and by every method built on it. After a root is found, callers
    ''' resume one increment past it. Max, Min, Maxs and Mins also use it as the offset when they
    ''' compare f just to the right of a critical point.
    ''' </summary>
    Private myRootStep As Double = 0.001
    ''' <summary>
    ''' Threshold for Root's second test. A scanned point whose |f| is at or below this value, and
    ''' whose slope magnitude is at most 0.1, is tried as a possible touching root even when no sign
    ''' change occurred.
    ''' </summary>
    Private myRootReach As Double = 0.0000001

    ''' <summary>
    ''' Number of Simpson panel pairs in IntegralSimpson. Each pair costs two function evaluations,
    ''' so the default of 1000 costs about 2002 evaluations.
    ''' </summary>
    Private myIntegralMax As Integer = 1000

    '初期設定クラス

    ''' <summary>
    ''' 例外が発生するかどうか
    ''' </summary>
    ''' <value>真偽値</value>
    ''' <returns>真偽値</returns>
    Public Property IsThrowException() As Boolean
        Get
            Return myIsThrowException
        End Get
        Set(ByVal Value As Boolean)
            ' The validating setters and ThrowExceptionDouble read this flag when they run, so
            ' changing it alters how every later failure is reported.
            myIsThrowException = Value
        End Set
    End Property

    ''' <summary>
    ''' Root関数で，Solveで解けたとみなせる，SolveEqualZeroに対して，何倍かを示します．
    ''' つまり，SolveEqualZeroの閾値と，Solveの詳細な条件を緩和します．
    ''' </summary>
    ''' <value>Doubleの値</value>
    ''' <returns>Doubleの値</returns>
    Public Property RootReach() As Double
        Get
            Return myRootReach
        End Get
        Set(ByVal Value As Double)
            ' With exceptions off, ThrowExceptionBoolean returns instead of throwing, and Exit
            ' Property skips the assignment, so an invalid value is ignored and the old one kept.
            ' Zero is allowed; it limits the near-touch test to points where f is exactly 0.
            If Value < 0 Then ThrowExceptionBoolean(41) : Exit Property
            myRootReach = Value
        End Set
    End Property
    ''' <summary>
    ''' Root関数で，このRootStepとの積が，負の時に解を求める範囲とします．
    ''' なので，Rootで入力するStartPointとEndPointの差より，十分小さい必要がある．
    ''' </summary>
    ''' <value>0より大きいDoubleの値</value>
    ''' <returns>0より大きいDoubleの値</returns>
    ''' <remarks>
    ''' 実際に解かれる範囲は，RootStep .. 2*RootStep までとなり，かなりの誤差を持つ．
    ''' </remarks>
    Public Property RootStep() As Double
        Get
            Return myRootStep
        End Get
        Set(ByVal Value As Double)
            ' Zero is refused because Root advances by exactly this amount each pass, so a zero
            ' step would never move the scan.
            If Value <= 0 Then ThrowExceptionBoolean(40) : Exit Property
            myRootStep = Value
        End Set
    End Property

    ''' <summary>
    ''' Solve関数の収束の精度を指定します．
    ''' 0より大きい値でなければなりません．
    ''' </summary>
    ''' <value>0より大きい値</value>
    ''' <returns>0より大きい値</returns>
    ''' <remarks>
    ''' 再帰的に何度も同じ計算を繰り返します．
    ''' 残差がSolveEpsilon 以下になったら止まります．
    ''' また，収束しない場合，何度も繰り返します．
    ''' このとき，SolveMaxの回数以内で止まります．
    ''' デフォルトは 1e-9 です。
    ''' </remarks>
    Public Property SolveEpsilon() As Double
        Get
            Return mySolveEpsilon
        End Get
        Set(ByVal Value As Double)
            ' Zero is refused because Solve's loop would then continue until a step changed the
            ' estimate by exactly nothing.
            If Value <= 0 Then ThrowExceptionBoolean(11) : Exit Property
            mySolveEpsilon = Value
        End Set
    End Property

    Public Property SolveEqualZero() As Double
        Get
            Return mySolveEqualZero
        End Get
        Set(ByVal Value As Double)
            If Value < 0 Then ThrowExceptionBoolean(12) : Exit Property
            mySolveEqualZero = Value
        End Set
    End Property

    ''' <summary>
    ''' Solve関数を再帰的に呼ぶのを停止する回数を指定します．
    ''' 0より大きい整数を指定しなければなりません．
    ''' </summary>
    ''' <value>0より大きい整数</value>
    ''' <returns>0より大きい整数</returns>
    ''' <remarks>
    ''' SolveEpsilonにて指定した誤差以下にならない場合，繰り返すことで微小値に収束することもあります．
    ''' しかし，SolveMax回繰り返しても収束しなかった場合，ErrorNumberが3のエラーを発生します．
    ''' デフォルトは200です。
    ''' </remarks>
    Public Property SolveMax() As Double
        Get
            Return mySolveMax
        End Get
        Set(ByVal Value As Double)
            ' The value is a Double but is stored through CInt, which rounds halves to even: 2.5
            ' becomes 2 and 3.5 becomes 4.
            If Value <= 0 Then ThrowExceptionBoolean(10) : Exit Property
            mySolveMax = CInt(Value)
        End Set
    End Property

    Public Property IntegralMax() As Integer
        Get
            Return myIntegralMax
        End Get
        Set(ByVal Value As Integer)
            ' Same pattern as the other setters: zero or a negative count is refused, and with
            ' exceptions off the previous count stays.
            If Value <= 0 Then ThrowExceptionBoolean(60) : Exit Property
            myIntegralMax = Value
        End Set
    End Property

    Public Structure StructurePropertyAll
        Public IsThrowException As Boolean
        Public SolveMax As Integer
        Public SolveEpsilon As Double
        Public SolveEqualZero As Double
        Public RootStep As Double
        Public RootReach As Double
        Public IntegralMax As Integer
    End Structure

    ''' <summary>
    ''' [set/get]
    ''' 全ての項目に対して，読み書きできる．
    ''' </summary>
    Public Property PropertyAll() As StructurePropertyAll
        Get
            ' Snapshot of all seven settings. Assigning the snapshot back later restores them
            ' through PropertyAll's setter.
            Return New StructurePropertyAll With _
            {.IsThrowException = myIsThrowException, _
            .RootReach = myRootReach, _
            .RootStep = myRootStep, _
            .SolveEpsilon = mySolveEpsilon, _
            .SolveEqualZero = mySolveEqualZero, _
            .SolveMax = mySolveMax, _
            .IntegralMax = myIntegralMax}
        End Get
        Set(ByVal Value As StructurePropertyAll)
            ' Each value passes through its public setter and so is validated. IsThrowException is
            ' applied first, so the new flag decides how later invalid fields are reported. With
            ' throwing on, an invalid field stops the copy, and the fields before it have already
            ' changed.
            IsThrowException = Value.IsThrowException
            RootReach = Value.RootReach
            RootStep = Value.RootStep
            SolveEpsilon = Value.SolveEpsilon
            SolveEqualZero = Value.SolveEqualZero
            SolveMax = Value.SolveMax
            IntegralMax = Value.IntegralMax
        End Set
    End Property

    ''' <summary>
    ''' [set]
    ''' 全ての変数に対して，設定できる．
    ''' </summary>
    ''' <param name="isThrowException">True:例外発生  False:エラー番号を返す。</param>
    Public Sub SetProperty(ByVal isThrowException As Boolean)
        ' Only the exception flag is changed; the numeric settings keep their values.
        Me.IsThrowException = isThrowException
    End Sub

    'Solve関数

    ''' <summary>
    ''' [get]
    ''' 解析を行った結果を返します．
    ''' 解析が失敗した時に例外を発生します．(SolverException)
    ''' </summary>
    ''' <param name="f">必須．リピート可能なFofXクラス</param>
    ''' <param name="start">必須．スタートポイント</param>
    ''' <returns>解析結果</returns>
    ''' <remarks>リピート可能でないと例外を発生します．
    ''' Newton法を使っているため，xがわずかに変わることで，yが劇的に変化する場合は上手くいきません．</remarks>
    Public Function Solve( _
    ByVal f As FofX, _
    ByVal start As Double) As Double
        ' Uses a target of 0, so the result is an x with f(x) = 0.
        Return Solve(f, start, 0)
    End Function

    ''' <summary>
    ''' [get]
    ''' Xcalの時の，Xの解を求める．
    ''' </summary>
    ''' <param name="f">必須．決定済みのFofX</param>
    ''' <param name="start">必須．開始点</param>
    ''' <param name="xcal">解としたいY座標の値</param>
    ''' <returns>成功した時，Xの値，失敗した時，NaN(非数)</returns>
    Public Function Solve( _
    ByVal f As FofX, _
    ByVal start As Double, _
    ByVal xcal As Double) As Double

        ' Each precondition failure returns NaN or throws codes 0, 1 or 2, depending on
        ' IsThrowException. IntegralGauss and IntegralSimpson repeat the same checks with the same
        ' codes.
        If f.FunctionMode = FofX.EnumFunctionMode.None Then Return ThrowExceptionDouble(0)
        If f.IsRepeat = False Then Return ThrowExceptionDouble(1)
        If f.MakeFErrorOccured Then Return ThrowExceptionDouble(2)

        Dim cou As Integer
        Dim r As Double = start
        ' Newton iteration on g(x) = f(x) - xcal. Example: f = x², xcal = 2, start = 1 gives 1 -
        ' (1-2)/2 = 1.5, then 1.5 - (2.25-2)/3 ≈ 1.41667, approaching √2.
        Do
            cou += 1
            '計算が無限や非数を返した時，Epsilonを加えて計算する．
            If Double.IsNaN(r) Or Double.IsInfinity(r) Then
                ' A zero derivative can make the step NaN or infinite. Restarting from the last
                ' finite estimate plus 100·SolveEpsilon (1e-7 by default) moves off that point.
                r = start + mySolveEpsilon * 100
            End If
            start = r
            r = start - (f.CalcF(start) - xcal) / f.CalcFDiff(start)
            ' The count check comes before the convergence test, so the SolveMax-th step returns
            ' error 3 whatever its size.
            If cou = mySolveMax Then Return ThrowExceptionDouble(3)
        Loop While Math.Abs(r - start) > mySolveEpsilon
        ' Snaps a tiny result to exactly 0, but only when 0 is an exact solution. A near-zero
        ' result that is not exact is returned unchanged.
        If Math.Abs(r) <= mySolveEqualZero Then
            If f.CalcF(0) - xcal = 0 Then r = 0
        End If
        Return r
    End Function

    ''' <summary>
    ''' [set]
    ''' </summary>
    ''' <param name="Max">必須．0より大きい整数．再帰的に繰り返す回数の最大値を何回にするか？</param>
    ''' <param name="Epsilon">必須．0より大きい値．値の収束を，どの程度にするか？</param>
    Public Sub SetPropertySolve(ByVal Max As Integer, ByVal Epsilon As Double, ByVal EqualZero As Double)
        ' Each value goes through its validating setter in this order. An exception on Max leaves
        ' Epsilon and EqualZero untouched.
        SolveMax = Max
        SolveEpsilon = Epsilon
        SolveEqualZero = EqualZero
    End Sub


    'Roots関数

    ''' <summary>
    ''' [get]
    ''' 解析を行った結果を返します．
    ''' 一度に複数の解があった時，最も近いものを返します．
    ''' </summary>
    ''' <param name="f">必須．リピート可能なFofXクラス</param>
    ''' <param name="startPoint">必須．スタートポイント</param>
    ''' <param name="endPoint">必須．終端</param>
    ''' <param name="direction">必須．終端の向き．</param>
    ''' <returns>正しく解析された時は，解析結果．
    ''' 失敗した時は，NaN．
    ''' 何も解が得られなかった時は，NaN．</returns>
    ''' <remarks>以下の場合に，例外を発生します．
    ''' ・リピート可能でない．ErrorNumber=21
    ''' ・式の作成に失敗している．ErrorNumber=22
    ''' ・存在しない．ErrorNumber=23</remarks>
    Public Function Root( _
    ByVal f As FofX, _
    ByVal startPoint As Double, _
    ByVal endPoint As Double, _
    ByVal direction As EnumDirection) As Double

        If f.FunctionMode = FofX.EnumFunctionMode.None Then Return ThrowExceptionDouble(20)
        If f.IsRepeat = False Then Return ThrowExceptionDouble(21)
        If f.MakeFErrorOccured Then Return ThrowExceptionDouble(22)

        ' f's own exception flag is saved and cleared for the scan. It is restored before each
        ' return or rethrow below.
        Dim isThrowExceptionTemporary As Boolean = f.IsThrowException

        f.IsThrowException = False
        Dim start As Double = startPoint
        ' minX and minY hold the previously scanned point. Together with start, they bracket the
        ' interval being tested.
        Dim ry As Double = f.CalcF(start)
        '検索範囲
        Dim minX As Double = start
        Dim minY As Double = ry

        Do
            If direction = EnumDirection.Up Then
                start += myRootStep
            Else
                start -= myRootStep
            End If
            ry = f.CalcF(start)

            '(始点と終点の内に解が存在すると予想される時)
            If ry * minY <= 0 Then
                Dim ans As Double
                Try
                    'Solveする．
                    ans = Solve(f, start)
                    If direction = EnumDirection.Up Then
                        If ans > minX And ans < start Then
                            f.IsThrowException = isThrowExceptionTemporary
                            Return ans
                        End If
                    Else
                        If ans < minX And ans > start Then
                            f.IsThrowException = isThrowExceptionTemporary
                            Return ans
                        End If
                    End If
                Catch ex As SolverException
                    ' Error 3 (no convergence) is swallowed so the scan moves on. Any other code
                    ' is re-raised through ThrowExceptionDouble after f's flag is restored.
                    If ex.ErrorNumber <> 3 Then
                        f.IsThrowException = isThrowExceptionTemporary
                        ThrowExceptionDouble(ex.ErrorNumber)
                    End If
                End Try

            End If

            ' Catches roots where f touches 0 without changing sign, such as double roots. It
            ' needs both a small value and a shallow slope before Solve is tried.
            If Math.Abs(ry) <= myRootReach Then
                If Math.Abs(f.CalcFDiff(start)) <= 0.1 Then
                    Dim ans As Double
                    Try
                        'Solveする．
                        ans = Solve(f, start)
                        If direction = EnumDirection.Up Then
                            If ans > minX And ans < start Then
                                f.IsThrowException = isThrowExceptionTemporary
                                Return ans
                            End If
                        Else
                            If ans < minX And ans > start Then
                                f.IsThrowException = isThrowExceptionTemporary
                                Return ans
                            End If
                        End If
                    Catch ex As SolverException
                        If ex.ErrorNumber <> 3 Then
                            f.IsThrowException = isThrowExceptionTemporary
                            ThrowExceptionDouble(ex.ErrorNumber)
                        End If
                    End Try
                End If
            End If

            ' The current point becomes the left end of the next bracket.
            minX = start
            minY = ry

            '終端まで来たとき．(endPointは含まない)
            If direction = EnumDirection.Up And start > endPoint Then
                f.IsThrowException = isThrowExceptionTemporary
                Return ThrowExceptionDouble(23)
            End If
            If direction = EnumDirection.Down And start < endPoint Then
                f.IsThrowException = isThrowExceptionTemporary
                Return ThrowExceptionDouble(23)
            End If

        Loop
    End Function

    ''' <summary>
    ''' [get]
    ''' 全ての解を配列に返します．
    ''' </summary>
    ''' <param name="f">必須．リピート可能なFofXクラス</param>
    ''' <param name="startPoint">必須．スタートポイント</param>
    ''' <param name="endPoint">必須．終端</param>
    ''' <param name="direction">必須．終端の向き．</param>
    ''' <returns>正しく解析された時は，解析結果．
    ''' 失敗した時は，NaN．
    ''' 何も解が得られなかった時は，NaN．</returns>
    ''' <remarks>以下の場合に，例外を発生します．
    ''' ・リピート可能でない．ErrorNumber=21
    ''' ・式の作成に失敗している．ErrorNumber=22
    ''' ・存在しない．ErrorNumber=30</remarks>
    Public Function Roots(ByVal f As FofX, _
    ByVal startPoint As Double, ByVal endPoint As Double, _
    ByVal direction As EnumDirection) As Double()
        ' ans starts empty and grows by one slot per root through ReDim Preserve; cou is always
        ' its last index.
        Dim ans() As Double = New Double() {}
        Dim cou As Integer = -1
        Dim x As Double = startPoint
        Dim boolOld As Boolean = myIsThrowException
        ' Throwing is forced on so that Root's "no root" arrives as exception 23, which ends the
        ' loop. The caller's flag is restored in the Catch before it is used.
        Me.myIsThrowException = True
        Do
            Try
                If direction = EnumDirection.Up Then
                    ' Resuming one step past the last root keeps Root from returning the same root
                    ' again.
                    x = Root(f, x + myRootStep, endPoint, direction)
                Else
                    x = Root(f, x - myRootStep, endPoint, direction)
                End If
                cou += 1
                ReDim Preserve ans(cou)
                ans(cou) = x
            Catch ex As SolverException
                Me.myIsThrowException = boolOld
                ' Code 23 means the scan reached endPoint. If no root was collected, the result is
                ' error 30 or a single NaN element. Otherwise the collected roots are returned.
                If ex.ErrorNumber = 23 Then
                    If cou = -1 Then
                        If Me.myIsThrowException Then
                            Throw New SolverException(30)
                        Else
                            ReDim Preserve ans(0)
                            ans(0) = Double.NaN
                            Return ans
                        End If
                    Else
                        Return ans
                    End If
                Else
                    ' Any other error is rethrown, or reported as a one-element NaN array,
                    ' according to the caller's flag.
                    If Me.myIsThrowException Then
                        Throw ex
                    Else
                        ReDim Preserve ans(0)
                        ans(0) = Double.NaN
                        Return ans
                    End If
                End If
            End Try
        Loop
    End Function

    ''' <summary>
    ''' [set]
    ''' </summary>
    ''' <param name="RootStep">必須．0より大きい値．何度に一回解析するか．</param>
    ''' <param name="Reach">接近との判定について．</param>
    Public Sub SetPropertyRoot(ByVal RootStep As Double, ByVal Reach As Double)
        Me.RootStep = RootStep
        Me.RootReach = Reach
    End Sub

    ''' <summary>
    ''' [get]
    ''' 極大値，極小値となる値を求める．
    ''' </summary>
    ''' <param name="f">必須．</param>
    ''' <param name="startPoint">必須．</param>
    ''' <param name="endPoint">必須．</param>
    ''' <param name="direction">必須．</param>
    ''' <returns>存在しない．ErrorNumber=50</returns>
    Public Function MaxMin(ByVal f As FofX, _
    ByVal startPoint As Double, _
    ByVal endPoint As Double, _
    ByVal direction As EnumDirection) As Double

        Dim ans As Double

        '導関数を求める．
        Dim fDiff As FofX = f.Clone()
        ' The derivative is built on a clone, and the critical points of f are the roots of this
        ' derivative.
        fDiff.MakeF(f.PrimeFofX())

        'ansXを求める．
        Try
            ' Root reports through this Solver's flag. With it off, Root returns NaN instead of
            ' throwing, and MaxMin passes that NaN on.
            ans = Me.Root(fDiff, startPoint, endPoint, direction)
        Catch ex As SolverException
            ' "No root" (23) becomes 50; any other error is passed on.
            If ex.ErrorNumber = 23 Then Return ThrowExceptionDouble(50)
            Return ThrowExceptionDouble(ex.ErrorNumber)
        End Try

        Return ans
    End Function

    ''' <summary>
    ''' [get]
    ''' 全ての極大値，極小値を配列に返します．
    ''' </summary>
    ''' <param name="f">必須．リピート可能なFofXクラス</param>
    ''' <param name="startPoint">必須．スタートポイント</param>
    ''' <param name="endPoint">必須．終端</param>
    ''' <param name="direction">必須．終端の向き．</param>
    ''' <returns>正しく解析された時は，解析結果．
    ''' 失敗した時は，NaN．
    ''' 何も解が得られなかった時は，NaN．</returns>
    ''' <remarks>以下の場合に，例外を発生します．
    ''' ・リピート可能でない．ErrorNumber=21
    ''' ・式の作成に失敗している．ErrorNumber=22
    ''' ・存在しない．ErrorNumber=51</remarks>
    Public Function MaxMins(ByVal f As FofX, ByVal startPoint As Double, ByVal endPoint As Double, ByVal direction As EnumDirection) As Double()
        Dim ans() As Double = New Double() {}
        Dim cou As Integer = -1
        Dim x As Double = startPoint
        Dim boolOld As Boolean = myIsThrowException
        ' Same collect-until-exhausted pattern as Roots, with 50 marking the end of the scan and
        ' 51 meaning nothing was found.
        Me.myIsThrowException = True
        Do
            Try
                If direction = EnumDirection.Up Then
                    ' Starts one step past the previous critical point so each one is reported
                    ' once.
                    x = Me.MaxMin(f, x + myRootStep, endPoint, direction)
                Else
                    x = Me.MaxMin(f, x - myRootStep, endPoint, direction)
                End If
                cou += 1
                ReDim Preserve ans(cou)
                ans(cou) = x
            Catch ex As SolverException
                Me.myIsThrowException = boolOld
                If ex.ErrorNumber = 50 Then
                    If cou = -1 Then
                        If Me.myIsThrowException Then
                            Throw New SolverException(51)
                        Else
                            ReDim Preserve ans(0)
                            ans(0) = Double.NaN
                            Return ans
                        End If
                    Else
                        Return ans
                    End If
                Else
                    If Me.myIsThrowException Then
                        Throw ex
                    Else
                        ReDim Preserve ans(0)
                        ans(0) = Double.NaN
                        Return ans
                    End If
                End If
            End Try
        Loop
    End Function

    ''' <summary>
    ''' [get]
    ''' 最大値となる値を求める．
    ''' 極大が一つのみの時に使う．
    ''' </summary>
    ''' <param name="f">必須．</param>
    ''' <param name="startPoint">必須．</param>
    ''' <param name="endPoint">必須．</param>
    ''' <param name="direction">必須．</param>
    ''' <returns>存在しない．ErrorNumber=52</returns>
    Public Function Max(ByVal f As FofX, _
    ByVal startPoint As Double, _
    ByVal endPoint As Double, _
    ByVal direction As EnumDirection) As Double

        Dim boolOld As Boolean
        Dim start As Double = startPoint

        boolOld = Me.myIsThrowException
        Me.myIsThrowException = True

        Do
            Try
                If direction = EnumDirection.Up Then
                    ' Each critical point found is tested in turn. When a point is not a maximum,
                    ' the next search starts one step past it.
                    start = Me.MaxMin(f, start + myRootStep, endPoint, direction)
                Else
                    start = Me.MaxMin(f, start - myRootStep, endPoint, direction)
                End If
                ' A maximum is taken to be a point where f falls over the next RootStep. Example:
                ' f = -(x-1)² at x = 1 gives f(1) = 0 > f(1.001) = -1e-6.
                If f.CalcF(start) > f.CalcF(start + myRootStep) Then
                    Me.myIsThrowException = boolOld
                    Return start
                End If
            Catch ex As SolverException
                Me.myIsThrowException = boolOld
                ' "No critical point left" (50) becomes 52; other codes keep their number.
                If ex.ErrorNumber = 50 Then Return ThrowExceptionDouble(52)
                Return ThrowExceptionDouble(ex.ErrorNumber)
            End Try
        Loop

    End Function

    ''' <summary>
    ''' [get]
    ''' 全ての，最大値となる値を配列に返します．
    ''' </summary>
    ''' <param name="f">必須．リピート可能なFofXクラス</param>
    ''' <param name="startPoint">必須．スタートポイント</param>
    ''' <param name="endPoint">必須．終端</param>
    ''' <param name="direction">必須．終端の向き．</param>
    ''' <returns>正しく解析された時は，解析結果．
    ''' 失敗した時は，NaN．
    ''' 何も解が得られなかった時は，NaN．</returns>
    ''' <remarks>以下の場合に，例外を発生します．
    ''' ・リピート可能でない．ErrorNumber=21
    ''' ・式の作成に失敗している．ErrorNumber=22
    ''' ・存在しない．ErrorNumber=53</remarks>
    Public Function Maxs( _
    ByVal f As FofX, _
    ByVal startPoint As Double, ByVal endPoint As Double, _
    ByVal direction As EnumDirection) As Double()

        Dim ans() As Double = New Double() {}
        Dim tcou As Integer

        Dim t() As Double
        Try
            t = Me.MaxMins(f, startPoint, endPoint, direction)
        Catch ex As SolverException
            ' MaxMins' "none found" (51) is renamed 53; other exceptions pass through unchanged.
            If ex.ErrorNumber = 51 Then Throw New SolverException(53)
            Throw ex
        End Try

        ' With exceptions off, MaxMins reports failure as a single NaN element, which is returned
        ' unchanged.
        If myIsThrowException = False Then
            If Double.IsNaN(t(0)) Then Return t
        End If

        tcou = -1

        For i As Integer = 0 To t.Length - 1
            ' Keeps only the critical points where f decreases over the next RootStep, using the
            ' same test as Max.
            If f.CalcF(t(i)) > f.CalcF(t(i) + myRootStep) Then
                tcou += 1
                ReDim Preserve ans(tcou)
                ans(tcou) = t(i)
            End If
        Next

        ' None of the critical points was a maximum, so the result is error 53 or a single NaN
        ' element.
        If tcou = -1 Then
            If Me.myIsThrowException Then
                Throw New SolverException(53)
            Else
                ReDim Preserve ans(0)
                ans(0) = Double.NaN
                Return ans
            End If
        End If

        Return ans
    End Function

    ''' <summary>
    ''' [get]
    ''' 最小値となる値を求める．
    ''' 極小が一つのみの時に使う．
    ''' </summary>
    ''' <param name="f">必須．</param>
    ''' <param name="startPoint">必須．</param>
    ''' <param name="endPoint">必須．</param>
    ''' <param name="direction">必須．</param>
    ''' <returns>存在しない．ErrorNumber=54</returns>
    Public Function Min(ByVal f As FofX, _
    ByVal startPoint As Double, _
    ByVal endPoint As Double, _
    ByVal direction As EnumDirection) As Double

        Dim boolOld As Boolean
        Dim start As Double = startPoint

        boolOld = Me.myIsThrowException
        Me.myIsThrowException = True

        Do
            Try
                If direction = EnumDirection.Up Then
                    start = Me.MaxMin(f, start + myRootStep, endPoint, direction)
                Else
                    start = Me.MaxMin(f, start - myRootStep, endPoint, direction)
                End If
                ' A minimum is taken to be a point where f rises over the next RootStep, the
                ' mirror of Max's test.
                If f.CalcF(start) < f.CalcF(start + myRootStep) Then
                    Me.myIsThrowException = boolOld
                    Return start
                End If
            Catch ex As SolverException
                Me.myIsThrowException = boolOld
                ' 50 becomes 54 for Min; other codes pass through.
                If ex.ErrorNumber = 50 Then Return ThrowExceptionDouble(54)
                Return ThrowExceptionDouble(ex.ErrorNumber)
            End Try
        Loop

    End Function

    ''' <summary>
    ''' [get]
    ''' 全ての，極小値となる値を配列に返します．
    ''' </summary>
    ''' <param name="f">必須．リピート可能なFofXクラス</param>
    ''' <param name="startPoint">必須．スタートポイント</param>
    ''' <param name="endPoint">必須．終端</param>
    ''' <param name="direction">必須．終端の向き．</param>
    ''' <returns>正しく解析された時は，解析結果．
    ''' 失敗した時は，NaN．
    ''' 何も解が得られなかった時は，NaN．</returns>
    ''' <remarks>以下の場合に，例外を発生します．
    ''' ・リピート可能でない．ErrorNumber=21
    ''' ・式の作成に失敗している．ErrorNumber=22
    ''' ・存在しない．ErrorNumber=55</remarks>
    Public Function Mins( _
    ByVal f As FofX, _
    ByVal startPoint As Double, ByVal endPoint As Double, _
    ByVal direction As EnumDirection) As Double()

        Dim ans() As Double = New Double() {}
        Dim tcou As Integer

        Dim t() As Double
        Try
            t = Me.MaxMins(f, startPoint, endPoint, direction)
        Catch ex As SolverException
            ' 51 is renamed 55 here, the Mins counterpart of Maxs' 53.
            If ex.ErrorNumber = 51 Then Throw New SolverException(55)
            Throw ex
        End Try

        If myIsThrowException = False Then
            If Double.IsNaN(t(0)) Then Return t
        End If

        tcou = -1

        For i As Integer = 0 To t.Length - 1
            ' Keeps only the critical points where f rises over the next RootStep.
            If f.CalcF(t(i)) < f.CalcF(t(i) + myRootStep) Then
                tcou += 1
                ReDim Preserve ans(tcou)
                ans(tcou) = t(i)
            End If
        Next

        ' None of the critical points was a minimum, so the result is error 55 or a single NaN
        ' element.
        If tcou = -1 Then
            If Me.myIsThrowException Then
                Throw New SolverException(55)
            Else
                ReDim Preserve ans(0)
                ans(0) = Double.NaN
                Return ans
            End If
        End If

        Return ans
    End Function


    'Integral関数

    ''' <summary>
    ''' [get]
    ''' ガウス・ルジャンドルの積分公式より，積分値を求める．
    ''' </summary>
    ''' <param name="f">必須．</param>
    ''' <param name="xMin">必須．積分区間の下限．</param>
    ''' <param name="xMax">必須．積分区間の上限．</param>
    ''' <returns>積分値</returns>
    Public Function IntegralGauss(ByVal f As FofX, ByVal xMin As Double, ByVal xMax As Double) As Double
        If f.FunctionMode = FofX.EnumFunctionMode.None Then Return ThrowExceptionDouble(0)
        If f.IsRepeat = False Then Return ThrowExceptionDouble(1)
        If f.MakeFErrorOccured Then Return ThrowExceptionDouble(2)

        ' A NaN endpoint value returns NaN directly, whatever IsThrowException is set to.
        If Double.IsNaN(f.CalcF(xMin)) Or Double.IsNaN(f.CalcF(xMax)) Then Return Double.NaN

        Dim rr As Double
        ' Eight fixed nodes and weights on [-1, 1], in symmetric ± pairs. The weights sum to about
        ' 2, the length of that interval.
        Dim zz As Double = -0.960289856497536
        Dim ww As Double = 0.10122853629037
        ' Maps a node z from [-1, 1] onto [xMin, xMax]. Example: on [0, 4], z = 0 maps to 2 and z
        ' = 1 maps to 4.
        zz = ((xMax - xMin) * zz + xMin + xMax) / 2
        rr = f.CalcF(zz) * ww
        zz = -0.796666477413626
        ww = 0.22238103445337
        zz = ((xMax - xMin) * zz + xMin + xMax) / 2
        rr += f.CalcF(zz) * ww
        zz = -0.525532409916329
        ww = 0.31370664587788
        zz = ((xMax - xMin) * zz + xMin + xMax) / 2
        rr += f.CalcF(zz) * ww
        zz = -0.18343464249565
        ww = 0.36268378337836
        zz = ((xMax - xMin) * zz + xMin + xMax) / 2
        rr += f.CalcF(zz) * ww
        zz = 0.18343464249565
        ww = 0.36268378337836
        zz = ((xMax - xMin) * zz + xMin + xMax) / 2
        rr += f.CalcF(zz) * ww
        zz = 0.525532409916329
        ww = 0.31370664587788
        zz = ((xMax - xMin) * zz + xMin + xMax) / 2
        rr += f.CalcF(zz) * ww
        zz = 0.796666477413627
        ww = 0.22238103445337
        zz = ((xMax - xMin) * zz + xMin + xMax) / 2
        rr += f.CalcF(zz) * ww
        zz = 0.960289856497536
        ww = 0.10122853629037
        zz = ((xMax - xMin) * zz + xMin + xMax) / 2
        rr += f.CalcF(zz) * ww
        'rrは，f(x1)*w1 + f(x2)*w2 + f(x3)*w3 + ~ 
        rr = rr * (xMax - xMin) / 2
        Return rr
    End Function

    ''' <summary>
    ''' [get]
    ''' シンプソンの公式より，積分値を求める．
    ''' </summary>
    ''' <param name="f">必須</param>
    ''' <param name="xMin">必須．積分区間の下限．</param>
    ''' <param name="xMax">必須．積分区間の上限．</param>
    ''' <returns>積分値</returns>
    Public Function IntegralSimpson(ByVal f As FofX, ByVal xMin As Double, ByVal xMax As Double) As Double
        If f.FunctionMode = FofX.EnumFunctionMode.None Then Return ThrowExceptionDouble(0)
        If f.IsRepeat = False Then Return ThrowExceptionDouble(1)
        If f.MakeFErrorOccured Then Return ThrowExceptionDouble(2)

        ' The clone's flag is set to throw so that a failing evaluation raises an exception. The
        ' empty Catch blocks below then drop that single term and the sum continues.
        Dim fClone As FofX = f.Clone()
        fClone.IsThrowException = True

        Dim n As Integer = Me.IntegralMax

        Dim i As Integer
        Dim result As Double
        Try
            ' Starts with f(xMin) - f(xMax). The loop's last 2·f(xMax) term leaves a net f(xMax),
            ' giving Simpson's 1, 4, 2, …, 4, 1 pattern.
            result = fClone.CalcF(xMin)
        Catch
        End Try
        Try
            result -= fClone.CalcF(xMax)
        Catch
        End Try

        ' Example: n = 1, f = x² on [0, 2]. Starting from 0 - 4, adding 4·f(1) and 2·f(2) gives 8,
        ' and 8/3·2/2/1 = 8/3, the exact integral.
        For i = 1 To n

            Try
                ' Midpoint of panel i, located at xMin + h·(2i-1) with h = (xMax-xMin)/(2n).
                result += 4 * fClone.CalcF(xMin + (xMax - xMin) / 2 / n * (i * 2 - 1))
            Catch
            End Try

            Try
                ' Right end of panel i. For i = n this is xMax.
                result += 2 * fClone.CalcF(xMin + (xMax - xMin) / n * i)
            Catch
            End Try

        Next i
        ' Multiplies by h/3, where h = (xMax-xMin)/(2n).
        result = result / 3 * (xMax - xMin) / 2 / n
        Return result
    End Function

    ''' <summary>
    ''' [set]
    ''' </summary>
    ''' <param name="Max">0より大きい整数．</param>
    Public Sub SetPropertyIntegral(ByVal Max As Integer)
        ' Validated by the IntegralMax setter; a count of zero or below is refused.
        IntegralMax = Max
    End Sub

    '内部処理

    Private Function ThrowExceptionBoolean(ByVal errorNumber As Integer) As Boolean
        ' Setters discard the False return and rely on Exit Property to skip the assignment.
        If myIsThrowException Then Throw New SolverException(errorNumber)
        Return False
    End Function

    Private Function ThrowExceptionDouble(ByVal errorNumber As Integer) As Double
        ' NaN is the failure value that callers, such as Roots' array results, test for.
        If myIsThrowException Then Throw New SolverException(errorNumber)
        Return Double.NaN
    End Function

End Class
