Namespace Cylaza.Mediware.CAS.Domain
    Public Class PharmacyStoreBLL

        Public Function GetInventorySettingsForHospital() As DataTable
            Return GetTable("SELECT hon_inventorydecimal, hon_decimal FROM hospital_settings")
        End Function

        ' The returns of the store counter dated fromDate to toDate, both days included; with an item
        ' code, only those that have a line of that item.
        Public Function GetPurchaseReturnList(ByVal storeCounter As String, ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal itemCode As String) As DataTable
            Return GetTable("SELECT r.pr_no, r.prc_slno, r.prd_date, s.suc_name, r.prc_type, r.prc_billno, r.prn_amount, r.prn_tax, " & _
                "r.prn_amount + r.prn_tax AS netamount, u.usc_name, r.prc_cancel " & _
                "FROM purchase_return r LEFT JOIN supplier s ON s.suc_code = r.suc_code LEFT JOIN app_user u ON u.usc_code = r.usc_code " & _
                "WHERE r.prc_storecounter = @p0 AND r.prd_date BETWEEN @p1::date AND @p2::date " & _
                "AND (@p3 = '' OR EXISTS (SELECT 1 FROM purchase_return_item i WHERE i.prc_slno = r.prc_slno AND i.itc_code = @p3)) " & _
                "ORDER BY r.prd_date, r.pr_no", storeCounter, fromDate, toDate, itemCode)
        End Function
    End Class
End Namespace
