Namespace Cylaza.Sysatro.CAS.Domain

    Public Class PatientBLL

        'The patient number as stored: trimmed, and a number of digits alone padded with zeros to 10 characters.
        Public Function PatientNumberConvert(ByVal strPatientNo As String) As String
            strPatientNo = strPatientNo.Trim
            If strPatientNo.Length > 0 AndAlso strPatientNo.All(AddressOf Char.IsDigit) Then
                Return strPatientNo.PadLeft(10, "0"c)
            End If
            Return strPatientNo
        End Function

    End Class

End Namespace
