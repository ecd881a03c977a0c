''' <summary>
''' Holds one row of person data as a mutable object. Each property is a plain get/set over a
''' private field declared just below it, with no validation, trimming or conversion. Nothing links
''' one property to another, so callers may assign in any order and a partly filled instance is
''' still usable.
''' </summary>
Public Class CSV
    ''' <summary>
    ''' Codigo, Numero and Secao are Integer, so an unassigned one reads 0 and cannot be told apart
    ''' from a real zero.
    ''' </summary>
    Public Property Codigo() As Integer
        Get
            Return m_Codigo
        End Get
        Set(ByVal value As Integer)
            ' The setter writes Value, which is the value parameter because Visual Basic ignores
            ' case.
            m_Codigo = Value
        End Set
    End Property
    Private m_Codigo As Integer

    Public Property Numero() As Integer
        Get
            Return m_Numero
        End Get
        Set(ByVal value As Integer)
            m_Numero = Value
        End Set
    End Property
    Private m_Numero As Integer

    Public Property Nome() As String
        Get
            Return m_Nome
        End Get
        Set(ByVal value As String)
            m_Nome = Value
        End Set
    End Property
    Private m_Nome As String

    Public Property Sexo() As String
        Get
            Return m_Sexo
        End Get
        Set(ByVal value As String)
            m_Sexo = Value
        End Set
    End Property
    Private m_Sexo As String

    ''' <summary>
    ''' A missing birth date stays Nothing rather than DateTime.MinValue, so readers must check
    ''' HasValue first; reading .Value on an empty one throws.
    ''' </summary>
    Public Property DataNascimento() As Nullable(Of DateTime)
        Get
            Return m_DataNascimento
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_DataNascimento = Value
        End Set
    End Property
    Private m_DataNascimento As Nullable(Of DateTime)

    ''' <summary>
    ''' Phone numbers are strings, so leading zeros, spaces and punctuation are kept exactly as
    ''' assigned.
    ''' </summary>
    Public Property Telefone() As String
        Get
            Return m_Telefone
        End Get
        Set(ByVal value As String)
            m_Telefone = Value
        End Set
    End Property
    Private m_Telefone As String

    Public Property Celular() As String
        Get
            Return m_Celular
        End Get
        Set(ByVal value As String)
            m_Celular = Value
        End Set
    End Property
    Private m_Celular As String

    Public Property Secao() As Integer
        Get
            Return m_Secao
        End Get
        Set(ByVal value As Integer)
            m_Secao = Value
        End Set
    End Property
    Private m_Secao As Integer

    ''' <summary>
    ''' SecaoDescricao is stored apart from Secao, and setting one never updates the other.
    ''' </summary>
    Public Property SecaoDescricao() As String
        Get
            Return m_SecaoDescricao
        End Get
        Set(ByVal value As String)
            m_SecaoDescricao = Value
        End Set
    End Property
    Private m_SecaoDescricao As String

    Public Property Dependente() As String
        Get
            Return m_Dependente
        End Get
        Set(ByVal value As String)
            m_Dependente = Value
        End Set
    End Property
    Private m_Dependente As String
End Class
