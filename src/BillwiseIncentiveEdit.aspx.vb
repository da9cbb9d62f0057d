Imports System
Imports System.Collections.Generic
Imports System.Web
Imports System.Web.Mail
Imports System.Web.UI
Imports System.IO
Imports System.Web.UI.WebControls.WebControl
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Cylaza.Sysatro.CAS.Core
Imports System.Globalization
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Math
Imports System.Web.Script.Serialization

Partial Class DoctorIncentive_BillwiseIncentiveEdit
    Inherits System.Web.UI.Page

    Dim _genFun As New GenFunction

    ''' <summary>
    ''' Page_Load first calls CheckSession on every request, then initialises the decimal setting,
    ''' the date boxes and an empty grid only on the first request, so postbacks keep what the user
    ''' entered.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            _genFun.CheckSession()
            If Not IsPostBack Then

                Dim hosDto As New HospitalDto
                Dim objHospitalBLL As New Cylaza.Sysatro.CAS.Domain.HospitalBLL
                Dim objCriteria As New Cylaza.Sysatro.CAS.Core.Criteria
                ' Takes the first hospital record from an unfiltered retrieve; an empty result
                ' throws here, and the Catch below only logs it, so the remaining initialisation
                ' is skipped.
                hosDto = objHospitalBLL.Retrieve(objCriteria)(0)

                ' A hospital decimal of 0 falls back to 2 places; any other value, for example 3,
                ' is stored as is in the hidden field.
                hidDecimal.Value = IIf(hosDto.HospitalDecimal = 0, 2, hosDto.HospitalDecimal)

                txtFrom.Text = _genFun.GetDateString(DateTime.Now, "dd/MM/yyyy")
                txtTo.Text = _genFun.GetDateString(DateTime.Now, "dd/MM/yyyy")
                ' Binding an empty DataTable makes the grid render with no rows until the first
                ' search.
                grdBillSearch.DataSource = New DataTable
                grdBillSearch.DataBind()
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' GetData validates the date range, then builds one SQL filter fragment per bill type and
    ''' stores it under that type's key. It passes the set of fragments, with the selected type, to
    ''' GetBillsForIncentiveEdit and binds the returned table. Each fragment starts with "And" and
    ''' filters on its own table's date, number and patient columns. BtnShow, paging and Clear all
    ''' call GetData, so every call re-runs the full query.
    ''' </summary>
    Sub GetData()
        ' This local instance shadows the page-level _genFun inside this method.
        Dim _genFun As New GenFunction
        Try
            Dim ItemDictionary As New Dictionary(Of String, String)
            Dim strCriteria As String = ""
            Dim objDoctorIncentiveBLL As New DoctorIncentiveBLL
            Dim dtData As New DataTable
            Dim frmDt, toDt As DateTime
            If txtFrom.Text = "" Then
                _genFun.RunScript(Me, "ShowError('Warning','Please select from date');", False)
                txtFrom.Focus()
                Exit Sub
            Else
                If _genFun.ConvertToDate(txtFrom.Text, frmDt, "dd/MM/yyyy") = False Then
                    frmDt = frmDt
                End If
            End If
            If txtTo.Text = "" Then
                _genFun.RunScript(Me, "ShowError('Warning','Please select to date');", False)
                txtTo.Focus()
                Exit Sub
            Else
                ' If the to-date cannot be parsed, it takes the from-date, which narrows the
                ' search to that single day.
                If _genFun.ConvertToDate(txtTo.Text, toDt, "dd/MM/yyyy") = False Then
                    toDt = frmDt
                End If
            End If
            ' Both dates are checked before any criteria are built, so an inverted range shows a
            ' warning and queries nothing.
            If frmDt > toDt Then
                _genFun.RunScript(Me, "ShowError('Warning','From date cannot be greater than to date.');", False)
                txtTo.Focus()
                Exit Sub
            End If

            Dim objpatBLL As PatientBLL
            If txtPatientNo.Value.Trim.Length > 0 Then
                objpatBLL = New PatientBLL
                ' The converted patient number is written back into the field, so every fragment
                ' below and the redisplayed page use the converted form.
                txtPatientNo.Value = objpatBLL.PatientNumberConvert(txtPatientNo.Value.Trim)
            End If
            ' "L" and "R" both filter Billmast. With "A", this block adds the same Billmast
            ' fragment under both keys, "R" and "L", and then empties the builder so the next
            ' block starts fresh.
            If ddlBill.SelectedValue = "L" Or ddlBill.SelectedValue = "A" Or ddlBill.SelectedValue = "R" Then
                If txtPatientNo.Value.Trim.Length > 0 Then
                    strCriteria = strCriteria & "And Billmast.Pt_No = '" & txtPatientNo.Value.Replace("'", "''") & "' "
                End If
                ' The range covers whole days: the from-date at 00:00:00 up to the to-date at
                ' 23:59:59. This is done with To_Date strings in dd/MM/yyyy, formatted with the
                ' invariant culture so server locale does not change the text.
                strCriteria = strCriteria & "And Billmast.Bmd_Date Between To_Date('" & _
                             frmDt.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & " 00:00:00','dd/MM/yyyy hh24:mi:ss') " & _
                             "And To_Date('" & toDt.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & " 23:59:59', 'dd/MM/yyyy hh24:mi:ss')  "
                If txtBillno.Value.Trim.Length > 0 And txtBillno.Value <> "0" Then
                    ' Bill numbers are left-padded to six digits, for example "123" becomes
                    ' "000123". Longer values are unchanged. The padded value is written back, and
                    ' padding it again on a later call (such as paging) gives the same result.
                    txtBillno.Value = txtBillno.Value.PadLeft(6, "0"c)
                    strCriteria = strCriteria & "And Billmast.Bm_No = '" & txtBillno.Value.Replace("'", "") & "' "
                End If
                If txtPatientName.Value.Trim.Length > 0 And txtPatientName.Value <> "" Then
                    strCriteria = strCriteria & "And Upper(Ptc_Name) Like '%" & txtPatientName.Value.Trim.ToUpper.Replace("'", "''") & "%' "
                End If
                ' A single selection stores its fragment under its own key. "A" stores the same
                ' fragment under both "R" and "L", so the dictionary never receives a duplicate
                ' key from this block.
                If ddlBill.SelectedValue = "A" Then
                    ItemDictionary.Add("R", strCriteria)
                    ItemDictionary.Add("L", strCriteria)
                    strCriteria = ""
                Else
                    ItemDictionary.Add(ddlBill.SelectedValue, strCriteria)
                End If
            End If
            ' The refund-bill block matches the patient number on Billmast but takes its date and
            ' number from Refundbillmast.
            If ddlBill.SelectedValue = "LR" Or ddlBill.SelectedValue = "A" Then
                If txtPatientNo.Value.Trim.Length > 0 Then
                    strCriteria = strCriteria & "And Billmast.Pt_No = '" & txtPatientNo.Value.Replace("'", "''") & "' "
                End If
                strCriteria = strCriteria & "And Refundbillmast.Rfd_Date Between To_Date('" & _
                             frmDt.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & " 00:00:00','dd/MM/yyyy hh24:mi:ss') " & _
                             "And To_Date('" & toDt.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & " 23:59:59', 'dd/MM/yyyy hh24:mi:ss')  "
                If txtBillno.Value.Trim.Length > 0 And txtBillno.Value <> "0" Then
                    txtBillno.Value = txtBillno.Value.PadLeft(6, "0"c)
                    strCriteria = strCriteria & "And Refundbillmast.Rf_No = '" & txtBillno.Value.Replace("'", "") & "' "
                End If
                If txtPatientName.Value.Trim.Length > 0 And txtPatientName.Value <> "" Then
                    strCriteria = strCriteria & "And Upper(Ptc_Name) Like '%" & txtPatientName.Value.Trim.ToUpper.Replace("'", "''") & "%' "
                End If
                ItemDictionary.Add("LR", strCriteria)
                ' The builder is emptied only under "A", because a single selection runs no
                ' further block that would reuse it.
                If ddlBill.SelectedValue = "A" Then
                    strCriteria = ""
                End If
            End If
            ' Receipt blocks match on Receiptmast and filter the name on Ptc_Ptname instead of
            ' Ptc_Name.
            If ddlBill.SelectedValue = "O" Or ddlBill.SelectedValue = "A" Then
                If txtPatientNo.Value.Trim.Length > 0 Then
                    strCriteria = strCriteria & "And Receiptmast.Pt_No = '" & txtPatientNo.Value.Replace("'", "''") & "' "
                End If
                strCriteria = strCriteria & "And Receiptmast.Rpd_Date Between To_Date('" & _
                             frmDt.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & " 00:00:00','dd/MM/yyyy hh24:mi:ss') " & _
                             "And To_Date('" & toDt.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & " 23:59:59', 'dd/MM/yyyy hh24:mi:ss')  "
                If txtBillno.Value.Trim.Length > 0 And txtBillno.Value <> "0" Then
                    txtBillno.Value = txtBillno.Value.PadLeft(6, "0"c)
                    strCriteria = strCriteria & "And Receiptmast.Rp_No = '" & txtBillno.Value.Replace("'", "") & "' "
                End If
                If txtPatientName.Value.Trim.Length > 0 And txtPatientName.Value <> "" Then
                    strCriteria = strCriteria & "And Upper(Ptc_Ptname) Like '%" & txtPatientName.Value.Trim.ToUpper.Replace("'", "''") & "%' "
                End If
                ItemDictionary.Add("O", strCriteria)
                If ddlBill.SelectedValue = "A" Then
                    strCriteria = ""
                End If
            End If
            ' The refund-receipt block takes its patient number from Receiptmast and its date and
            ' number from Refundreceiptmast.
            If ddlBill.SelectedValue = "OR" Or ddlBill.SelectedValue = "A" Then
                If txtPatientNo.Value.Trim.Length > 0 Then
                    strCriteria = strCriteria & "And Receiptmast.Pt_No = '" & txtPatientNo.Value.Replace("'", "''") & "' "
                End If
                strCriteria = strCriteria & "And Refundreceiptmast.Rfd_Date Between To_Date('" & _
                             frmDt.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & " 00:00:00','dd/MM/yyyy hh24:mi:ss') " & _
                             "And To_Date('" & toDt.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & " 23:59:59', 'dd/MM/yyyy hh24:mi:ss')  "
                If txtBillno.Value.Trim.Length > 0 And txtBillno.Value <> "0" Then
                    txtBillno.Value = txtBillno.Value.PadLeft(6, "0"c)
                    strCriteria = strCriteria & "And Refundreceiptmast.Rf_No = '" & txtBillno.Value.Replace("'", "") & "' "
                End If
                If txtPatientName.Value.Trim.Length > 0 And txtPatientName.Value <> "" Then
                    strCriteria = strCriteria & "And Upper(Ptc_Ptname) Like '%" & txtPatientName.Value.Trim.ToUpper.Replace("'", "''") & "%' "
                End If
                ItemDictionary.Add("OR", strCriteria)
                If ddlBill.SelectedValue = "A" Then
                    strCriteria = ""
                End If
            End If
            ' The service block filters the patient on Ipadmiss, the date and number on
            ' Patservice, and the name on Patient.Ptc_Ptname.
            If ddlBill.SelectedValue = "S" Or ddlBill.SelectedValue = "A" Then
                If txtPatientNo.Value.Trim.Length > 0 Then
                    strCriteria = strCriteria & "And Ipadmiss.Pt_No = '" & txtPatientNo.Value.Replace("'", "''") & "' "
                End If
                strCriteria = strCriteria & "And Patservice.Svd_Date Between To_Date('" & _
                             frmDt.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & " 00:00:00','dd/MM/yyyy hh24:mi:ss') " & _
                             "And To_Date('" & toDt.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) & " 23:59:59', 'dd/MM/yyyy hh24:mi:ss')  "
                If txtBillno.Value.Trim.Length > 0 And txtBillno.Value <> "0" Then
                    txtBillno.Value = txtBillno.Value.PadLeft(6, "0"c)
                    strCriteria = strCriteria & "And Patservice.Svc_No = '" & txtBillno.Value.Replace("'", "") & "' "
                End If
                If txtPatientName.Value.Trim.Length > 0 And txtPatientName.Value <> "" Then
                    strCriteria = strCriteria & "And Upper(Patient.Ptc_Ptname) Like '%" & txtPatientName.Value.Trim.ToUpper.Replace("'", "''") & "%' "
                End If
                ItemDictionary.Add("S", strCriteria)
                If ddlBill.SelectedValue = "A" Then
                    strCriteria = ""
                End If
            End If

            ' Under "A" the dictionary holds six entries (R, L, LR, O, OR, S), each with its own
            ' filter; otherwise it holds one entry for the selected type.
            dtData = objDoctorIncentiveBLL.GetBillsForIncentiveEdit(ItemDictionary, ddlBill.SelectedValue)

            If dtData.Rows.Count > 0 Then
                ' The hidden height value sets the page size only when it parses above 1. Val
                ' returns 0 for non-numeric text, so the grid's existing page size is kept. A
                ' value such as "12.6" is rounded by CInt to 13.
                If Val(hidHeight.Value) > 1 Then
                    grdBillSearch.PageSize = CInt(Val(hidHeight.Value))
                End If
                ' The grid is bound to Nothing first and then to the new table, so it is cleared
                ' before the new rows are bound.
                grdBillSearch.DataSource = Nothing
                grdBillSearch.DataBind()
                grdBillSearch.DataSource = dtData
                grdBillSearch.DataBind()
                txtBillno.Focus()
            Else
                ' An empty result is still bound, so old rows disappear, and the client-side "no
                ' item found" panel is shown.
                grdBillSearch.DataSource = dtData
                grdBillSearch.DataBind()
                _genFun.RunScript(Me, "$('#divNoItemFound').show();", False)
                txtBillno.Focus()
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' The script key is the current time to the second. ScriptManager emits only one block per
    ''' type and key, so two calls within the same second produce only the first script.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String)
        ScriptManager.RegisterClientScriptBlock(Me.Page, Me.GetType, DateTime.Now.ToString("yyyyMMddHHmmss"), Script, True)
    End Sub

    Protected Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        GetData()
    End Sub

    ''' <summary>
    ''' The new page index is set before GetData runs, so the rebind, which queries again with the
    ''' current filters, shows the requested page.
    ''' </summary>
    Protected Sub grdBillSearch_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles grdBillSearch.PageIndexChanging
        Try
            grdBillSearch.PageIndex = e.NewPageIndex
            GetData()
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Clear resets the dates to today, empties the text filters and selects "A". It then runs the
    ''' search at once, so the grid shows today's records of every type.
    ''' </summary>
    Protected Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        Try
            txtFrom.Text = DateTime.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            txtTo.Text = DateTime.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            txtBillno.Value = ""
            txtPatientNo.Value = ""
            txtPatientName.Value = ""
            ddlBill.SelectedValue = "A"
            GetData()
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
End Class
