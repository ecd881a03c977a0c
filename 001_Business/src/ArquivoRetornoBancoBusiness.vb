' Declares a class with no members beyond those inherited from Connection.
Imports Dapper
Imports FinanceiroModel.Bancos

Public Class ArquivoRetornoBancoBusiness
    Inherits Connection

End Class
