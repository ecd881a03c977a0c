' Declares a Connection subclass that adds no members of its own.
Imports Dapper
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.CallType


Public Class SystemBusiness
    Inherits Connection



End Class
