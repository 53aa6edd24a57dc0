Namespace Cylaza.Mediware.CAS.Domain
    ' The Pathology Request page creates it and calls none of its members.
    Public Class MRDChartIssueBLL
    End Class
End Namespace
