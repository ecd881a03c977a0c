''' <summary>
''' Mutable record holding an ID, a CNPJ, a RegistroANS, a company name, an Item and a
''' CodigoDescricao. Each is a plain get/set over its own private field with no validation, and ID
''' reads 0 until set.
''' </summary>
Public Class DirfPlanoSaude
    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = Value
        End Set
    End Property
    Private m_ID As Integer

    ''' <summary>
    ''' CNPJ is a string, so leading zeros and formatting characters are kept exactly as assigned,
    ''' and its length is not checked.
    ''' </summary>
    Public Property CNPJ() As String
        Get
            Return m_CNPJ
        End Get
        Set(ByVal value As String)
            m_CNPJ = Value
        End Set
    End Property
    Private m_CNPJ As String

    ''' <summary>
    ''' RegistroANS is also text, so a value with leading zeros is not changed.
    ''' </summary>
    Public Property RegistroANS() As String
        Get
            Return m_RegistroANS
        End Get
        Set(ByVal value As String)
            m_RegistroANS = Value
        End Set
    End Property
    Private m_RegistroANS As String

    Public Property NomeEmpresa() As String
        Get
            Return m_NomeEmpresa
        End Get
        Set(ByVal value As String)
            m_NomeEmpresa = Value
        End Set
    End Property
    Private m_NomeEmpresa As String

    Public Property Item() As String
        Get
            Return m_Item
        End Get
        Set(ByVal value As String)
            m_Item = Value
        End Set
    End Property
    Private m_Item As String

    ''' <summary>
    ''' CodigoDescricao is one string, and nothing splits it into separate parts.
    ''' </summary>
    Public Property CodigoDescricao() As String
        Get
            Return m_CodigoDescricao
        End Get
        Set(ByVal value As String)
            m_CodigoDescricao = Value
        End Set
    End Property
    Private m_CodigoDescricao As String
End Class
