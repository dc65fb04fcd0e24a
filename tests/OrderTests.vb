''' <summary>
''' Tests the order entry form end to end. Customers and products are first created and saved
''' through their business objects, so the form finds real data. Item entry is scripted by actions
''' queued before the toolbar click that opens the dialog. Lines are read back from the detail list,
''' and totals from the info panel. Saved rows and the browse's purchase history confirm what Save
''' wrote, and the cancel path writes nothing.
''' </summary>
Public Class OrderTests

    ''' <summary>
    ''' Connects first, because the object is used before any form opens. The fields set here are
    ''' the ones the order form's customer panel shows.
    ''' </summary>
    Private Shared Function NewCustomer(ByVal last As String) As Integer
        TestSupport.Connect()
        Dim bo As New CustomersBO()
        bo.Add()
        bo.cust_FirstName = "Olga"
        bo.cust_LastName = last
        bo.cust_Address1 = "1 Main St"
        bo.cust_City = "Riga"
        bo.cust_Country = "Latvia"
        Assert.Equal(MicroFour.StrataFrame.Data.SaveUndoResult.Success, bo.Save())
        Return bo.cust_pk
    End Function

    ''' <summary>
    ''' The SKU equals the name, and the description "About " &amp; name shows up in the order
    ''' lines. The product is marked active; the Save result is not checked.
    ''' </summary>
    Private Shared Sub NewProduct(ByVal name As String, ByVal price As Decimal)
        Dim bo As New ProductsBO()
        bo.Add()
        bo.prod_Name = name
        bo.prod_SKU = name
        bo.prod_Desc = "About " & name
        bo.prod_Price = price
        bo.prod_IsActive = True
        bo.Save()
    End Sub

    ''' <summary>Types each SKU (separated by spaces) into the item entry that opens next (leaving the box finds it), sets the quantity and clicks OK.</summary>
    Private Shared Sub InItemEntry(ByVal sku As String, ByVal quantity As Integer, Optional ByVal seen As List(Of String) = Nothing)
        ' Each SKU is typed, then focus moves forward out of the box so its leave lookup runs.
        ' With several SKUs, the last one decides whether OK is enabled.
        WhenShown("OrderItemEntry", Sub(f)
                                        Dim ok As Button = Find(Of Button)(f, "cmdOK")
                                        If sku IsNot Nothing Then
                                            Dim box As Control = Find(Of Control)(f, "txtSku")
                                            For Each typed As String In sku.Split(" "c)
                                                box.Focus()
                                                box.Text = typed
                                                ok.Parent.Parent.SelectNextControl(box, True, True, True, True)
                                            Next
                                        End If
                                        Find(Of NumericUpDown)(f, "nudQuantity").Value = quantity
                                        ' Records OK's state, Label7's text and the subtotal, e.g.
                                        ' "True " & tea & " " & 20D.ToString("C") for two at 10.
                                        If seen IsNot Nothing Then seen.Add(ok.Enabled & " " & Find(Of Control)(f, "Label7").Text & " " & Find(Of Control)(f, "lblSubtotal").Text)
                                        ' With OK disabled, Cancel closes the modal dialog
                                        ' instead.
                                        If ok.Enabled Then ok.PerformClick() Else Find(Of Button)(f, "cmdCancel").PerformClick()
                                    End Sub)
    End Sub

    ''' <summary>
    ''' The first two subitems are skipped, leaving SKU|description|quantity|price|subtotal.
    ''' </summary>
    Private Shared Function Lines(ByVal form As OrderEntry) As String()
        Return form.lvOrderDetail.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(2).Select(Function(s) s.Text))).ToArray()
    End Function

    ''' <summary>
    ''' An order of two products, one of them twice, shows each line's own product, price and
    ''' subtotal and the total; a line is edited and one deleted; Save writes the order, which the
    ''' customer browse then lists in the purchase history.
    ''' </summary>
    <Fact>
    Public Sub TakeEditAndSaveAnOrder()
        Dim last As String = Unique("Ord")
        Dim pk As Integer = NewCustomer(last)
        Dim tea As String = Unique("Tea"), cup As String = Unique("Cup")
        NewProduct(tea, 10D)
        NewProduct(cup, 2.5D)
        Using main As New CRMMain()
            main.Show()
            Dim form As OrderEntry = OpenFromMain(Of OrderEntry)(main, "cmdOrders")
            ' New asks for a customer through the browse, so the search is queued first.
            Browse(New String() {last}, last)
            form.cmdNew.PerformClick()
            Assert.Equal(pk.ToString(), form.dwCustomerInfo.Items("CustomerID").Value)
            Assert.Equal("Olga " & last, form.dwCustomerInfo.Items("CustomerName").Value)
            ' The country appears in Address3.
            Assert.Equal("Latvia", form.dwCustomerInfo.Items("Address3").Value)
            Assert.True(form.grpOrderItems.Enabled)

            Dim seen As New List(Of String)()
            InItemEntry(tea, 2, seen)
            form.tsiAdd.PerformClick()
            ' Inside item entry a nested browse picks the cup. Its search is queued before
            ' cmdBrowse opens it, and the quantity stays at 1.
            WhenShown("OrderItemEntry", Sub(f)
                                            Browse(New String() {cup}, cup)
                                            Find(Of Button)(f, "cmdBrowse").PerformClick()
                                            Find(Of Button)(f, "cmdOK").PerformClick()
                                        End Sub)
            form.tsiAdd.PerformClick()
            form.lvOrderDetail.Items(0).Selected = True
            InItemEntry(tea, 1)
            form.tsiAdd.PerformClick()
            ' After Add no line stays selected, so Edit and Delete are disabled.
            Assert.False(form.tsiEdit.Enabled OrElse form.tsiDelete.Enabled)
            Assert.Equal("True " & tea & " " & 20D.ToString("C"), seen.Single())
            Assert.Equal(New String() {
                tea & "|About " & tea & "|2|" & 10D.ToString("C") & "|" & 20D.ToString("C"),
                cup & "|About " & cup & "|1|" & 2.5D.ToString("C") & "|" & 2.5D.ToString("C"),
                tea & "|About " & tea & "|1|" & 10D.ToString("C") & "|" & 10D.ToString("C")}, Lines(form))
            ' 2 × 10 + 1 × 2.5 + 1 × 10 = 32.5.
            Assert.Equal(32.5D.ToString("C"), form.dwOrderInfo.Items("OrderTotal").Value)

            form.lvOrderDetail.Items(0).Selected = True
            ' Nothing keeps the SKU; only the quantity changes, to 3.
            InItemEntry(Nothing, 3)
            form.tsiEdit.PerformClick()
            Assert.False(form.tsiEdit.Enabled OrElse form.tsiDelete.Enabled)
            form.lvOrderDetail.Items(1).Selected = True
            form.tsiDelete.PerformClick()
            Assert.False(form.tsiEdit.Enabled OrElse form.tsiDelete.Enabled)
            Assert.Equal(New String() {tea & "|About " & tea & "|3|" & 10D.ToString("C") & "|" & 30D.ToString("C"), tea & "|About " & tea & "|1|" & 10D.ToString("C") & "|" & 10D.ToString("C")}, Lines(form))
            ' After the edit and the delete: 3 × 10 + 1 × 10 = 40.
            Assert.Equal(40D.ToString("C"), form.dwOrderInfo.Items("OrderTotal").Value)

            form.cmdSave.PerformClick()
            Dim orderId As Integer = CInt(form.dwOrderInfo.Items("OrderID").Value)
            Assert.Equal(pk, CInt(Scalar("SELECT or_cust_pk FROM Orders WHERE or_pk = @0", orderId)))
            ' The saved quantities are 3 + 1 = 4.
            Assert.Equal(4L, Convert.ToInt64(Scalar("SELECT SUM(orit_Quantity) FROM OrderItems WHERE orit_or_pk = @0", orderId)))
            Assert.True(form.cmdNew.Enabled)

            Dim history As New List(Of String)
            ' The browse lists the found customer's purchases as "SKU xQuantity"; Cancel closes it
            ' without loading anyone.
            WhenShown("BrowseDialog", Sub(f)
                                          Find(Of Control)(f, "Search0").Text = last
                                          Find(Of Button)(f, "cmdSearch").PerformClick()
                                          history.AddRange(Find(Of ListView)(f, "lstOrders").Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text & " x" & i.SubItems(2).Text))
                                          Find(Of Button)(f, "cmdCancel").PerformClick()
                                      End Sub)
            form.cmdNew.PerformClick()
            Assert.Equal(New String() {tea & " x3", tea & " x1"}, history.ToArray())
        End Using
    End Sub

    ''' <summary>An unknown SKU typed after a known one is refused with a message and disables OK; Cancel with Yes undoes the order and saves nothing.</summary>
    <Fact>
    Public Sub UnknownSkuAndCancelledOrder()
        Dim last As String = Unique("Can")
        Dim pk As Integer = NewCustomer(last)
        Dim pen As String = Unique("Pen")
        NewProduct(pen, 1D)
        Using main As New CRMMain()
            main.Show()
            Dim form As OrderEntry = OpenFromMain(Of OrderEntry)(main, "cmdOrders")
            Browse(New String() {last}, last)
            form.cmdNew.PerformClick()
            Dim messages As New List(Of String)()
            Dim seen As New List(Of String)()
            Answer("OK", messages)
            ' The known pen is found first, then the unknown SKU brings the message and disables
            ' OK, so the helper cancels.
            InItemEntry(pen & " NO-SUCH-SKU", 1, seen)
            form.tsiAdd.PerformClick()
            Assert.Contains("The given SKU is not valid.", messages.Single())
            Assert.StartsWith("False", seen.Single())
            Assert.Empty(Lines(form))
            InItemEntry(pen, 5)
            form.tsiAdd.PerformClick()
            Answer("No")
            ' No keeps the order and its one line.
            form.cmdCancel.PerformClick()
            Assert.Single(Lines(form))
            Answer("Yes")
            form.cmdCancel.PerformClick()
            ' Yes undoes the order; the ID shows "..." again and nothing was saved.
            Assert.Equal("...", form.dwOrderInfo.Items("OrderID").Value)
            Assert.Empty(Lines(form))
            Assert.Equal(0L, Convert.ToInt64(Scalar("SELECT COUNT(*) FROM Orders WHERE or_cust_pk = @0", pk)))
        End Using
    End Sub

End Class
