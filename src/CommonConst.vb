''' <summary>
''' Exposes fixed settings as shared read-only properties, each returning the same literal on every
''' call: a file name, a key string used for updating, an allowed input count, and a user ID and
''' password pair.
''' </summary>
Public Class CommonConst
    ' Xml Fileネーム共通定数
    Public Shared ReadOnly Property XmlFileName() As String
        Get
            Return "\Connection.xml"
        End Get
        
    End Property
    '更新用ライセンスキー文字列
    Public Shared ReadOnly Property LicenseKey() As String
        Get
            Return "License=@JPY2000"
        End Get
    End Property

    '入力許容回数
    Public Shared ReadOnly Property ErrorMax() As Integer
        Get
            Return 3
        End Get
    End Property

    'ID
    Public Shared ReadOnly Property user() As String
        Get
            Return "user"
        End Get
        
    End Property

    'パスワード
    Public Shared ReadOnly Property passwd() As String
        Get
            Return "password"
        End Get
    End Property
End Class
