''' <summary>
''' Tests for the date helper and the list queries, run against the database that the page also
''' reads. Each list test first inserts its own purchase returns with AddReturn under a fresh store
''' counter from NewStoreCounter. Only rows the test made can then match, so earlier runs or other
''' tests never change the expected counts. The settings and menu tests use no inserted rows and
''' check values that must already be present before sign-in.
''' </summary>
Public Class GenFunctionTests
    <Fact>
    Public Sub ConvertToDateTakesOnlyDdMMyyyy()
        Dim result As DateTime
        ' The text matches the format exactly, so parsing succeeds and fills result.
        Assert.True(New GenFunction().ConvertToDate("05/03/2026", result, "dd/MM/yyyy"))
        ' VB date literals are month/day/year, so this is 5 March 2026, which confirms that the
        ' first field is read as the day.
        Assert.Equal(#3/5/2026#, result)
        ' These fail for different reasons: the wrong order and separators, 31 February does not
        ' exist, one-digit fields with a two-digit year, and empty input.
        For Each text As String In {"2026-03-05", "31/02/2026", "5/3/26", ""}
            Assert.False(New GenFunction().ConvertToDate(text, result, "dd/MM/yyyy"), text)
        Next
    End Sub
End Class

Public Class PharmacyStoreBLLTests
    ''' <summary>
    ''' A fixed day, so the inserted rows and the searched range do not depend on the clock.
    ''' </summary>
    Private ReadOnly _day As Date = #3/10/2026#

    <Fact>
    Public Sub ListKeepsBothDateBoundsAndOnlyItsStoreCounter()
        Dim store As String = NewStoreCounter()
        Dim first As String = AddReturn(store, _day)
        Dim last As String = AddReturn(store, _day.AddDays(2), "Y")
        AddReturn(store, _day.AddDays(3))
        ' The same date range under another store counter, which must not be listed.
        AddReturn(NewStoreCounter(), _day.AddDays(1))
        Dim list As DataTable = New PharmacyStoreBLL().GetPurchaseReturnList(store, _day, _day.AddDays(2), "")
        ' Both bounds are inclusive: day and day+2 are listed, day+3 is not.
        Assert.Equal({first, last}, list.Rows.Cast(Of DataRow).Select(Function(row) CStr(row("PR_NO"))))
        ' 105.75 is AddReturn's amount 100.5 plus its tax 5.25.
        Assert.Equal(105.75D, CDec(list.Rows(0)("NETAMOUNT")))
        Assert.Equal(_day, CDate(list.Rows(0)("PRD_DATE")))
        Assert.Equal(last, list.Select("PRC_CANCEL='Y'").Single()("PR_NO"))
    End Sub

    <Fact>
    Public Sub ListWithItemCodeKeepsOnlyReturnsWithThatItem()
        Dim store As String = NewStoreCounter()
        Dim withItem As String = AddReturn(store, _day, itemCode:="ITM1")
        AddReturn(store, _day, itemCode:="ITM2")
        AddReturn(store, _day)
        Dim list As DataTable = New PharmacyStoreBLL().GetPurchaseReturnList(store, _day, _day, "ITM1")
        ' The return with ITM2 and the one with no item line are both left out.
        Assert.Equal(withItem, list.Rows.Cast(Of DataRow).Single()("PR_NO"))
    End Sub

    <Fact>
    Public Sub SettingsRowGivesTheDecimalPlaces()
        Dim settings As DataRow = New PharmacyStoreBLL().GetInventorySettingsForHospital().Rows(0)
        Assert.Equal(2, settings("HON_INVENTORYDECIMAL"))
        Assert.Equal(3, settings("HON_DECIMAL"))
    End Sub

    <Fact>
    Public Sub UserMenuDataIsEmptyBeforeSignIn()
        ' Passing Nothing for the signed-in user's values is expected to give no rows rather than
        ' an exception.
        Assert.Equal(0, New MenuBLL().GetUserMenuData(Nothing, Nothing, Nothing, "PS", "S", "").Rows.Count)
    End Sub
End Class
