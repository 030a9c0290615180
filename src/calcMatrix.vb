''' <summary>
''' Static helpers for dense Double matrices held in two-dimensional arrays with zero-based bounds.
''' Inverse runs Gauss-Jordan elimination on an augmented copy, while Times, Add and Minus each
''' build a new result array. Solving a linear system takes two steps: LU2 factors a square matrix
''' in place and records its row swaps, then SolveEquationLU solves using those factors and swaps.
''' SolveLU chains the two, so the matrix passed to it is overwritten. Shape mismatches throw a
''' general Exception.
''' </summary>
Public Class CalcMatrix
    Public Shared Function Inverse(ByVal value As Double(,)) As Double(,)

        'チェック
        If value.GetLength(0) <> value.GetLength(1) Then Throw New Exception("次元が違います。")

        'Gauss-Jordan法の拡張行列
        Dim inv As Double(,), res As Double(,)
        Dim p, i, j As Integer
        Dim tmp As Double
        Dim n As Integer = value.GetLength(0)
        ' Augmented matrix of n rows by 2n columns: the left half receives the input and the right
        ' half the identity, which becomes the inverse.
        inv = New Double(n - 1, 2 * n - 1) {}

        '逆行列を求めるときは、 [a I] の形にする([]は行列)
        For p = 0 To n - 1
            For i = 0 To n - 1
                inv(p, i) = value(p, i)
            Next
        Next
        For p = 0 To n - 1
            inv(p, p + n) = 1
        Next

        'GaussJordan法(1つ目の行(p=0)用は対角線上の要素((0,0)要素)がゼロの時のみ行を入れ替える(つまり最後まで入れ替える))
        For p = 0 To n - 1
            '対角線上の要素がゼロの時{
            If inv(p, p) = 0.0# Then
                '対角線の下の行で入れ替える行を探す
                For i = p + 1 To n - 1
                    '入れ替え
                    If inv(i, p) <> 0.0# Then
                        ' A swap happens only when the diagonal is exactly zero, so a tiny nonzero
                        ' pivot is used as it is; the whole row, identity half included, is
                        ' exchanged.
                        For j = 0 To 2 * n - 1
                            tmp = inv(p, j)
                            inv(p, j) = inv(i, j)
                            inv(i, j) = tmp
                        Next
                        '基本操作後iをもとに戻す
                        i = i - 1
                        Exit For
                    End If
                Next
                'すべての行が入れ替え不可ならエラー
                If i = n Then
                    ' The search loop ends with i = n only when no lower row has a nonzero entry
                    ' in column p; for the last row the loop never runs, so a zero there always
                    ' throws.
                    Throw New Exception("逆行列は存在しません。")
                End If
            End If
            '}

            '対角線の値で割って1にする
            tmp = inv(p, p)
            ' Entries left of column p in row p are already zero, so normalizing starts at p.
            For i = p To 2 * n - 1
                inv(p, i) = inv(p, i) / tmp
            Next
            '対角線の値で割って掃き出す
            For i = 0 To n - 1
                If p <> i Then
                    ' Starting at p + 1 keeps inv(i, p) unchanged while it serves as the row's
                    ' multiplier; column p of the left half is left stale, but only the right half
                    ' is read afterwards.
                    For j = p + 1 To 2 * n - 1
                        inv(i, j) = inv(i, j) - inv(i, p) * inv(p, j)
                    Next
                End If
            Next
        Next
        '掃き出せたのは左半分のみ(対角線上の値を1に掃き出し)
        'pは反復数-1=>処理中の(反復中もっとも掃き出せている行)-1

        res = New Double(n - 1, n - 1) {}   '戻り値

        '戻り値を求める例
        For p = 0 To n - 1
            For i = 0 To n - 1
                ' Copies out the right half; for diag(2, 4) it ends as diag(0.5, 0.25).
                res(p, i) = inv(p, i + n)
            Next
        Next

        Inverse = res
    End Function


    Public Shared Function Times(ByVal value1 As Double(,), ByVal value2 As Double()) As Double()

        'チェック
        If value1.GetLength(0) <> value1.GetLength(1) Then Throw New Exception("次元が違います。")
        ' A square matrix times a vector of matching length; n below is the upper bound, not the
        ' size.
        If value1.GetLength(0) <> value2.GetLength(0) Then Throw New Exception("次元が違います。")

        Dim x As Double()
        Dim n As Integer = value1.GetLength(0) - 1
        x = New Double(n) {}

        '行列計算([value1,value2]*x=[x])
        Dim tmp As Double
        For p = 0 To n
            tmp = 0.0#
            For i = 0 To n
                tmp += value1(p, i) * value2(i)
            Next
            x(p) = tmp
        Next

        Times = x
    End Function
    Public Shared Function Times(ByVal value1 As Double(,), ByVal value2 As Double(,)) As Double(,)

        'チェック
        If value1.GetUpperBound(1) <> value2.GetUpperBound(0) Then Throw New Exception("次元が違います。")

        Dim x As Double(,)
        ' Bounds are upper bounds: a 2×3 times a 3×4 gives n = 1, o = 2, m = 3 and a 2×4 result.
        Dim n As Integer = value1.GetUpperBound(0)
        Dim m As Integer = value2.GetUpperBound(1)
        Dim o As Integer = value1.GetUpperBound(1)

        x = New Double(n, m) {}

        '行列計算([value1,value2]*x=[x])
        Dim tmp As Double
        For p = 0 To n
            For q = 0 To m
                tmp = 0.0#
                For i = 0 To o
                    tmp += value1(p, i) * value2(i, q)
                Next
                x(p, q) = tmp
            Next
        Next

        Return x
    End Function
    ''' <summary>
    ''' Element-wise sum; both arrays must share upper bounds in both dimensions, otherwise an
    ''' Exception is thrown.
    ''' </summary>
    Public Shared Function Add(ByVal value1 As Double(,), ByVal value2 As Double(,)) As Double(,)
        Dim x As Double(,)

        Dim n1 As Integer = value1.GetUpperBound(0)
        Dim n2 As Integer = value2.GetUpperBound(0)
        Dim m1 As Integer = value1.GetUpperBound(1)
        Dim m2 As Integer = value2.GetUpperBound(1)

        'チェック
        If n1 <> n2 Then Throw New Exception("次元が違います。")
        If m1 <> m2 Then Throw New Exception("次元が違います。")

        x = New Double(n1, m1) {}

        '行列計算([value1,value2]*x=[x])
        For i = 0 To n1
            For j = 0 To m1
                x(i, j) = value1(i, j) + value2(i, j)
            Next
        Next

        Return x
    End Function
    ''' <summary>
    ''' Element-wise difference value1 - value2, with the same shape rule as Add.
    ''' </summary>
    Public Shared Function Minus(ByVal value1 As Double(,), ByVal value2 As Double(,)) As Double(,)
        Dim x As Double(,)

        Dim n1 As Integer = value1.GetUpperBound(0)
        Dim n2 As Integer = value2.GetUpperBound(0)
        Dim m1 As Integer = value1.GetUpperBound(1)
        Dim m2 As Integer = value2.GetUpperBound(1)

        'チェック
        If n1 <> n2 Then Throw New Exception("次元が違います。")
        If m1 <> m2 Then Throw New Exception("次元が違います。")

        x = New Double(n1, m1) {}

        '行列計算([value1,value2]*x=[x])
        For i = 0 To n1
            For j = 0 To m1
                x(i, j) = value1(i, j) - value2(i, j)
            Next
        Next

        Return x
    End Function

    'LU分解による解法ref
    Public Shared Sub LU2(ByRef a As Double(,), ByRef p As Integer())

        'チェック
        If a.GetLength(0) <> a.GetLength(1) Then Throw New Exception("次元が違います。")
        ' p needs one slot per row; it is overwritten with the permutation, so its incoming
        ' contents are ignored.
        If a.GetLength(0) <> p.GetLength(0) Then Throw New Exception("次元が違います。")

        Dim n As Integer = a.GetLength(0) - 1
        Dim t, max As Double
        Dim i, j, k As Integer

        'pを単位置換にセット
        For i = 0 To n
            p(i) = i
        Next

        'Aにp順の置換を施す
        For k = 0 To n - 1
            '行の入れ替えるインデックス番号を探す
            max = Math.Abs(a(k, k))
            ' Partial pivoting: j ends at the row holding the largest absolute value in column k
            ' at or below the diagonal; a max of 0 means that part of the column is all zero, and
            ' factoring stops with an Exception.
            j = k
            For i = k + 1 To n
                If max < Math.Abs(a(i, k)) Then
                    max = Math.Abs(a(i, k))
                    j = i
                End If
            Next
            If max = 0.0# Then Throw New Exception("枢軸選択できませんでした。")

            '行の入れ替え
            If j <> k Then
                ' Whole rows are swapped, including multipliers already stored left of column k,
                ' so those stored entries move with their rows, and p records which original row
                ' now sits at k.
                For i = 0 To n
                    swap(a(k, i), a(j, i))
                Next
                swap(p(k), p(j))
            End If
            t = 1.0# / a(k, k)
            For i = k + 1 To n
                ' Multipliers are stored in place below the diagonal as a lower factor with an
                ' implied unit diagonal, and the upper factor forms on and above it, so a ends up
                ' holding both.
                a(i, k) = a(i, k) * t
                For j = k + 1 To n
                    a(i, j) = a(i, j) - a(i, k) * a(k, j)
                Next
            Next
        Next

        Exit Sub
    End Sub
    ''' <summary>
    ''' Expects lu and p exactly as LU2 leaves them.
    ''' </summary>
    Public Shared Function SolveEquationLU(ByVal lu As Double(,), ByVal p As Integer(), ByVal b As Double()) As Double()

        'チェック
        Dim n As Integer = lu.GetLength(0) - 1
        If n + 1 <> lu.GetLength(1) Then Throw New Exception("次元が違います。")
        If n + 1 <> p.GetLength(0) Then Throw New Exception("次元が違います。")
        If n + 1 <> b.GetLength(0) Then Throw New Exception("次元が違います。")

        Dim x As Double() = New Double(n) {}
        Dim i, j As Integer

        For i = 0 To n
            ' Applies the row permutation to b: position i takes the value from original row p(i).
            x(i) = b(p(i))
        Next
        ' Forward substitution with the unit lower factor, so no division is needed.
        For i = 1 To n
            For j = 0 To i - 1
                x(i) = x(i) - lu(i, j) * x(j)
            Next
        Next
        ' Back substitution with the upper factor, from the last row upward, dividing by its
        ' diagonal.
        For i = n To 0 Step -1
            For j = n To i + 1 Step -1
                x(i) = x(i) - lu(i, j) * x(j)
            Next
            x(i) = x(i) / lu(i, i)
        Next

        Return x
    End Function
    Public Shared Function SolveLU(ByRef a As Double(,), ByVal b As Double()) As Double()
        Dim x As Double()
        Dim p As Integer() = New Integer(a.GetLength(0) - 1) {}

        ' a is factored in place, so after this call the caller's matrix holds the LU factors
        ' instead of the original values.
        LU2(a, p)
        x = SolveEquationLU(a, p, b)

        Return x
    End Function

    'swap
    Private Shared Sub swap(ByRef value1 As Double, ByRef value2 As Double)
        Dim tmp As Double

        ' Arguments are ByRef, so the array elements passed in by LU2 are exchanged themselves.
        tmp = value1
        value1 = value2
        value2 = tmp
    End Sub
    ''' <summary>
    ''' Integer overload, used by LU2 to exchange permutation entries in p.
    ''' </summary>
    Private Shared Sub swap(ByRef value1 As Integer, ByRef value2 As Integer)
        Dim tmp As Integer

        tmp = value1
        value1 = value2
        value2 = tmp
    End Sub
End Class
