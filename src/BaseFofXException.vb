''' <summary>
''' Abstract exception whose Message is text built from an integer error number: Message calls
''' ConvertNumber, which passes myErrorNumber to an overload that subclasses must override, since
''' the base version throws.
''' </summary>
Public MustInherit Class BaseFofXException
    Inherits Exception

#Region "フィールドなど"
    ''' <summary>
    ''' Stays −1 unless a subclass assigns it.
    ''' </summary>
    Protected myErrorNumber As Integer = -1
#End Region

#Region "公開プロパティ"
    Public Overrides ReadOnly Property Message() As String
        Get
            Return ConvertNumber()
        End Get
    End Property
#End Region
#Region "保護メソッド"
    Protected Function ConvertNumber() As String
        Return ConvertNumber(myErrorNumber)
    End Function
    Protected Overridable Function ConvertNumber(ByVal errorNumber As Integer) As String
        Throw New Exception("オーバーライドされずにBaseFofXExceptionクラスのConvertNumberメソッドが呼び出されました。")
    End Function
#End Region

#Region "公開読み取り専用プロパティ"
    Public ReadOnly Property ErrorNumber() As Integer
        Get
            Return myErrorNumber
        End Get
    End Property
#End Region
End Class
