''' <summary>
''' 起動画面です。各ボタンでそれぞれのウィンドウを開きます。
''' </summary>
Public Class MathematicsAnalyzer

    '単位換算を開く
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A new form per click, so repeated clicks open separate windows.
        Dim myFormUnit As New FormUnit
        myFormUnit.Show()
    End Sub

    'グラフ解析を開く
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim myGraphAnalyzer As New GraphAnalyzer
        ' Show is modeless, so this start screen stays usable.
        myGraphAnalyzer.Show()
    End Sub

End Class
