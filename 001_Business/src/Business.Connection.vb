Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

''' <summary>
''' Connection strings are built when the object is created. Servidor, Banco, UsuarioBanco and
''' SenhaBanco must be set before any subclass is instantiated. Each instance holds its own
''' connection objects.
''' </summary>
Public Class Connection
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
    Public conn As New MySqlConnection
    Public Sub New()
        conn = New MySqlConnection("SERVER=" & GetSetting("Folha", "Padrao", "IPMySQL", "127.0.0.1") & ";DATABASE=folhaweb_ipselbetro;UID=root;PWD=<senha>;PORT=3306")
    End Sub

End Class
