''' <summary>
''' Shows the selected customer's address and lists the order items for all of that customer's
''' orders whenever the browse dialog's row changes. The row-change handler fills the orders,
''' collects their keys and loads the matching items, then requeries the list. The list's populating
''' and row handlers supply those items and add product names.
''' </summary>
Public Class CustomersBrowseInfo


   Private Sub lstOrders_ListPopulating(ByVal e As MicroFour.StrataFrame.UI.ListPopulatingEventArgs) Handles lstOrders.ListPopulating
      ' The list is populated from the items already loaded into OrderItems, cloned deep with
      ' their datastore.
      e.Parameters(0).Value = Me.OrderItems
      e.Parameters(1).Value = MicroFour.StrataFrame.Business.BusinessCloneDataType.DeepCloneWithDatastore
   End Sub

   Private Sub CustomersBrowseInfo_RowChanged(ByVal e As MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialogRowChangedEventArgs) Handles Me.RowChanged
      Dim alOrders As New List(Of Integer)
      Dim boCustomers As CustomersBO = CType(e.BusinessObject, CustomersBO)

      'Fill in different tabs with data
      txtAddress1.Text = boCustomers.cust_Address1
      txtAddress2.Text = boCustomers.cust_Address2
      txtCity.Text = boCustomers.cust_City
      txtCountry.Text = boCustomers.cust_Country
      txtState.Text = boCustomers.cust_State
      txtZip.Text = boCustomers.cust_Postal

      'Filling in order items
      lstOrders.Items.Clear()

      Orders.FillByParentPrimaryKey(boCustomers.cust_pk)
      ' A customer with no orders skips the refill and requery, so the list stays empty.
      If Orders.MoveFirst = True Then
         Do
            alOrders.Add(Orders.or_pk)
         Loop While Orders.MoveNext = True
         ' Loads the items for every collected order key in one call.
         OrderItems.FillByParentPrimaryKey(alOrders.ToArray)
         lstOrders.Requery()
      End If

      'Clean up memory
      boCustomers = Nothing

   End Sub

   Private Sub lstOrders_RowPopulating(ByVal e As MicroFour.StrataFrame.UI.Windows.Forms.RowPopulatingEventArgs) Handles lstOrders.RowPopulating
      ' Column 1 shows the product name looked up from the item's product key.
      e.Values.ItemByColumnIndex(1).DisplayValue = Products.GetProductName(CType(e.BusinessObject, OrderItemsBO).orit_prod_pk)
      e.ImageIndex = 0
   End Sub
End Class
