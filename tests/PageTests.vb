Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Xunit

'The page's jobs over HTTP, against the site that run.sh starts.
Public Class PageTests

    Private Const SiteUrl As String = "http://127.0.0.1:8080"
    Private Const PageUrl As String = SiteUrl & "/DoctorIncentive/BillwiseIncentiveEdit.aspx"
    ''' <summary>
    ''' One client keeps its cookies, so the session signed in by Open carries into every later Post
    ''' in the same test. xUnit makes a new instance for each test, which gives a new client and,
    ''' through the constructor, a fresh database.
    ''' </summary>
    Private ReadOnly objClient As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer})
    Private ReadOnly strToday As String = Date.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    ''' <summary>
    ''' Holds the last page received. Fields reads it, so each post carries the ViewState and other
    ''' hidden fields of the previous response, as a browser would.
    ''' </summary>
    Private strHtml As String

    Public Sub New()
        Db.Reset()
    End Sub

    'Signs in through the stand-in, which goes on to the page.
    Private Sub Open()
        ' HttpClient follows the sign-in's redirect, so this holds the result of the page's first
        ' GET.
        strHtml = objClient.GetStringAsync(SiteUrl & "/Login.aspx?user=anna").Result
    End Sub

    'The form's fields as the browser would post them: inputs but buttons, and the chosen bill type (the first, All, when none is marked).
    Private Function Fields() As Dictionary(Of String, String)
        Dim dicFields As New Dictionary(Of String, String)
        For Each objInput As Match In Regex.Matches(strHtml, "<input [^>]*>")
            If Not objInput.Value.Contains("type=""submit""") Then
                ' An input without a value gives an empty string, since a failed group's Value is
                ' empty. Values are HTML-decoded because the page encodes them inside attributes.
                dicFields(Regex.Match(objInput.Value, "name=""([^""]*)""").Groups(1).Value) = WebUtility.HtmlDecode(Regex.Match(objInput.Value, "value=""([^""]*)""").Groups(1).Value)
            End If
        Next
        Dim objSelected As Match = Regex.Match(strHtml, "<option selected=""selected"" value=""(\w+)""")
        dicFields("ddlBill") = If(objSelected.Success, objSelected.Groups(1).Value, "A")
        Return dicFields
    End Function

    'Posts the page back with these fields changed (name, value, name, value ...).
    Private Sub Post(ParamArray strChanges() As String)
        Dim dicFields As Dictionary(Of String, String) = Fields()
        ' Names and values are read in pairs, so an odd count throws IndexOutOfRangeException on
        ' the last name.
        For intField As Integer = 0 To strChanges.Length - 1 Step 2
            dicFields(strChanges(intField)) = strChanges(intField + 1)
        Next
        strHtml = objClient.PostAsync(PageUrl, New FormUrlEncodedContent(dicFields)).Result.Content.ReadAsStringAsync.Result
    End Sub

    Private Function Search(ParamArray strChanges() As String) As String()
        ' Posting BtnShow with its caption acts as a click on Search. The changes come after it,
        ' so they override fields, and any field left unchanged keeps its value from the previous
        ' response.
        Post({"BtnShow", "Search"}.Concat(strChanges).ToArray)
        Return BillNumbers()
    End Function

    Private Function BillNumbers() As String()
        ' Only six-digit cells count as bill numbers; ten-digit patient numbers do not match.
        Return Regex.Matches(strHtml, "<td align=""left"">(\d{6})</td>").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToArray
    End Function

    <Fact>
    Public Sub OpenPageSignedInOrSentToSignIn()
        ' A fresh client without cookies or redirect following sees CheckSession's redirect
        ' itself.
        Dim objResponse As HttpResponseMessage = New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False}).GetAsync(PageUrl).Result
        Assert.Equal("/Login.aspx", objResponse.Headers.Location.OriginalString)

        Db.Execute("Update Hospital Set Hs_Decimal = 0")
        Open()
        ' With Hs_Decimal set to 0, hidDecimal is expected to show 2, while below a setting of 3
        ' shows as 3.
        Assert.Equal({strToday, strToday, "A", "2"}, {Fields()("txtFrom"), Fields()("txtTo"), Fields()("ddlBill"), Fields()("hidDecimal")})
        Assert.Contains("<option value=""S"">Service Entry</option>", strHtml)
        Assert.Empty(BillNumbers())
        Db.Execute("Update Hospital Set Hs_Decimal = 3")
        Open()
        Assert.Equal("3", Fields()("hidDecimal"))
    End Sub

    <Fact>
    Public Sub SearchListsEveryTypeInTheDatesWithItsColumns()
        Db.AddBills(Date.Today)
        Db.AddBills(Date.Today.AddDays(-1), 11)
        Db.Execute("Update Hospital Set Hs_Decimal = 3")
        Open()
        ' Yesterday's bills 000011 to 000016 exist too, so getting only these six shows that the
        ' default dates cover today only.
        Assert.Equal({"000001", "000002", "000003", "000004", "000005", "000006"}, Search())
        Assert.Matches("<td align=""left"">000002</td><td align=""left"" style=""font-family:Arial;"">\s*IP\s*</td><td align=""left"">Radiology</td><td align=""left"">Credit</td><td align=""left"">0000000002</td>", strHtml)
        Assert.Contains(">Mr. JOHN SMITH<", strHtml)
        Assert.Contains(">Mrs. MARY JONES<", strHtml)
        ' 150.5 is expected with three decimals because Hs_Decimal was set to 3.
        Assert.Matches(">\s*150\.500\s*<", strHtml)
        Assert.Contains(">Dr. Menon<", strHtml)
        Assert.Contains(">cara<", strHtml)
        ' Type L gives only 000001, not the lab refund 000003.
        Assert.Equal({"000001"}, Search("ddlBill", "L"))
        Assert.Equal({"000002"}, Search("ddlBill", "R"))
        Assert.Equal({"000004"}, Search("ddlBill", "O"))
        Assert.Equal({"000006"}, Search("ddlBill", "S"))
        Dim strYesterday As String = Date.Today.AddDays(-1).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        ' ddlBill is set back to A because it still holds S from the previous search.
        Assert.Equal({"000011", "000012", "000013", "000014", "000015", "000016"}, Search("ddlBill", "A", "txtFrom", strYesterday, "txtTo", strYesterday))
    End Sub

    <Fact>
    Public Sub SearchNarrowsByBillNoPatientNoAndName()
        Db.AddBills(Date.Today)
        Open()
        Assert.Equal({"000005"}, Search("txtBillno", "5"))
        ' The bill number must be cleared explicitly, since posted fields keep their last values.
        ' Patient number 2 is expected to match every MARY JONES row, stored as 0000000002.
        Assert.Equal({"000002", "000004", "000005", "000006"}, Search("txtBillno", "", "txtPatientNo", "2"))
        Assert.Equal({"000001", "000003"}, Search("txtPatientNo", "", "txtPatientName", "john"))
        Assert.Equal({"000002", "000004", "000005", "000006"}, Search("txtPatientName", " mary"))
    End Sub

    <Fact>
    Public Sub SearchWarnsOfWrongDatesAndNoMatch()
        Open()
        Search("txtFrom", "")
        Assert.Contains("ShowError('Warning','Please select from date');", strHtml)
        Search("txtFrom", strToday, "txtTo", "")
        Assert.Contains("ShowError('Warning','Please select to date');", strHtml)
        Search("txtFrom", strToday, "txtTo", Date.Today.AddDays(-1).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture))
        Assert.Contains("ShowError('Warning','From date cannot be greater than to date.');", strHtml)
        ' This test adds no bills, so a valid today-to-today search is empty and shows the no-item
        ' message.
        Assert.Empty(Search("txtTo", strToday))
        Assert.Contains("$('#divNoItemFound').show();", strHtml)
    End Sub

    <Fact>
    Public Sub PagingShowsTheNextRows()
        Db.AddBills(Date.Today)
        Open()
        ' A hidHeight of 2 is expected to cut the grid to two rows per page.
        Assert.Equal({"000001", "000002"}, Search("hidHeight", "2"))
        ' These two fields mimic a click on the grid's pager link for page 2.
        Post("__EVENTTARGET", "grdBillSearch", "__EVENTARGUMENT", "Page$2")
        Assert.Equal({"000003", "000004"}, BillNumbers())
    End Sub

    <Fact>
    Public Sub ClearSetsTodayAndAllAndSearchesAgain()
        Db.AddBills(Date.Today)
        Open()
        ' Every filter is first moved away from its default, so Clear has to reset each one.
        Search("txtFrom", "01/01/2001", "txtTo", "02/01/2001", "txtBillno", "9", "txtPatientNo", "9", "txtPatientName", "x", "ddlBill", "R")
        Post("btnClear", "Clear")
        Assert.Equal({strToday, strToday, "", "", "", "A"}, {"txtFrom", "txtTo", "txtBillno", "txtPatientNo", "txtPatientName", "ddlBill"}.Select(Function(f) Fields()(f)))
        Assert.Equal({"000001", "000002", "000003", "000004", "000005", "000006"}, BillNumbers())
    End Sub

    <Fact>
    Public Sub HandlerExceptionIsWrittenToTheLog()
        ' The site's log is looked for in src/App_Data, reached by going four directories up from
        ' the test's base directory.
        Dim strLog As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "src", "App_Data", "ErrorLog.txt")
        File.Delete(strLog)
        Open()
        ' With Billmast renamed, the page's query fails. The Finally block restores the table for
        ' later tests, which never overlap because the assembly turns off parallel tests.
        Db.Execute("Alter Table Billmast Rename To Billmast_Away")
        Try
            Search()
        Finally
            Db.Execute("Alter Table Billmast_Away Rename To Billmast")
        End Try
        ' PostgreSQL folds the unquoted table name to lower case, so the error text names
        ' billmast.
        Assert.Matches("Method : GetData , Exception: .*billmast", File.ReadAllText(strLog))
    End Sub

End Class
