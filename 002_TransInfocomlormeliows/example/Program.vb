' Example of the TransInfo library: lists the items of a RegID on the item web service with
' GetItemList, adds one item with UpdateItem, and lists them again.
' Usage: ListItems.exe REGID TITLE
Module Program
    Sub Main(ByVal args() As String)
        Dim service As New TransInfo.com.lormelio.ws.Service
        PrintItems(service.GetItemList(args(0), False))

        Dim items As New DataSetItemList.ItemListDataTable
        items.AddItemListRow(Guid.NewGuid.ToString, args(1), "", "", "", "Normal", Now, Now.AddHours(2), args(0), "false", False, Now)
        Console.WriteLine("UpdateItem: " & service.UpdateItem(items))
        PrintItems(service.GetItemList(args(0), False))
    End Sub

    Private Sub PrintItems(ByVal items As DataSetItemList.ItemListDataTable)
        Console.WriteLine(items.Count & " item(s):")
        For Each item As DataSetItemList.ItemListRow In items
            Console.WriteLine("  " & item.ItemID & "  " & item.Title)
        Next
    End Sub
End Module
