''' <summary>
''' Stores a graph-drawing error number in the inherited myErrorNumber field and overrides
''' ConvertNumber to map it to a Japanese message: -1 means no error, 0 no license, 30 a bad
''' division count, 1, 10, 11, 20 and 40 a failed function formula, and anything else out of range.
''' </summary>
Public NotInheritable Class DrawGraphException : Inherits BaseFofXException

    Protected Overrides Function ConvertNumber(ByVal errorNumber As Integer) As String
        Select Case errorNumber
            Case -1 : Return "エラーは発生していません。"
            Case 0 : Return "ライセンスがありません。"
            Case 1 : Return "関数式 y=f(x) の作成に失敗しました。"
            Case 10 : Return "関数式 x=f(t) の作成に失敗しました。"
            Case 11 : Return "関数式の y=g(t) 作成に失敗しました。"
            Case 20 : Return "関数式 r=f(t) の作成に失敗しました。"
            Case 30 : Return "分割回数が不適です。"
            Case 40 : Return "関数式 f(x, y) = 0 の作成に失敗しました。"
            Case Else : Return "エラー番号の範囲外です。"
        End Select
    End Function

    Public Sub New(ByVal errorNumber As Integer)
        Me.myErrorNumber = errorNumber
    End Sub
End Class
