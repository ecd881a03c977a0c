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
    Public bancoGestorPrev As New SqlConnection("Server=203.0.113.1, 14340;Database=GestorPrevGarteroDoSul;User Id=<usuario>;Password=<senha>;")
    Public bancoGestorPrevLanbeRa As New SqlConnection("Server=203.0.113.1, 14341;Database=LanbeRa;User Id=<usuario>;Password=<senha>;")
    Public bancoGestorPrevSyvolin As New SqlConnection("Server=203.0.113.1, 14341;Database=Syvolin;User Id=<usuario>;Password=<senha>;")
    Public conn As New MySqlConnection
    Public Sub New()
        conn = New MySqlConnection("SERVER=192.168.0.5;DATABASE=folhaweb_ipselbetro;UID=root;PWD=<senha>;PORT=3306")
    End Sub

End Class
