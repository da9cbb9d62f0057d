Namespace Cylaza.Sysatro.CAS.Domain

    'The hospital's settings row.
    Public Class HospitalDto
        Public Property HospitalDecimal As Integer
    End Class

End Namespace
