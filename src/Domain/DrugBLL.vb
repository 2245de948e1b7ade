Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' Drug business logic; the procedure marking page only creates it.
    ''' </summary>
    Public Class DrugBLL
    End Class

End Namespace
