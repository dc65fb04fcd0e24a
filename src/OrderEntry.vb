Imports MicroFour.StrataFrame
Imports MicroFour.StrataFrame.Data
Imports MicroFour.StrataFrame.Configuration
Imports MicroFour.StrataFrame.Messaging

''' <summary>
''' Order entry screen: staff pick a customer, build one order from its lines, then save or cancel
''' it. Orders is a child of Customers, and OrderItems is a child of Orders.
''' </summary>
Public Class OrderEntry

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click

        If Me.CustomerBrowseDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then

            'Refresh our controls.
            RefreshCustomerInfo()

            'Reset our data and set up a new order.
            Me.Orders.Clear()
            ' Items are cleared before the new order is added and before the list is requeried, so
            ' the list starts empty. RefreshOrderInfo needs the added row to show an ID instead of
            ' "...".
            Me.OrderItems.Clear()
            Me.Orders.Add()

            'Refresh our controls bound to our order object
            RefreshOrderInfo()
            ' The list is filled only on Requery, never on form load, so every change to
            ' OrderItems must be followed by one.
            Me.lvOrderDetail.Requery()

            'Enable the proper buttons.
            EnableUIButtons(True)

        End If

    End Sub

    Private Sub RefreshCustomerInfo()

        'Fill the detail window with values.
        Me.dwCustomerInfo.Items("CustomerID").Value = Me.Customers.cust_pk.ToString
        Me.dwCustomerInfo.Items("CustomerName").Value = Me.Customers.cust_FullName

        'The full address value contains carriage returns that need to be removed.
        Dim arrAddressStrings() As String = Me.Customers.cust_FullAddress.Split(New String() {ControlChars.CrLf}, System.StringSplitOptions.RemoveEmptyEntries)

        'Clear the address lines left from a previously selected customer.
        For x = 1 To 4
            Me.dwCustomerInfo.Items("Address" & x.ToString).Value = ""
        Next

        ' The detail window defines only Address1 to Address4, so the address must split into at
        ' most four lines.
        For x = 1 To arrAddressStrings.Length
            Me.dwCustomerInfo.Items("Address" & x.ToString).Value = arrAddressStrings(x - 1)
        Next

    End Sub

    Private Sub RefreshOrderInfo()

        'Check to see if we have an order currently.
        If Me.Orders.Count > 0 Then

            'Fill the detail window with values.
            Me.dwOrderInfo.Items("OrderID").Value = Me.Orders.or_pk.ToString
            Me.dwOrderInfo.Items("OrderDate").Value = Me.Orders.or_Created.ToShortDateString & " " & Me.Orders.or_Created.ToShortTimeString
            Me.dwOrderInfo.Items("OrderTotal").Value = CalculateOrderTotal.ToString("C")

        Else

            'Fill the detail window with values.
            Me.dwOrderInfo.Items("OrderID").Value = "..."
            Me.dwOrderInfo.Items("OrderDate").Value = "..."
            Me.dwOrderInfo.Items("OrderTotal").Value = "..."

        End If

    End Sub

    ''' <summary>
    ''' This moves the OrderItems and Products current rows. With no items it returns 0. For
    ''' example, 2 x 10.00 plus 1 x 5.50 gives 25.50.
    ''' </summary>
    Private Function CalculateOrderTotal() As Double

        Dim total As Double = 0

        'Loop through all the order items to calculate a subtotal.
        If Me.OrderItems.MoveFirst() Then
            Do
                'Move our foreign object to the correct pricing row
                Me.Products.SeekToPrimaryKey(Me.OrderItems.orit_prod_pk)
                total = total + (Me.OrderItems.orit_Quantity * Convert.ToDouble(Me.Products.prod_Price))
            Loop While Me.OrderItems.MoveNext()

        End If

        Return total

    End Function

