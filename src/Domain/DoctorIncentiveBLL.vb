Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' Each ModuleQueries entry holds twelve column expressions in the same order as GridColumns
    ''' and, at index twelve (GridColumns.Length), the From text that already ends in a Where
    ''' condition. Adding or moving a grid column means changing every module's array at that
    ''' position; otherwise the indexes shift and the From text is read as a column.
    ''' </summary>
    Public Class DoctorIncentiveBLL

        'The columns that the bill grid binds, beside Mtype (the module's key).
        Private Shared ReadOnly GridColumns() As String = {"Billslno", "Billdate", "Billno", "Billtype", "Smodule", "PAYMENTTYPE", "PT_NO", "SAC_ALIAS", "Ptname", "Amount", "Docname", "UserName"}

        'Each module's query: what it reads into the grid's columns, in their order, then its tables and their joins.
        Private Shared ReadOnly ModuleQueries As New Dictionary(Of String, String()) From {
            {"L", {"Billmast.Bm_Slno", "Billmast.Bmd_Date", "Billmast.Bm_No", "Billmast.Bm_Iptype", "'Lab'", "Billmast.Bm_Paytype", "Billmast.Pt_No", "Billmast.Sac_Alias", "Billmast.Ptc_Name", "Billmast.Bm_Amount", "Billmast.Docname", "Billmast.Username",
                   "Billmast Where Billmast.Bm_Module = 'L'"}},
            {"R", {"Billmast.Bm_Slno", "Billmast.Bmd_Date", "Billmast.Bm_No", "Billmast.Bm_Iptype", "'Radiology'", "Billmast.Bm_Paytype", "Billmast.Pt_No", "Billmast.Sac_Alias", "Billmast.Ptc_Name", "Billmast.Bm_Amount", "Billmast.Docname", "Billmast.Username",
                   "Billmast Where Billmast.Bm_Module = 'R'"}},
            {"LR", {"Refundbillmast.Rf_Slno", "Refundbillmast.Rfd_Date", "Refundbillmast.Rf_No", "Billmast.Bm_Iptype", "'Lab Refund'", "Billmast.Bm_Paytype", "Billmast.Pt_No", "Billmast.Sac_Alias", "Billmast.Ptc_Name", "Refundbillmast.Rf_Amount", "Billmast.Docname", "Refundbillmast.Username",
                    "Refundbillmast, Billmast Where Billmast.Bm_Slno = Refundbillmast.Bm_Slno"}},
            {"O", {"Receiptmast.Rp_Slno", "Receiptmast.Rpd_Date", "Receiptmast.Rp_No", "'O'", "'OP Billing'", "Receiptmast.Rp_Paytype", "Receiptmast.Pt_No", "Patient.Sac_Alias", "Patient.Ptc_Ptname", "Receiptmast.Rp_Amount", "Receiptmast.Docname", "Receiptmast.Username",
                   "Receiptmast, Patient Where Patient.Pt_No = Receiptmast.Pt_No"}},
            {"OR", {"Refundreceiptmast.Rf_Slno", "Refundreceiptmast.Rfd_Date", "Refundreceiptmast.Rf_No", "'O'", "'OP Refund'", "Receiptmast.Rp_Paytype", "Receiptmast.Pt_No", "Patient.Sac_Alias", "Patient.Ptc_Ptname", "Refundreceiptmast.Rf_Amount", "Receiptmast.Docname", "Refundreceiptmast.Username",
                    "Refundreceiptmast, Receiptmast, Patient Where Receiptmast.Rp_Slno = Refundreceiptmast.Rp_Slno And Patient.Pt_No = Receiptmast.Pt_No"}},
            {"S", {"Patservice.Sv_Slno", "Patservice.Svd_Date", "Patservice.Svc_No", "'I'", "'Service Entry'", "Patservice.Sv_Paytype", "Ipadmiss.Pt_No", "Patient.Sac_Alias", "Patient.Ptc_Ptname", "Patservice.Sv_Amount", "Ipadmiss.Docname", "Patservice.Username",
                   "Patservice, Ipadmiss, Patient Where Ipadmiss.Ip_No = Patservice.Ip_No And Patient.Pt_No = Ipadmiss.Pt_No"}}}

        'The bills of each module that the dictionary names, its criteria (each starting with And) appended to the module's query, by date and bill number.
        Public Function GetBillsForIncentiveEdit(ByVal ItemDictionary As Dictionary(Of String, String), ByVal strBillType As String) As DataTable
            ' Builds one Select per dictionary entry. Union All needs each Select to give the same
            ' thirteen columns in the same order, and the shared loop below produces them that
            ' way.
            Dim lstQueries As New List(Of String)
            For Each kvItem As KeyValuePair(Of String, String) In ItemDictionary
                ' A key other than L, R, LR, O, OR or S makes the dictionary indexer throw
                ' KeyNotFoundException before any SQL runs.
                Dim strQuery() As String = ModuleQueries(kvItem.Key)
                ' The module key goes in as a literal first column, so after the union each row
                ' still shows which module it came from.
                Dim lstColumns As New List(Of String) From {"'" & kvItem.Key & "' As ""Mtype"""}
                For intColumn As Integer = 0 To GridColumns.Length - 1
                    ' Only Billdate is wrapped in To_Char, so dates leave every branch as text
                    ' such as 10/03/2001. The double-quoted alias keeps its case in PostgreSQL, so
                    ' the DataTable columns carry exactly the GridColumns names, e.g. PAYMENTTYPE.
                    lstColumns.Add(IIf(GridColumns(intColumn) = "Billdate", "To_Char(" & strQuery(intColumn) & ", 'DD/MM/YYYY')", strQuery(intColumn)) & " As """ & GridColumns(intColumn) & """")
                Next
                ' The criteria text comes straight after the Where of the From text, which is why
                ' each entry must start with And; for L this gives From Billmast Where
                ' Billmast.Bm_Module = 'L' And followed by the criteria.
                lstQueries.Add("Select " & String.Join(", ", lstColumns) & " From " & strQuery(GridColumns.Length) & " " & kvItem.Value)
            Next
            ' The sort wraps the whole union, so one order covers every module. Billdate is text
            ' by now, so To_Date turns it back into a date: as text 10/04/2001 sorts before
            ' 11/03/2001, but as a date it comes after it. Rows on the same day then sort by
            ' Billno as text.
            Return DataAccess.GetDataTable("Select * From (" & String.Join(" Union All ", lstQueries) & ") Bills Order By To_Date(""Billdate"", 'DD/MM/YYYY'), ""Billno""")
        End Function

    End Class

End Namespace
