''' <summary>
''' Simple code-and-description pair held as mutable properties. Codigo reads 0 and Descricao reads
''' Nothing until assigned, and neither is validated.
''' </summary>
Public Class Demissao
    Public Property Codigo() As Integer
        Get
            Return m_Codigo
        End Get
        Set(ByVal value As Integer)
            m_Codigo = Value
        End Set
    End Property
    Private m_Codigo As Integer

    Public Property Descricao() As String
        Get
            Return m_Descricao
        End Get
        Set(ByVal value As String)
            m_Descricao = Value
        End Set
    End Property
    Private m_Descricao As String
End Class
