''' <summary>
''' 関数式や値を一行で入力させるダイアログです。OK(Enter)かキャンセル(Esc)で閉じます。
''' </summary>
Public Class FormInputBox

    ''' <summary>
    ''' Shared, so one icon set at startup serves every instance.
    ''' </summary>
    Private Shared myMathAnaIcon As Icon

    ''' <summary>
    ''' 全ての入力ボックスに使うアイコンです。
    ''' </summary>
    Public Shared Property MathAnaIcon() As Icon
        Get
            Return myMathAnaIcon
        End Get
        Set(ByVal value As Icon)
            myMathAnaIcon = value
        End Set
    End Property

    ''' <summary>
    ''' 入力された文字列です。
    ''' </summary>
    Public ReadOnly Property Result() As String
        Get
            ' Reads the text box directly, so it returns whatever text is there, whichever button
            ' closed the dialog.
            Return TextBox1.Text
        End Get
    End Property

    ''' <summary>
    ''' When text is omitted, the box starts empty.
    ''' </summary>
    Public Sub SetProperty(ByVal prompt As String, ByVal title As String, Optional ByVal text As String = "")
        Label1.Text = prompt
        Me.Text = title
        TextBox1.Text = text
    End Sub

    Private Sub FormInputBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When no icon has been set, the form keeps its own.
        If myMathAnaIcon IsNot Nothing Then Me.Icon = myMathAnaIcon
    End Sub

End Class
