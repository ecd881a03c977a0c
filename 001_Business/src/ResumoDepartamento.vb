Public Class ResumoDepartamento
    Inherits Liquidos
End Class
