''' <summary>
''' Gathers identification and contact data for several parties into one mutable object. Ente,
''' Representante and Colegiado are parallel person blocks, each with CPF, name, position, position
''' complement, phone, start date and e-mail. Prefeitura and Unidade are address blocks, and two
''' number strings complete the set. Each property is a direct get/set over the private field
''' declared after it, with no checks and no linked updates, so callers may fill the blocks in any
''' order and leave any of them empty. Unset strings read Nothing, and unset dates read as an empty
''' Nullable. Two instances compare equal only when they are the same object, because Equals is not
''' overridden.
''' </summary>
Public Class DadosRepresentantes
    ''' <summary>
    ''' CPF values are strings, so digits, leading zeros and any punctuation are kept as given;
    ''' length and format are not checked.
    ''' </summary>
    Public Property CPFEnte() As String
        Get
            Return m_CPFEnte
        End Get
        Set(ByVal value As String)
            ' Value here is the value parameter, because Visual Basic ignores case; the same holds
            ' in every setter below.
            m_CPFEnte = Value
        End Set
    End Property
    Private m_CPFEnte As String

    Public Property NomeEnte() As String
        Get
            Return m_NomeEnte
        End Get
        Set(ByVal value As String)
            m_NomeEnte = Value
        End Set
    End Property
    Private m_NomeEnte As String

    ''' <summary>
    ''' Cargo and ComplementoCargo are separate fields. Nothing joins or trims them, so any combined
    ''' text has to be built by the caller.
    ''' </summary>
    Public Property CargoEnte() As String
        Get
            Return m_CargoEnte
        End Get
        Set(ByVal value As String)
            m_CargoEnte = Value
        End Set
    End Property
    Private m_CargoEnte As String

    Public Property ComplementoCargoEnte() As String
        Get
            Return m_ComplementoCargoEnte
        End Get
        Set(ByVal value As String)
            m_ComplementoCargoEnte = Value
        End Set
    End Property
    Private m_ComplementoCargoEnte As String

    Public Property TelefoneEnte() As String
        Get
            Return m_TelefoneEnte
        End Get
        Set(ByVal value As String)
            m_TelefoneEnte = Value
        End Set
    End Property
    Private m_TelefoneEnte As String

    ''' <summary>
    ''' The start date stays Nothing until assigned, so readers must test HasValue. Reading .Value
    ''' on an unset date throws InvalidOperationException.
    ''' </summary>
    Public Property DataInicioEnte() As Nullable(Of DateTime)
        Get
            Return m_DataInicioEnte
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_DataInicioEnte = Value
        End Set
    End Property
    Private m_DataInicioEnte As Nullable(Of DateTime)

    Public Property EmailEnte() As String
        Get
            Return m_EmailEnte
        End Get
        Set(ByVal value As String)
            m_EmailEnte = Value
        End Set
    End Property
    Private m_EmailEnte As String

    ''' <summary>
    ''' The Prefeitura block has an address, complement, neighbourhood, CEP and phone, but no
    ''' e-mail, unlike the Unidade block further down.
    ''' </summary>
    Public Property EnderecoPrefeitura() As String
        Get
            Return m_EnderecoPrefeitura
        End Get
        Set(ByVal value As String)
            m_EnderecoPrefeitura = Value
        End Set
    End Property
    Private m_EnderecoPrefeitura As String

    Public Property ComplementoPrefeitura() As String
        Get
            Return m_ComplementoPrefeitura
        End Get
        Set(ByVal value As String)
            m_ComplementoPrefeitura = Value
        End Set
    End Property
    Private m_ComplementoPrefeitura As String

    Public Property BairroPrefeitura() As String
        Get
            Return m_BairroPrefeitura
        End Get
        Set(ByVal value As String)
            m_BairroPrefeitura = Value
        End Set
    End Property
    Private m_BairroPrefeitura As String

    ''' <summary>
    ''' CEP is kept as a String, so a value with leading zeros is not shortened as it would be in a
    ''' numeric type.
    ''' </summary>
    Public Property CEPPrefeitura() As String
        Get
            Return m_CEPPrefeitura
        End Get
        Set(ByVal value As String)
            m_CEPPrefeitura = Value
        End Set
    End Property
    Private m_CEPPrefeitura As String

    Public Property TelefonePrefeitura() As String
        Get
            Return m_TelefonePrefeitura
        End Get
        Set(ByVal value As String)
            m_TelefonePrefeitura = Value
        End Set
    End Property
    Private m_TelefonePrefeitura As String

    ''' <summary>
    ''' The Representante block mirrors the Ente block field for field, so code that copies between
    ''' person blocks can map properties by swapping the suffix.
    ''' </summary>
    Public Property CPFRepresentante() As String
        Get
            Return m_CPFRepresentante
        End Get
        Set(ByVal value As String)
            m_CPFRepresentante = Value
        End Set
    End Property
    Private m_CPFRepresentante As String

    Public Property NomeRepresentante() As String
        Get
            Return m_NomeRepresentante
        End Get
        Set(ByVal value As String)
            m_NomeRepresentante = Value
        End Set
    End Property
    Private m_NomeRepresentante As String

    Public Property CargoRepresentante() As String
        Get
            Return m_CargoRepresentante
        End Get
        Set(ByVal value As String)
            m_CargoRepresentante = Value
        End Set
    End Property
    Private m_CargoRepresentante As String

    Public Property ComplementoCargoRepresentante() As String
        Get
            Return m_ComplementoCargoRepresentante
        End Get
        Set(ByVal value As String)
            m_ComplementoCargoRepresentante = Value
        End Set
    End Property
    Private m_ComplementoCargoRepresentante As String

    Public Property TelefoneRepresentante() As String
        Get
            Return m_TelefoneRepresentante
        End Get
        Set(ByVal value As String)
            m_TelefoneRepresentante = Value
        End Set
    End Property
    Private m_TelefoneRepresentante As String

    Public Property DataInicioRepresentante() As Nullable(Of DateTime)
        Get
            Return m_DataInicioRepresentante
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_DataInicioRepresentante = Value
        End Set
    End Property
    Private m_DataInicioRepresentante As Nullable(Of DateTime)

    Public Property EmailRepresentante() As String
        Get
            Return m_EmailRepresentante
        End Get
        Set(ByVal value As String)
            m_EmailRepresentante = Value
        End Set
    End Property
    Private m_EmailRepresentante As String

    ''' <summary>
    ''' The Unidade block pairs a CNPJ with name, address, contact and NaturezaUnidade fields. None
    ''' of them is validated or tied to the Prefeitura address.
    ''' </summary>
    Public Property CNPJUnidade() As String
        Get
            Return m_CNPJUnidade
        End Get
        Set(ByVal value As String)
            m_CNPJUnidade = Value
        End Set
    End Property
    Private m_CNPJUnidade As String

    Public Property NomeUnidade() As String
        Get
            Return m_NomeUnidade
        End Get
        Set(ByVal value As String)
            m_NomeUnidade = Value
        End Set
    End Property
    Private m_NomeUnidade As String

    Public Property EnderecoUnidade() As String
        Get
            Return m_EnderecoUnidade
        End Get
        Set(ByVal value As String)
            m_EnderecoUnidade = Value
        End Set
    End Property
    Private m_EnderecoUnidade As String

    Public Property ComplementoUnidade() As String
        Get
            Return m_ComplementoUnidade
        End Get
        Set(ByVal value As String)
            m_ComplementoUnidade = Value
        End Set
    End Property
    Private m_ComplementoUnidade As String

    Public Property BairroUnidade() As String
        Get
            Return m_BairroUnidade
        End Get
        Set(ByVal value As String)
            m_BairroUnidade = Value
        End Set
    End Property
    Private m_BairroUnidade As String

    Public Property CEPUnidade() As String
        Get
            Return m_CEPUnidade
        End Get
        Set(ByVal value As String)
            m_CEPUnidade = Value
        End Set
    End Property
    Private m_CEPUnidade As String

    Public Property TelefoneUnidade() As String
        Get
            Return m_TelefoneUnidade
        End Get
        Set(ByVal value As String)
            m_TelefoneUnidade = Value
        End Set
    End Property
    Private m_TelefoneUnidade As String

    Public Property EmailUnidade() As String
        Get
            Return m_EmailUnidade
        End Get
        Set(ByVal value As String)
            m_EmailUnidade = Value
        End Set
    End Property
    Private m_EmailUnidade As String

    ''' <summary>
    ''' NaturezaUnidade is free text; no fixed set of values is enforced here.
    ''' </summary>
    Public Property NaturezaUnidade() As String
        Get
            Return m_NaturezaUnidade
        End Get
        Set(ByVal value As String)
            m_NaturezaUnidade = Value
        End Set
    End Property
    Private m_NaturezaUnidade As String

    ''' <summary>
    ''' NumeroEnte and NumeroResponsavel are strings, unlike the Integer Numero in CSV. They can
    ''' hold non-digit characters, and an unset one reads Nothing rather than 0.
    ''' </summary>
    Public Property NumeroEnte() As String
        Get
            Return m_NumeroEnte
        End Get
        Set(ByVal value As String)
            m_NumeroEnte = Value
        End Set
    End Property
    Private m_NumeroEnte As String

    Public Property NumeroResponsavel() As String
        Get
            Return m_NumeroResponsavel
        End Get
        Set(ByVal value As String)
            m_NumeroResponsavel = Value
        End Set
    End Property
    Private m_NumeroResponsavel As String

    ''' <summary>
    ''' The Colegiado block repeats the seven-field layout of Ente and Representante. It is filled
    ''' independently of them, so all three blocks may hold the same person or different people.
    ''' </summary>
    Public Property CPFColegiado() As String
        Get
            Return m_CPFColegiado
        End Get
        Set(ByVal value As String)
            m_CPFColegiado = Value
        End Set
    End Property
    Private m_CPFColegiado As String

    Public Property NomeColegiado() As String
        Get
            Return m_NomeColegiado
        End Get
        Set(ByVal value As String)
            m_NomeColegiado = Value
        End Set
    End Property
    Private m_NomeColegiado As String

    Public Property CargoColegiado() As String
        Get
            Return m_CargoColegiado
        End Get
        Set(ByVal value As String)
            m_CargoColegiado = Value
        End Set
    End Property
    Private m_CargoColegiado As String

    Public Property ComplementoCargoColegiado() As String
        Get
            Return m_ComplementoCargoColegiado
        End Get
        Set(ByVal value As String)
            m_ComplementoCargoColegiado = Value
        End Set
    End Property
    Private m_ComplementoCargoColegiado As String

    Public Property TelefoneColegiado() As String
        Get
            Return m_TelefoneColegiado
        End Get
        Set(ByVal value As String)
            m_TelefoneColegiado = Value
        End Set
    End Property
    Private m_TelefoneColegiado As String


    ''' <summary>
    ''' Follows the same Nullable rule as the other start dates: an unset value is Nothing, not a
    ''' default date.
    ''' </summary>
    Public Property DataInicioColegiado() As Nullable(Of DateTime)
        Get
            Return m_DataInicioColegiado
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_DataInicioColegiado = Value
        End Set
    End Property
    Private m_DataInicioColegiado As Nullable(Of DateTime)

    ''' <summary>
    ''' The e-mail is stored verbatim, and its address format is not checked.
    ''' </summary>
    Public Property EmailColegiado() As String
        Get
            Return m_EmailColegiado
        End Get
        Set(ByVal value As String)
            m_EmailColegiado = Value
        End Set
    End Property
    Private m_EmailColegiado As String

End Class
