''' <summary>
''' Mutable record of Codigo, Nome, Digito and two Exercicio values, each a direct get/set over its
''' private field with no checks.
''' </summary>
Public Class DedicacaoExclusiva
    Public Property Codigo() As Integer
        Get
            Return m_Codigo
        End Get
        Set(ByVal value As Integer)
            m_Codigo = Value
        End Set
    End Property
    Private m_Codigo As Integer

    Public Property Nome() As String
        Get
            Return m_Nome
        End Get
        Set(ByVal value As String)
            m_Nome = Value
        End Set
    End Property
    Private m_Nome As String

    ''' <summary>
    ''' Digito is an Integer stored apart from Codigo; the class never computes or verifies it
    ''' against Codigo.
    ''' </summary>
    Public Property Digito() As Integer
        Get
            Return m_Digito
        End Get
        Set(ByVal value As Integer)
            m_Digito = Value
        End Set
    End Property
    Private m_Digito As Integer

    Public Property Exercicio() As Integer
        Get
            Return m_Exercicio
        End Get
        Set(ByVal value As Integer)
            m_Exercicio = Value
        End Set
    End Property
    Private m_Exercicio As Integer

    ''' <summary>
    ''' ExercicioAnt is independent of Exercicio. Nothing relates the two values, and both read 0
    ''' until they are set.
    ''' </summary>
    Public Property ExercicioAnt() As Integer
        Get
            Return m_ExercicioAnt
        End Get
        Set(ByVal value As Integer)
            m_ExercicioAnt = Value
        End Set
    End Property
    Private m_ExercicioAnt As Integer

End Class
