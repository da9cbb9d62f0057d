Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports Xunit

Public Class DomainTests

    'Each module's query, with the page's own criteria for its date: its rows, with their module and columns, from both ends of the range only.
    <Theory>
    <InlineData("L", "Billmast.Bmd_Date", "000001", "O", "Lab", "JOHN SMITH", "150.50", "Dr. Rao", "anna")>
    <InlineData("R", "Billmast.Bmd_Date", "000002", "I", "Radiology", "MARY JONES", "900.00", "Dr. Iyer", "anna")>
    <InlineData("LR", "Refundbillmast.Rfd_Date", "000003", "O", "Lab Refund", "JOHN SMITH", "50.00", "Dr. Rao", "ben")>
    <InlineData("O", "Receiptmast.Rpd_Date", "000004", "O", "OP Billing", "MARY JONES", "300.00", "Dr. Rao", "ben")>
    <InlineData("OR", "Refundreceiptmast.Rfd_Date", "000005", "O", "OP Refund", "MARY JONES", "100.00", "Dr. Rao", "ben")>
    <InlineData("S", "Patservice.Svd_Date", "000006", "I", "Service Entry", "MARY JONES", "75.25", "Dr. Menon", "cara")>
    Public Sub EachModuleReturnsItsBillsInsideTheDates(strKey As String, strDateColumn As String, strBillNo As String, strBillType As String, strModule As String, strName As String, strAmount As String, strDoctor As String, strUser As String)
        ' Four days, 9 to 12 March, with numbering bases 1, 11, 21 and 31, so a bill number shows
        ' its day: the LR refund of 11 March is 000023.
        Db.Reset()
        For intDay As Integer = 0 To 3
            Db.AddBills(New Date(2001, 3, 9 + intDay), 1 + 10 * intDay)
        Next
        ' The criteria have the page's form, running from 00:00:00 on 10 March to 23:59:59 on 11
        ' March, so bills of 9 and 12 March must fall outside.
        Dim dtData As DataTable = New DoctorIncentiveBLL().GetBillsForIncentiveEdit(New Dictionary(Of String, String) From {
            {strKey, "And " & strDateColumn & " Between To_Date('10/03/2001 00:00:00','dd/MM/yyyy hh24:mi:ss') And To_Date('11/03/2001 23:59:59', 'dd/MM/yyyy hh24:mi:ss')  "}}, strKey)

        Assert.Equal({"10/03/2001", "11/03/2001"}, dtData.Rows.Cast(Of DataRow).Select(Function(r) r("Billdate").ToString))
        Dim drRow As DataRow = dtData.Rows(0)
        ' Row 0 is from 10 March, base 11, so the expected number is the module's day-one number
        ' plus 10; for example, 000003 becomes 000013. Amount is formatted to two decimals, so
        ' 150.5 compares as 150.50.
        Assert.Equal({strKey, (Val(strBillNo) + 10).ToString("000000"), strBillType, strModule, strName, strAmount, strDoctor, strUser},
                     {drRow("Mtype"), drRow("Billno"), drRow("Billtype"), drRow("Smodule"), drRow("Ptname"), CDec(drRow("Amount")).ToString("0.00"), drRow("Docname"), drRow("UserName")}.Select(Function(o) o.ToString))
        ' These columns are only checked to be filled, not for their values.
        Assert.False(IsDBNull(drRow("Billslno")) Or IsDBNull(drRow("PAYMENTTYPE")) Or IsDBNull(drRow("PT_NO")) Or IsDBNull(drRow("SAC_ALIAS")))
    End Sub

    <Fact>
    Public Sub SeveralModulesComeInOneTableByDateAndBillNumber()
        Db.Reset()
        Db.AddBills(New Date(2001, 3, 11), 1)
        Db.AddBills(New Date(2001, 3, 10), 11)
        Dim strDates As String = "Between Date '2001-03-10' And Date '2001-03-11' "
        Dim dtData As DataTable = New DoctorIncentiveBLL().GetBillsForIncentiveEdit(New Dictionary(Of String, String) From {
            {"S", "And Patservice.Svd_Date " & strDates}, {"L", "And Billmast.Bmd_Date " & strDates}}, "A")
        ' 11 March gets bills 000001 to 000006 and 10 March gets 000011 to 000016, with L taking
        ' the first number of each day and S the sixth. The date sort puts 10 March first,
        ' whatever order the dictionary names the modules in.
        Assert.Equal({"000011", "000016", "000001", "000006"}, dtData.Rows.Cast(Of DataRow).Select(Function(r) r("Billno").ToString))
    End Sub

    <Fact>
    Public Sub PatientNumberIsPaddedWhenAllDigits()
        Dim objPatientBLL As New PatientBLL
        ' Trimmed and padded to ten characters. OP42 contains letters, so it is only trimmed.
        Assert.Equal("0000000042", objPatientBLL.PatientNumberConvert(" 42 "))
        Assert.Equal("OP42", objPatientBLL.PatientNumberConvert("OP42 "))
    End Sub

    <Fact>
    Public Sub HospitalSettingsRowGivesTheDecimals()
        Db.Reset()
        Db.Execute("Update Hospital Set Hs_Decimal = 3")
        ' Reset leaves Hs_Decimal at 2, so reading 3 shows the value comes from the row just
        ' updated.
        Assert.Equal(3, New HospitalBLL().Retrieve(New Criteria)(0).HospitalDecimal)
    End Sub

End Class
