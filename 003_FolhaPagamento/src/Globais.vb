''' <summary>
''' Values shared by the screens and the routines they call. ChapaGlobal/DigGlobal are the employee a
''' termination or lotação screen is counting vacation and premium-leave periods for;
''' codigoFuncionarioGlobal is the employee Utils.calcular and the calculation work on. Empresa, Firma
''' and Movimento are the [Shared] values, found here before the model classes of the same names
''' that Imports Business brings in.
''' </summary>
Public Module Globais
    Public ChapaGlobal As Integer
    Public DigGlobal As Integer
    Public codigoFuncionarioGlobal As Long
    ' The screen that starts a calculation run (EstagioProbatorioForm sets "frmavaliacao" while it
    ' recalculates back months).
    Public gbtela_aux As String = ""

    Public ReadOnly Property Empresa As Integer
        Get
            Return [Shared].Empresa
        End Get
    End Property
    Public ReadOnly Property Firma As Integer
        Get
            Return [Shared].Firma
        End Get
    End Property
    Public ReadOnly Property Movimento As Integer
        Get
            Return [Shared].Movimento
        End Get
    End Property

    ' Files that import System.Windows.Forms see its Day enum before VB's Day function; this one is
    ' found first, so Day(date) is the day of the month again.
    Public Function Day(ByVal data As Date) As Integer
        Return DateAndTime.Day(data)
    End Function
End Module
