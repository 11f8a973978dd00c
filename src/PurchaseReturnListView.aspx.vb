' Lists purchase returns for the store counter held in session, limited to a date range and an
' optional item code taken from a hidden field. On first load it copies the hospital's inventory
' and quantity decimal settings into hidden fields, saves the user's menu rights in view state,
' sets both dates to today and fills the list. Every postback refills the list in Page_Load, so a
' Show click fills it a second time. FillRepeater parses the dates, fetches the rows, can narrow
' them to cancelled returns, binds the repeater and sets the cancelled and total counters. Any
' failure is logged and shown to the user as one generic error.
Imports System.Text
Imports System.Web

Public Class PharmacyStore_PurchaseReturnListView
    Inherits System.Web.UI.Page
    Dim _genFun As New GenFunction
    Private _storeBLL As New Cylaza.Mediware.CAS.Domain.PharmacyStoreBLL()

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Page.IsPostBack() Then
            Dim dt As DataTable = New Cylaza.Mediware.CAS.Domain.PharmacyStoreBLL().GetInventorySettingsForHospital()
            ' Only the first settings row is read, so an empty settings table throws here.
            hdnInveDecimal.Value = dt.Rows(0)("HON_INVENTORYDECIMAL")
            hdnqtydecimal.Value = dt.Rows(0)("HON_DECIMAL")

            LoadRights()

            txtToDate.Value = (System.DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
            txtFrmDate.Value = (System.DateTime.Now.AddMonths(0).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
            FillRepeater()
        Else
            FillRepeater()
        End If
    End Sub

    Protected Sub btnShow_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnShow.ServerClick
        FillRepeater()
    End Sub

    Protected Sub rptGRNList_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptGRNList.ItemCommand

    End Sub

    Private Sub FillRepeater()
        Try
            Dim dtGRNr As New DataTable
            Dim fromCal As New DateTime
            ' An unparsable date raises an exception that the Catch below logs and reports as a
            ' load failure.
            If Not _genFun.ConvertToDate(txtFrmDate.Value.Trim(), fromCal, "dd/MM/yyyy") Then
                Throw New Exception("Invalid From Date")
            End If
            Dim toDtCal As New DateTime
            If Not _genFun.ConvertToDate(txtToDate.Value.Trim(), toDtCal, "dd/MM/yyyy") Then
                Throw New Exception("Invalid To Date")
            End If
            ' Equal dates pass; a from date of 05/03/2024 with a to date of 04/03/2024 shows the
            ' warning, clears the list and exits before the counters are updated.
            If toDtCal < fromCal Then

                _genFun.RunScript(Me, "ShowError('Warning','From date cannot be greater than to date')", True)
                txtFrmDate.Focus()
                rptGRNList.DataSource = New DataTable
                rptGRNList.DataBind()
                Exit Sub
            End If
            dtGRNr = _storeBLL.GetPurchaseReturnList(Session("StoreCounter"), fromCal, toDtCal, hdnItemcode.Value.Trim)
            Dim strfilter As New StringBuilder
            ' Only the Cancelled choice adds a row filter; any other choice binds the full result.
            If radCancelled.Checked = True Then
                strfilter.Append(" PRC_CANCEL='Y'")
                _genFun.RunScript(Me, "$('.Canceled').addClass('SummaryActive');", True)
            Else
                _genFun.RunScript(Me, "$('.Total').addClass('SummaryActive');", True)
            End If


            If dtGRNr.Rows.Count > 0 Then
                ' Both filtered branches bind the same rows, but only this one also makes divRpt
                ' visible.
                If strfilter.ToString.Trim.Length > 0 And radTotal.Checked = True Then
                    rptGRNList.DataSource = dtGRNr.Select(strfilter.ToString.Trim())
                    rptGRNList.DataBind()
                    _genFun.RunScript(Me, "DecimalPlaceRounding();", False)
                    divRpt.Visible = True
                ElseIf strfilter.ToString.Trim.Length > 0 Then
                    rptGRNList.DataSource = dtGRNr.Select(strfilter.ToString.Trim())
                    rptGRNList.DataBind()
                    _genFun.RunScript(Me, "DecimalPlaceRounding();", False)
                Else
                    rptGRNList.DataSource = dtGRNr
                    rptGRNList.DataBind()
                    _genFun.RunScript(Me, "DecimalPlaceRounding();", False)
                End If

            Else
                ' With no rows, an empty table is bound and the rounding script is not queued.
                rptGRNList.DataSource = dtGRNr
                rptGRNList.DataBind()
            End If

            ' Both counters come from the unfiltered result, so 10 returns with 3 cancelled show 3
            ' and 10 whichever choice is made.
            divCancelled.InnerText = dtGRNr.Select("PRC_CANCEL='Y'").Count()
            divtotReq.InnerText = dtGRNr.Rows.Count()
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & _
               " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")

            _genFun.RunScript(Me, "ShowError('Error','Failed to load List ');", True)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' DBNull gives an empty string. Length is measured on the trimmed text, but the first 16
    ''' characters are cut from the untrimmed text, so leading spaces use up part of the limit.
    ''' </summary>
    Protected Function TrimString(ByVal Val As Object) As String
        If IsDBNull(Val) Then
            Return ""
        ElseIf Val.ToString.Trim.Length > 16 Then
            Return (Val.ToString.Substring(0, 16))
        Else
            Return (Val)
        End If
    End Function

    Private Sub LoadRights()
        Dim menuBLL As New Cylaza.Mediware.CAS.Domain.MenuBLL()
        Dim dtRights As New DataTable
        ' The rights table is stored under the "Rights" view state key so that it survives
        ' postbacks.
        dtRights = menuBLL.GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "PS", "S", "")
        ViewState("Rights") = dtRights
    End Sub
End Class
