Imports MicroFour.StrataFrame.Business
Imports MicroFour.StrataFrame.Data
Imports MicroFour.StrataFrame.Tools

''' <summary>The business objects of src/ read and write the test database.</summary>
Public Class BusinessObjectTests

    ''' <summary>Runs an INSERT on the test database and returns the new row's key.</summary>
    Private Shared Function Insert(ByVal sql As String, ByVal ParamArray args As Object()) As Integer
        ' The generated key is read in the same command as a second statement, so the arguments
        ' bind to the INSERT alone; the result must fit in an Integer.
        Return Convert.ToInt32(Scalar(sql & "; SELECT LAST_INSERT_ID()", args))
    End Function

    ''' <summary>
    ''' Later lookups by this last name count on Unique's value not being shared with rows from
    ''' other runs or tests.
    ''' </summary>
    Private Shared Function NewCustomer(ByVal prefix As String) As Integer
        Return Insert("INSERT INTO Customers (cust_LastName) VALUES (@0)", Unique(prefix))
    End Function

    ''' <summary>
    ''' ToArray runs the lazy Select once, here. Without it, each enumeration of the result would
    ''' insert the orders again. With n = 0 nothing is inserted and the array is empty. Keys come
    ''' back in insertion order.
    ''' </summary>
    Private Shared Function NewOrders(ByVal cust As Integer, ByVal n As Integer) As Integer()
        Return Enumerable.Range(0, n).Select(Function(i) Insert("INSERT INTO Orders (or_cust_pk) VALUES (@0)", cust)).ToArray()
    End Function

    Private Shared Function Rows(ByVal sql As String, ByVal ParamArray args As Object()) As Long
        Return Convert.ToInt64(Scalar("SELECT COUNT(*) FROM " & sql, args))
    End Function

    ''' <summary>
    ''' Reads every row of the table, in table order. Reading a field of a DataRow marked Deleted
    ''' throws, so use this only when no row is marked; CInt also throws on DBNull.
    ''' </summary>
    Private Shared Function Column(ByVal bo As BusinessLayer, ByVal field As String) As Integer()
        Return bo.CurrentDataTable.Rows.Cast(Of DataRow).Select(Function(r) CInt(r(field))).ToArray()
    End Function

    ''' <summary>
    ''' RowState stays readable on deleted rows, so this can compare whole tables, marked rows
    ''' included.
    ''' </summary>
    Private Shared Function States(ByVal bo As BusinessLayer) As DataRowState()
        Return bo.CurrentDataTable.Rows.Cast(Of DataRow).Select(Function(r) r.RowState).ToArray()
    End Function

    ''' <summary>Fills by primary key, by one parent key and by an array of parent keys; src's own product queries.</summary>
    <Fact>
    Public Sub FillsByKeysParentKeysAndTheProgramsQueries()
        ' A second customer lets the parent-key fills show that they leave out rows belonging to
        ' another parent.
        Dim c As Integer = NewCustomer("Fill"), other As Integer = NewCustomer("Fill")
        ' o(0) and o(1) belong to c; o3 is the single order of the other customer.
        Dim o As Integer() = NewOrders(c, 2), o3 As Integer = NewOrders(other, 1)(0)
        ' o(0) gets two items, o(1) one and o3 one. The array fill below must return the first
        ' three, keep the duplicate and leave out o3's item.
        For Each key As Integer In New Integer() {o(0), o(0), o(1), o3}
            Insert("INSERT INTO OrderItems (orit_or_pk, orit_prod_pk) VALUES (@0, 0)", key)
        Next
        Using customers As New CustomersBO(), orders As New OrdersBO(), items As New OrderItemsBO()
            customers.FillByPrimaryKey(other)
            Assert.Equal(New Integer() {other}, Column(customers, "cust_pk"))
            orders.FillByParentPrimaryKey(c)
            ' The comparison is ordered, so the fill must return the orders in the order they were
            ' inserted.
            Assert.Equal(o, Column(orders, "or_pk"))
            ' An Integer array of parent keys fills the items of every order in it.
            items.FillByParentPrimaryKey(o)
            Assert.Equal(New Integer() {o(0), o(0), o(1)}, Column(items, "orit_or_pk"))
        End Using
        Dim sku As String = Unique("S")
        ' Both SKUs start with sku, so the pattern below matches both. Only the active flag can
        ' then leave out "Old lamp".
        Dim active As Integer = Insert("INSERT INTO Products (prod_SKU, prod_Name, prod_IsActive) VALUES (@0, 'Lamp', 1)", sku)
        Insert("INSERT INTO Products (prod_SKU, prod_Name, prod_IsActive) VALUES (@0, 'Old lamp', 0)", sku & "b")
        Using products As New ProductsBO()
            products.FillActiveProductBySku(sku & "%")
            Assert.Equal(New Integer() {active}, Column(products, "prod_pk"))
            Assert.Equal("Lamp", products.GetProductName(active))
        End Using
    End Sub

    ''' <summary>Moving stops at the ends (False), seeking finds a key or leaves the row; Navigated tells how.</summary>
    <Fact>
    Public Sub MovesAndSeeksRaisingNavigated()
        Dim o As Integer() = NewOrders(NewCustomer("Move"), 3)
        Using orders As New OrdersBO()
            ' Before any fill there is no row to move to, so MoveFirst returns False.
            Assert.False(orders.MoveFirst())
            orders.FillByPrimaryKey(o)
            Dim seen As New List(Of BusinessNavigatedPosition)
            ' The handler is added after the fill, so only the moves below are recorded. The three
            ' failed calls (MovePrevious on the first row, MoveNext on the last, the unknown key)
            ' add nothing. That leaves five entries for eight calls.
            AddHandler orders.Navigated, Sub(e) seen.Add(e.NavigatedPosition)
            Assert.False(orders.MovePrevious())
            Assert.True(orders.MoveLast())
            Assert.False(orders.MoveNext())
            ' The failed MoveNext left the position on the last row.
            Assert.Equal(o(2), orders.or_pk)
            Assert.True(orders.MovePrevious())
            Assert.Equal(o(1), orders.or_pk)
            Assert.True(orders.MoveFirst())
            Assert.True(orders.MoveNext())
            Assert.True(orders.SeekToPrimaryKey(o(2)))
            Assert.False(orders.SeekToPrimaryKey(-99))
            ' A failed seek keeps the row found by the seek before it.
            Assert.Equal(o(2), orders.or_pk)
            Assert.Equal(New BusinessNavigatedPosition() {BusinessNavigatedPosition.Last, BusinessNavigatedPosition.Prior,
                BusinessNavigatedPosition.First, BusinessNavigatedPosition.Next, BusinessNavigatedPosition.Absolute}, seen.ToArray())
        End Using
    End Sub

    ''' <summary>Add gives every field a value, a negative key unique in the object, the parent's key and the objects' own defaults.</summary>
    <Fact>
    Public Sub AddGivesDefaultsTemporaryKeysAndTheParentsKey()
        Dim c As Integer = NewCustomer("Add")
        ' ParentBusinessObject chains customers to orders to items; Add copies the parent's
        ' current key into the child's foreign key.
        Using customers As New CustomersBO(), orders As New OrdersBO() With {.ParentBusinessObject = customers},
              items As New OrderItemsBO() With {.ParentBusinessObject = orders}
            customers.FillByPrimaryKey(c)
            orders.Add()
            orders.Add()
            Assert.Equal(c, orders.or_cust_pk)
            ' The lower bound allows up to a minute between Add and the check; the upper bound is
            ' read after Add, so a default of "now" falls inside.
            Assert.InRange(orders.or_Created, DateTime.Now.AddMinutes(-1), DateTime.Now)
            Dim keys As Integer() = Column(orders, "or_pk")
            ' Two unsaved rows each get a temporary key below zero, distinct from each other; the
            ' message shows the keys if the check fails.
            Assert.True(keys.All(Function(k) k < 0) AndAlso keys.Distinct().Count() = 2, String.Join(",", keys))
            items.Add()
            ' The item takes the order's key while it is still the temporary negative one.
            Assert.Equal(orders.or_pk, items.orit_or_pk)
            Assert.Equal(1, items.orit_Quantity)
            customers.Add()
            Assert.DoesNotContain(customers.CurrentRow.ItemArray, Function(v) IsDBNull(v))
            Assert.Equal(CInt(PhoneType.Work), customers.cust_PhoneDayType)
            Assert.Equal(CInt(PhoneType.Home), customers.cust_PhoneNightType)
            Assert.Equal(BusinessEditingState.Adding, customers.EditingState)
        End Using
    End Sub

    ''' <summary>A new customer, its new order and the order's new item are saved parent first; each real key reaches the children.</summary>
    <Fact>
    Public Sub NewParentKeysReachTheirChildrenOnSave()
        Dim last As String = Unique("Chain")
        Using customers As New CustomersBO(), orders As New OrdersBO() With {.ParentBusinessObject = customers},
              items As New OrderItemsBO() With {.ParentBusinessObject = orders}
            ' Nothing is filled, so each Add works off its parent's new row and temporary key.
            customers.Add()
            customers.cust_LastName = last
            orders.Add()
            items.Add()
            items.orit_Quantity = 3
            ' Saving the parent alone already puts its real key into the child's unsaved row
            ' (checked next). Each child's foreign key is real only once its parent is saved, so
            ' the saves go parent first down the chain.
            Assert.Equal(SaveUndoResult.Success, customers.Save())
            Assert.True(customers.cust_pk > 0)
            Assert.Equal(customers.cust_pk, orders.or_cust_pk)
            Assert.Equal(SaveUndoResult.Success, orders.Save())
            Assert.Equal(orders.or_pk, items.orit_or_pk)
            Assert.Equal(SaveUndoResult.Success, items.Save())
            Assert.Equal(BusinessEditingState.Idle, items.EditingState)
            ' The join across all three tables by the unique last name shows the whole chain was
            ' written with linked keys.
            Assert.Equal(3L, Convert.ToInt64(Scalar("SELECT orit_Quantity FROM OrderItems JOIN Orders ON orit_or_pk = or_pk JOIN Customers ON or_cust_pk = cust_pk WHERE cust_LastName = @0", last)))
        End Using
    End Sub

    ''' <summary>Undo of the current row leaves the other rows' edits, undo of all rows drops them; Save writes an update.</summary>
    <Fact>
    Public Sub UndoOneRowOrAllRowsAndSaveAnEdit()
        Dim a As Integer = NewCustomer("Undo"), b As Integer = NewCustomer("Undo")
        Using customers As New CustomersBO()
            customers.FillByPrimaryKey(a, b)
            Dim states As New List(Of BusinessEditingState)
            ' Edit records Editing, Add records Adding, and the all-rows Undo records Idle. The
            ' two current-row undos record nothing, as the expected array at the end shows.
            AddHandler customers.EditingStateChanged, Sub(e) states.Add(e.EditingState)
            customers.Edit()
            customers.cust_City = "Oslo"
            ' The cursor moves to b while a's edit is pending; b is changed without a second Edit.
            customers.MoveNext()
            customers.cust_City = "Rome"
            ' Only b's change is dropped; b's city reads back as it was loaded, an empty string.
            customers.Undo(BusinessUndoType.CurrentRowOnly)
            Assert.Equal("", customers.cust_City)
            customers.Add()
            ' Undoing an added current row removes it, so the count goes back to two.
            customers.Undo(BusinessUndoType.CurrentRowOnly)
            Assert.Equal(2, customers.Count)
            customers.MoveFirst()
            ' a's change survived the row-only undo.
            Assert.Equal("Oslo", customers.cust_City)
            customers.Undo(BusinessUndoType.AllRows)
            Assert.Equal("", customers.cust_City)
            Assert.Equal(New BusinessEditingState() {BusinessEditingState.Editing, BusinessEditingState.Adding, BusinessEditingState.Idle}, states.ToArray())
            customers.Edit()
            customers.cust_City = "Paris"
            Assert.Equal(SaveUndoResult.Success, customers.Save())
            ' Save writes the edit of the current row, a.
            Assert.Equal("Paris", Scalar("SELECT cust_City FROM Customers WHERE cust_pk = @0", a))
        End Using
    End Sub

    ''' <summary>DeleteCurrentRow(True) only marks (undone, or written by Save); DeleteCurrentRow() deletes at once and says how many.</summary>
    <Fact>
    Public Sub DeleteMarksOrDeletesAtOnce()
        Dim c As Integer = NewCustomer("Del")
        Dim o As Integer() = NewOrders(c, 3)
        Using orders As New OrdersBO()
            orders.FillByParentPrimaryKey(c)
            ' Marking returns 1 and hides the row: Count drops from 3 to 2 because it counts only
            ' rows that are not marked.
            Assert.Equal(1, orders.DeleteCurrentRow(True))
            Assert.Equal(2, orders.Count)
            orders.Undo(BusinessUndoType.AllRows)
            Assert.Equal(3, orders.Count)
            orders.DeleteCurrentRow(True)
            ' A marked row is still in the database until Save.
            Assert.Equal(3L, Rows("Orders WHERE or_cust_pk = @0", c))
            Assert.Equal(SaveUndoResult.Success, orders.Save())
            ' The row marked after the undo was o(0), the current one, and Save has now deleted
            ' it.
            Assert.Equal(0L, Rows("Orders WHERE or_pk = @0", o(0)))
            Assert.True(orders.SeekToPrimaryKey(o(2)))
            ' DeleteCurrentRow() with no argument deletes at once: the database count drops to 1
            ' without any Save.
            Assert.Equal(1, orders.DeleteCurrentRow())
            Assert.Equal(New Integer() {o(1)}, Column(orders, "or_pk"))
            Assert.Equal(1L, Rows("Orders WHERE or_cust_pk = @0", c))
            orders.Add()
            ' An added row that was never saved is deleted from the object alone, and the call
            ' still returns 1.
            Assert.Equal(1, orders.DeleteCurrentRow())
            Assert.Equal(1, orders.Count)
            orders.DeleteCurrentRow()
            ' On an empty object there is no current row, so the call returns 0.
            Assert.Equal(0, orders.DeleteCurrentRow())
            Assert.Equal(0L, Rows("Orders WHERE or_cust_pk = @0", c))
        End Using
    End Sub

    ''' <summary>A card needs its required fields and a number that passes the check; Save refuses a broken row and writes none.</summary>
    <Fact>
    Public Sub CardRulesAndEncryptedNumbers()
        Dim c As Integer = NewCustomer("Card")
        Using customers As New CustomersBO(), cards As New CustomerCreditCardsBO() With {.ParentBusinessObject = customers}
            customers.FillByPrimaryKey(c)
            cards.Add()
            Assert.Equal(c, cards.cc_cust_pk)
            ' The number keeps its dashes, and the rules accept it.
            cards.cc_CardNumber = "4111-1111-1111-1111"
            cards.cc_VerificationCode = "123"
            Assert.False(cards.CheckRulesOnRow())
            ' BrokenRules is keyed by field name; only the missing name on the card is broken.
            Assert.Equal(New String() {"cc_NameOnCard"}, cards.BrokenRules.Keys.ToArray())
            cards.cc_NameOnCard = "Ann Lee"
            Assert.True(cards.CheckRulesOnRow())
            cards.Add()
            cards.cc_NameOnCard = "Bob Lee"
            cards.cc_VerificationCode = "9"
            cards.cc_CardNumber = "5500 0000 0000 0005"
            ' The second card has a one-digit code and a number the check refuses.
            Assert.False(cards.CheckRulesOnRow())
            cards.MoveFirst()
            ' Save checks every row, not just the current one. It refuses, moves to the broken row
            ' (index 1) and writes nothing, not even the valid first card.
            Assert.Equal(SaveUndoResult.FailedValidation, cards.Save())
            Assert.Equal(1, cards.CurrentRowIndex)
            Assert.Equal(0L, Rows("CustomerCreditCards WHERE cc_cust_pk = @0", c))
            cards.cc_CardNumber = "5500 0000 0000 0004"
            ' Changing only the number lets Save succeed, so the one-digit code passes the rules.
            Assert.Equal(SaveUndoResult.Success, cards.Save())
        End Using
        ' The lowest key is taken as the first card saved, the Visa. Its digits must not show in
        ' the stored value.
        Dim stored As String = CStr(Scalar("SELECT cc_CardNumber FROM CustomerCreditCards WHERE cc_cust_pk = @0 ORDER BY cc_pk LIMIT 1", c))
        Assert.DoesNotContain("1111", stored)
        Using cards As New CustomerCreditCardsBO()
            cards.FillByParentPrimaryKey(c)
            ' A fill gives back the number exactly as it was entered, dashes included.
            Assert.Equal("4111-1111-1111-1111", cards.cc_CardNumber)
            Assert.Equal(CreditCardType.Visa, Common.GetCreditCardType(cards.cc_CardNumber))
            cards.MoveNext()
            Assert.Equal(CreditCardType.MasterCard, Common.GetCreditCardType(cards.cc_CardNumber))
        End Using
        ' Two digits are enough for the type to be found.
        Assert.Equal(CreditCardType.AmericanExpress, Common.GetCreditCardType("37"))
        ' A single non-digit makes the check fail.
        Assert.False(Common.ValidateCreditCardNumber("4111 1111 1111 111x"))
    End Sub

    ''' <summary>Each clone type copies the right rows, which keep their state: saving copy and source writes each change once.</summary>
    <Fact>
    Public Sub CopyDataFromKeepsRowStates()
        Dim sku As String = Unique("C")
        ' Only SKU and name are given, yet the active fill below finds all three, so a new product
        ' counts as active.
        Dim p As Integer() = Enumerable.Range(0, 3).Select(Function(i) Insert("INSERT INTO Products (prod_SKU, prod_Name) VALUES (@0, 'P')", sku & i)).ToArray()
        Using source As New ProductsBO(), view As New ProductsBO(), complete As New ProductsBO(), deep As New ProductsBO(), append As New ProductsBO()
            source.FillActiveProductBySku(sku & "%")
            ' Marking p(0) makes p(1) current, so the rename lands on p(1).
            source.DeleteCurrentRow(True)
            source.prod_Name = "Renamed"
            view.FillByPrimaryKey(p(2))
            ' The copy clears view's own p(2) row and takes only the rows source shows: p(1)
            ' modified and p(2) unchanged. Marked p(0) stays out.
            view.CopyDataFrom(source, BusinessCloneDataType.ClearAndFillFromDefaultView)
            Assert.Equal(New Integer() {p(1), p(2)}, Column(view, "prod_pk"))
            Assert.Equal(New DataRowState() {DataRowState.Modified, DataRowState.Unchanged}, States(view))
            complete.CopyDataFrom(source, BusinessCloneDataType.ClearAndFillFromCompleteTable)
            Assert.Equal(3, complete.CurrentDataTable.Rows.Count)
            ' The complete table brings the marked row along too: three rows, yet Count is 2.
            Assert.Equal(2, complete.Count)
            deep.CopyDataFrom(source, BusinessCloneDataType.DeepCloneWithDatastore)
            Assert.Equal(States(source), States(deep))
            append.FillByPrimaryKey(p(0))
            ' Appending keeps the p(0) row already loaded and adds the two visible rows of source.
            append.CopyDataFrom(source, BusinessCloneDataType.AppendFromDefaultView)
            Assert.Equal(New Integer() {p(0), p(1), p(2)}, Column(append, "prod_pk"))
            Assert.Equal(SaveUndoResult.Success, view.Save())
            Assert.Equal(SaveUndoResult.Success, source.Save())
        End Using
        ' The pattern matches sku0 to sku2; two remain after p(0)'s delete.
        Assert.Equal(2L, Rows("Products WHERE prod_SKU LIKE @0", sku & "%"))
        Assert.Equal("Renamed", Scalar("SELECT prod_Name FROM Products WHERE prod_pk = @0", p(1)))
    End Sub

    ''' <summary>prod_Image stores a bitmap that reads back the same.</summary>
    <Fact>
    Public Sub ProductImageIsStoredAndReadBack()
        Dim pk As Integer
        ' A 7 by 5 bitmap with one red pixel at (3, 2) makes both size and content checkable after
        ' the round trip.
        Using products As New ProductsBO(), bmp As New Bitmap(7, 5)
            bmp.SetPixel(3, 2, Color.Red)
            products.Add()
            products.prod_SKU = Unique("I")
            products.prod_Image = bmp
            Assert.Equal(SaveUndoResult.Success, products.Save())
            pk = products.prod_pk
        End Using
        ' A fresh object reads the image from the database rather than from memory.
        Using products As New ProductsBO()
            products.FillByPrimaryKey(pk)
            Dim image As Bitmap = products.prod_Image
            Assert.Equal(New Size(7, 5), image.Size)
            ' Colors are compared as ARGB because Color equality also compares names, and a pixel
            ' read back never carries the name Red.
            Assert.Equal(Color.Red.ToArgb(), image.GetPixel(3, 2).ToArgb())
        End Using
    End Sub

End Class
