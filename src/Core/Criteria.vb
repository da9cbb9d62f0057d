Namespace Cylaza.Sysatro.CAS.Core

    'The conditions of a Retrieve; the page asks for every row.
    Public Class Criteria
    End Class

End Namespace
