' Holds process-wide session state as shared properties: the chosen company, firm, year and month,
' the user, the current movement and the database connection details. Every caller reads and
' writes the same values, so whatever is assigned last is what the rest of the program sees.
Imports MySql.Data.MySqlClient
Public Class [Shared]

    Public Shared Property Empresa As Integer
    Public Shared Property Firma As Integer
    Public Shared Property Ano As Integer
    Public Shared Property Mes As Integer
    Public Shared Property Usuario As String
    Public Shared Property Encerrado As Boolean
    Public Shared Property Movimento As Integer
    Public Shared Property MovimentoDescricao As String
    Public Shared Property NomeEmpresa As String
    Public Shared Property Data As Date
    Public Shared Property IDTipoCalculo As Integer = 20
    ''' <summary>
    ''' Read once, when the class is first used, from the Folha/Padrao application settings. A
    ''' missing entry gives an empty string rather than Nothing.
    ''' </summary>
    Public Shared Property Servidor As String = GetSetting("Folha", "Padrao", "IP", "")
    Public Shared Property Banco As String = GetSetting("Folha", "Padrao", "UltimoBanco", "")
    Public Shared Property UsuarioBanco As String = GetSetting("Folha", "Padrao", "USUARIO", "")
    Public Shared Property SenhaBanco As String = GetSetting("Folha", "Padrao", "SENHA", "")
    Public Shared Property MySQL As MySqlConnection
    Public Shared Property CaminhoIniWeb As String
    Public Shared Property DataLibera As Date
    Public Shared Property gbglobal As String
    Public Shared Property Developer As Boolean

    Public Shared Property wkLabel1 As String
    Public Shared Property wkLabel2 As String

End Class
