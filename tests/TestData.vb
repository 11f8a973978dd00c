' Rows that a test inserts, each test under a store counter of its own.
Module TestData
    Private ReadOnly _run As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    Private _count As Integer

    Function NewStoreCounter() As String
        Return "T" & Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

    Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
        GetTable(sql, values)
    End Sub

    ' Inserts a purchase return of the store counter and returns its PR No., later ones sorting after;
    ' itemCode adds a line of that item.
    Function AddReturn(ByVal storeCounter As String, ByVal day As Date, Optional ByVal cancel As String = "N", Optional ByVal itemCode As String = Nothing) As String
        _count += 1
        Dim prNo As String = _run & _count.ToString("D4")
        Execute("INSERT INTO supplier VALUES ('S1', 'Medi Supplies') ON CONFLICT DO NOTHING")
        Execute("INSERT INTO app_user VALUES ('U1', 'admin') ON CONFLICT DO NOTHING")
        Execute("INSERT INTO purchase_return (pr_no, prd_date, prc_storecounter, suc_code, prc_type, prc_billno, prn_amount, prn_tax, usc_code, prc_cancel) " & _
            "VALUES (@p0, @p1, @p2, 'S1', 'R', 'B1', 100.5, 5.25, 'U1', @p3)", prNo, day, storeCounter, cancel)
        If itemCode IsNot Nothing Then
            Execute("INSERT INTO purchase_return_item SELECT prc_slno, @p1 FROM purchase_return WHERE pr_no = @p0", prNo, itemCode)
        End If
        Return prNo
    End Function
End Module
