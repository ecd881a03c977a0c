''' <summary>
''' Holds four text values for a section and its department, each property reading and writing its
''' own private field with no checks or conversion.
''' </summary>
Public Class Departamento
    ''' <summary>
    ''' Secao is a String here but an Integer in CSV.
    ''' </summary>
    Public Property Secao() As String
        Get
            Return m_Secao
        End Get
        Set(ByVal value As String)
            ' Stores the value exactly as given, so Nothing, empty or non-numeric text is kept as
            ' is.
            m_Secao = Value
        End Set
    End Property
    ''' <summary>
    ''' Stays Nothing until assigned, so reading Secao before any set returns Nothing.
    ''' </summary>
    Private m_Secao As String

    Public Property SecaoDescricao() As String
        Get
            Return m_SecaoDescricao
        End Get
        Set(ByVal value As String)
            m_SecaoDescricao = Value
        End Set
    End Property
    Private m_SecaoDescricao As String

    Public Property Departamento() As String
        Get
            Return m_Departamento
        End Get
        Set(ByVal value As String)
            m_Departamento = Value
        End Set
    End Property
    Private m_Departamento As String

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
