Imports Cylaza.Sysatro.CAS.Core

Namespace Cylaza.Sysatro.CAS.Domain

    Public Class HospitalBLL

        ''' <summary>
        ''' Gives one DTO per Hospital row, ordered by Hs_Code, so element 0 is the row with the
        ''' lowest code. A null Hs_Decimal makes Convert.ToInt32 throw InvalidCastException.
        ''' </summary>
        Public Function Retrieve(ByVal objCriteria As Criteria) As List(Of HospitalDto)
            Dim lstHospital As New List(Of HospitalDto)
            For Each drRow As DataRow In DataAccess.GetDataTable("Select Hs_Decimal From Hospital Order By Hs_Code").Rows
                lstHospital.Add(New HospitalDto With {.HospitalDecimal = Convert.ToInt32(drRow("Hs_Decimal"))})
            Next
            Return lstHospital
        End Function

    End Class

End Namespace
