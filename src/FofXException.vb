''' <summary>
''' FofXクラスにおける例外を定義します
''' </summary>
Public NotInheritable Class FofXException : Inherits BaseFofXException

    ''' <summary>
    ''' Parsing in FofX raises numbers 0 to 6, and calculation raises 10 and 11. Any other number
    ''' gets the out-of-range text.
    ''' </summary>
    Protected Overrides Function ConvertNumber(ByVal errorNumber As Integer) As String
        Select Case errorNumber
            Case -1 : Return "エラーは発生していません。"
            Case 0 : Return "関数式が入力されていません。"
            Case 1 : Return "関数式に使用できない文字があります。"
            Case 2 : Return "関数式に定義されていない名前があります。"
            Case 3 : Return "括弧の対応が正しくありません。"
            Case 4 : Return "関数式の形式が正しくありません。(値がありません)"
            Case 5 : Return "このモードでは使用できない変数があります。"
            Case 6 : Return "関数の後には括弧が必要です。"
            Case 10 : Return "関数式が作成されていません。"
            Case 11 : Return "計算結果が実数ではありません。"
            Case Else : Return "エラー番号の範囲外です。"
        End Select
    End Function

    ''' <summary>
    ''' Only stores the number in the inherited field.
    ''' </summary>
    Public Sub New(ByVal errorNumber As Integer)
        myErrorNumber = errorNumber
    End Sub

End Class
