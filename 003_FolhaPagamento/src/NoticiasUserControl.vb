''' <summary>
''' The news panel that NoticiasForm docks over its whole window. The screen only places and sizes
''' it; there is no news source in the program, so it stays an empty panel.
''' </summary>
Public Class NoticiasUserControl
    Inherits System.Windows.Forms.UserControl
End Class
