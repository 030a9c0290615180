''' <summary>
''' Solver関数における例外を定義します
''' </summary>
Public NotInheritable Class SolverException : Inherits BaseFofXException


    ''' <summary>
    ''' Turns a Solver error code into its message. Codes are grouped by origin: 0–3 for shared
    ''' preconditions and Solve, 10–12 for Solve settings, 20–24 for Root, 30 for Roots, 40–41 for
    ''' Root settings, 50–55 for extrema, and 60–61 for integration.
    ''' </summary>
    Protected Overrides Function ConvertNumber(ByVal errorNumber As Integer) As String
        Select Case errorNumber
            ' -1 is the "no error" code.
            Case -1
                Return "エラーは発生していません。"
            Case 0
                Return "変数なしモードです。"
            Case 1
                Return "繰り返しでありません。"
            Case 2
                Return "式の作成に失敗しています。"
            Case 3
                Return "指定された回数を超えました。(Solve)"
            Case 10
                Return "最大回数は正の値でなければなりません。(Solve)"
            Case 11
                Return "Epsilonは正の値でなければなりません。(Solve)"
            Case 12
                Return "EqualZeroが負ではいけません。(Solve)"
            Case 20
                Return "変数なしモードです。(Root)"
            Case 21
                Return "繰り返しでありません。(Root)"
            Case 22
                Return "式の作成に失敗しています。(Root)"
            Case 23
                Return "答えがありませんでした。(Root)"
            Case 24
                Return "Solveの結果が範囲外になりました。(Root)"
            Case 30
                Return "答えがありませんでした。(Roots)"
            Case 40
                Return "Stepが0以下ではいけません。(SetPropertyRoot)"
            Case 41
                Return "接近の条件判断が0未満ではいけません。(SetPropertyRoot)"
            Case 50
                Return "答えがありませんでした。(MaxMin)"
            Case 51
                Return "答えがありませんでした。(MaxMins)"
            Case 52
                Return "答えがありませんでした。(Max)"
            Case 53
                Return "答えがありませんでした。(Maxs)"
            Case 54
                Return "答えがありませんでした。(Min)"
            Case 55
                Return "答えがありませんでした。(Mins)"
            Case 60
                Return "最大回数は正の値でなければなりません。(Integral)"
            Case 61
                Return "関数式の端点がNaN(非数値)です。(Integral)"
            ' An unlisted code gets a generic out-of-range message instead of raising an error.
            Case Else
                Return "エラー番号の範囲外です。"
        End Select
    End Function

    ''' <summary>
    ''' Only the number is stored, in the inherited field; ConvertNumber produces the text.
    ''' </summary>
    Public Sub New(ByVal errorNumber As Integer)
        myErrorNumber = errorNumber
    End Sub

End Class
