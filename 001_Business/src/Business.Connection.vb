' Builds the database connections that the business classes inherit, and registers a Dapper
' handler for text targets. The SQL Server connections take server, database and login from
' [Shared] values, while the other connections take their host from registry settings read with
' GetSetting. Connection objects are only created here; Dapper opens a closed connection for each
' call and closes it again. The shared constructor runs once, before the first instance, so the
' handler covers every Dapper query in the process.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Public Class Connection
    ''' <summary>
    ''' Built for each instance, so each business object holds its own connection with the [Shared]
    ''' values current when it was created.
    ''' </summary>
    Public banco As New SqlConnection("Server=" + Servidor + ";Database=" + [Shared].Banco + ";User Id=" + UsuarioBanco + ";Password=" + SenhaBanco + ";")
    Public bancoAuxiliar As New SqlConnection("Server=" + Servidor + ";Database=FolhaAuxiliar;User Id=" + UsuarioBanco + ";Password=" + SenhaBanco + ";")
    Public bancoGestorPrev As New SqlConnection("Server=" & GetSetting("Folha", "Padrao", "IPGestorPrev", "127.0.0.1") & ", 14340;Database=GestorPrevGarteroDoSul;User Id=<usuario>;Password=<senha>;")
    Public bancoGestorPrevLanbeRa As New SqlConnection("Server=" & GetSetting("Folha", "Padrao", "IPGestorPrev", "127.0.0.1") & ", 14341;Database=LanbeRa;User Id=<usuario>;Password=<senha>;")
    Public bancoGestorPrevSyvolin As New SqlConnection("Server=" & GetSetting("Folha", "Padrao", "IPGestorPrev", "127.0.0.1") & ", 14341;Database=Syvolin;User Id=<usuario>;Password=<senha>;")
    ' The [Shared] values, found here before the model classes of the same names.
    Public Shared ReadOnly Property Empresa As Integer
        Get
            Return [Shared].Empresa
        End Get
    End Property
    Public Shared ReadOnly Property Firma As Integer
        Get
            Return [Shared].Firma
        End Get
    End Property
    Public Shared ReadOnly Property Movimento As Integer
        Get
            Return [Shared].Movimento
        End Get
    End Property
    ''' <summary>
    ''' The constructor replaces this object, because it runs after the field initializers.
    ''' </summary>
    Public conn As New MySqlConnection

    ' Dapper hands a DECIMAL or MONEY column to a String property as invariant text ("1500.00"),
    ' while the program reads and formats its amounts in its own culture ("1500,00").
    Shared Sub New()
        SqlMapper.AddTypeHandler(GetType(String), New TextoHandler)
    End Sub

    Private Class TextoHandler
        Implements SqlMapper.ITypeHandler

        Public Sub SetValue(parameter As IDbDataParameter, value As Object) Implements SqlMapper.ITypeHandler.SetValue
            parameter.Value = value
        End Sub

        Public Function Parse(destinationType As Type, value As Object) As Object Implements SqlMapper.ITypeHandler.Parse
            If TypeOf value Is Decimal OrElse TypeOf value Is Double OrElse TypeOf value Is Single Then Return CStr(value)
            ' Any other value, such as an integer 7, becomes "7" using invariant culture.
            Return Convert.ChangeType(value, destinationType, Globalization.CultureInfo.InvariantCulture)
        End Function
    End Class
    Public Sub New()
        conn = New MySqlConnection("SERVER=" & GetSetting("Folha", "Padrao", "IPMySQL", "127.0.0.1") & ";DATABASE=folhaweb_ipselbetro;UID=root;PWD=<senha>;PORT=3306")
    End Sub

End Class