#Region "Orderitem UI Enabling"


    ''' <summary>
    ''' New clears the current order, so it stays disabled while an order is open.
    ''' </summary>
    Private Sub EnableUIButtons(ByVal Editing As Boolean)
        Me.cmdNew.Enabled = Not Editing
        Me.cmdSave.Enabled = Editing
        Me.cmdCancel.Enabled = Editing
        Me.grpOrderItems.Enabled = Editing

    End Sub

    Private Sub EnableOrderItemButtons(ByVal ItemSelected As Boolean)

        'Set to the edit/delete buttons based on whether or not there is a selected
        'item in the order item list.
        Me.tsiDelete.Enabled = ItemSelected
        Me.tsiEdit.Enabled = ItemSelected

    End Sub

#End Region

#Region " Order Item List View "

    Private Sub lvOrderDetail_ListPopulating(ByVal e As MicroFour.StrataFrame.UI.ListPopulatingEventArgs) Handles lvOrderDetail.ListPopulating
        ' These fill the two arguments of CopyDataFrom, named in the designer settings. Every
        ' OrderItems row is copied, not just the current one.
        e.Parameters(0).Value = OrderItems
        e.Parameters(1).Value = MicroFour.StrataFrame.Business.BusinessCloneDataType.ClearAndFillFromCompleteTable
    End Sub

    ''' <summary>
    ''' RowTag holds orit_pk, the list's value member. Columns 2, 3, 5 and 6 are "N/A"
    ''' placeholders in the designer and are filled here by index.
    ''' </summary>
    Private Sub lvOrderDetail_RowPopulating(ByVal e As MicroFour.StrataFrame.UI.Windows.Forms.RowPopulatingEventArgs) Handles lvOrderDetail.RowPopulating

        'Seek to our correct product row.
        Me.Products.SeekToPrimaryKey(DirectCast(e.BusinessObject, OrderItemsBO).orit_prod_pk)

        'Set our new custom columns with values.
        e.Values.ItemByColumnIndex(2).DisplayValue = Me.Products.prod_Name
        e.Values.ItemByColumnIndex(3).DisplayValue = Me.Products.prod_Desc
        e.Values.ItemByColumnIndex(5).DisplayValue = Me.Products.prod_Price.ToString("C")

        'Calculate our subtotal.
        Dim prodsubtotal As Double = (DirectCast(e.BusinessObject, OrderItemsBO).orit_Quantity * Convert.ToDouble(Me.Products.prod_Price))

        e.Values.ItemByColumnIndex(6).DisplayValue = prodsubtotal.ToString("C")

    End Sub

    Private Sub lvOrderDetail_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvOrderDetail.SelectedIndexChanged

        Dim ItemSelected As Boolean = Me.lvOrderDetail.SelectedItems.Count > 0
        EnableOrderItemButtons(ItemSelected)

    End Sub

    Private Sub tsiAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiAdd.Click
        ' OrderItemEntry edits this form's OrderItems and Products through the designer
        ' translations, so on OK only the list and total need rebuilding.
        If Me.OrderItemChildForm.ShowDialog(True) = Windows.Forms.DialogResult.OK Then
            'Refresh our related view.
            Me.lvOrderDetail.Requery()
            RefreshOrderInfo()

        End If

    End Sub

    Private Sub tsiEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiEdit.Click
        Me.OrderItems.SeekToPrimaryKey(Me.lvOrderDetail.SelectedItems(0).Tag)
        If Me.OrderItemChildForm.ShowDialog(False) = Windows.Forms.DialogResult.OK Then
            'Refresh our related view.
            Me.lvOrderDetail.Requery()
            RefreshOrderInfo()

        End If

    End Sub

    ''' <summary>
    ''' MultiSelect is off, and Delete is enabled only when a row is selected, so item 0 exists.
    ''' </summary>
    Private Sub tsiDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiDelete.Click

        'Seek to the primary key value which is stored in the Tag property.
        If Me.OrderItems.SeekToPrimaryKey(Me.lvOrderDetail.SelectedItems(0).Tag) Then

            'If we succesfully seek to the right row, go ahead a delete the current row.
            If Me.OrderItems.DeleteCurrentRow > 0 Then

                'Refresh our related view.
                Me.lvOrderDetail.Requery()
                RefreshOrderInfo()

            End If

        End If


    End Sub

#End Region

#Region "Save & Cancel Button Clicks"

    'The order save/cancel buttons are slightly different than the more 
    'traditional save/cancel pattern. In this instance, the save button
    'will save aninvidual order, and the view will then be ready for
    'another new order to be saved to the system.
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        'Attempt to save the order.
        If Save() = SaveUndoResult.Success Then

            'Now refresh our order information to handle the transition to the default view.
            EnableUIButtons(False)
            ' Orders is not cleared, so the saved order's ID and total stay displayed.
            RefreshOrderInfo()
            Me.lvOrderDetail.Requery()

        Else
            MsgBox("There was an error saving the order.")
        End If


    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        'Verify that the user actually wants to cancel.
        If MessageForm.ShowMessage("Are you sure?", "Are you sure you want to cancel?", "", MessageFunction.YesNo, MessagingIcon.Question, CType(7, MessagingSounds), -1) = MessageFunctionType.Yes Then

            'Undo changes.
            If Undo() = SaveUndoResult.Success Then

                'Refresh all our UI elements to default view.
                EnableUIButtons(False)
                RefreshOrderInfo()
                Me.lvOrderDetail.Requery()

            Else
                MsgBox("There was an error cancelling the form.")
            End If
        Else
            Exit Sub
        End If

    End Sub

#End Region

End Class
