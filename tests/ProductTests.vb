Imports MicroFour.StrataFrame.Business

''' <summary>
''' Drives the product maintenance form as a user would, through its tool strip, edit controls,
''' image dialog and browse dialog, and checks the results on screen and in the database.
''' OpenProducts connects the data sources, shows the main window and opens the form from its
''' products button. AddProduct fills in and saves one record and returns its key; it is Friend
''' Shared so other test classes can call it. Dialogs are modal, so each test registers its
''' WhenShown, Browse or Answer handler before the click that opens the dialog. Names come from
''' Unique, so rows left by earlier runs don't change what the searches find.
''' </summary>
Public Class ProductTests

    Private Shared Function OpenProducts(ByVal main As CRMMain) As ProductMaintenance
        TestSupport.Connect()
        main.Show()
        Return OpenFromMain(Of ProductMaintenance)(main, "cmdProducts")
    End Function

    ''' <summary>Adds a product through the tool strip and saves it; returns its key.</summary>
    Friend Shared Function AddProduct(ByVal form As ProductMaintenance, ByVal name As String, ByVal sku As String, ByVal price As Decimal, ByVal active As Boolean) As Integer
        Tool(form, "New")
        ' After New the name box must be writable; a ReadOnly box means the form did not enter
        ' edit mode.
        Assert.False(form.txtName.ReadOnly)
        form.txtName.Text = name
        form.txtSku.Text = sku
        form.Textbox1.Text = "About " & name
        form.nudPrice.Value = price
        form.chkActive.Checked = active
        Tool(form, "Save")
        ' After saving, Label7 shows the new record's key, so it must match prod_pk on the
        ' business object.
        Assert.Equal(form.Products.prod_pk.ToString(), form.Label7.Text)
        Return form.Products.prod_pk
    End Function

    ''' <summary>Chooses an image file in the open-file dialog that the image button shows.</summary>
    Private Shared Sub ChooseImage(ByVal form As ProductMaintenance, ByVal file As String)
        ' The handler is set before the click below because the open-file dialog blocks until
        ' closed; the editable drop-down combo box is taken as the file-name box, and AcceptButton
        ' confirms the choice.
        WhenShown(Function(f) f.GetType().FullName.Contains("CommonDialog"), Sub(f)
                                                                                                                                                         Dim box As Control = AllControls(f).First(Function(c) TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)
                                                                                                                                                         box.Text = file
                                                                                                                                                         f.AcceptButton.PerformClick()
                                                                                                                                                     End Sub)
        form.cmdProductImage.PerformClick()
    End Sub

    ''' <summary>Three products (one inactive, one with an image) are saved and found by name and by a price range.</summary>
    <Fact>
    Public Sub AddProductsAndFindThemByNameAndPrice()
        Dim name As String = Unique("Lamp")
        ' A small PNG in the temp folder gives the image dialog a real file to pick.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), name & ".png")
        Using bmp As New Bitmap(8, 6)
            bmp.Save(file, Imaging.ImageFormat.Png)
        End Using
        Using main As New CRMMain()
            Dim form As ProductMaintenance = OpenProducts(main)
            ' The image button is enabled only while editing: off here, on after New, off again
            ' after Save.
            Assert.False(form.cmdProductImage.Enabled)
            ' Unique returns the prefix plus 8 hex characters, so Substring(4) leaves just those 8
            ' as the SKU; "Lamp1a2b3c4d" gives "1a2b3c4dA".
            AddProduct(form, name & "A", name.Substring(4) & "A", 10D, True)
            AddProduct(form, name & "B", name.Substring(4) & "B", 20D, False)
            Tool(form, "New")
            Assert.True(form.cmdProductImage.Enabled)
            form.txtName.Text = name & "C"
            ChooseImage(form, file)
            Assert.NotNull(form.PictureBox1.Image)
            form.nudPrice.Value = 30D
            form.chkActive.Checked = True
            Tool(form, "Save")
            Assert.False(form.cmdProductImage.Enabled)

            Dim rows As New List(Of String)
            ' Bounds 15 and 35 go in the second and third search fields; only B at 20 and C at 30
            ' are expected back, so A at 10 lies outside them. Columns 3 to 5 and the image key
            ' are recorded, with "no" for inactive B and "yes" for active C.
            WhenShown("BrowseDialog", Sub(f)
                                          Find(Of Control)(f, "Search2").Text = "15"
                                          Find(Of Control)(f, "Search3").Text = "35"
                                          Find(Of Button)(f, "cmdSearch").PerformClick()
                                          Dim list As ListView = Find(Of ListView)(f, "lstResults")
                                          For Each item As ListViewItem In list.Items
                                              If item.SubItems(3).Text.StartsWith(name) Then rows.Add(item.SubItems(3).Text & " " & item.SubItems(4).Text & " " & item.SubItems(5).Text & " " & item.ImageKey)
                                          Next
                                          Find(Of Button)(f, "cmdCancel").PerformClick()
                                      End Sub)
            Tool(form, "Browse")
            ' Prices are formatted with ToString("C"), so the expected text follows the current
            ' culture's currency format.
            Assert.Equal(New String() {name & "B " & 20D.ToString("C") & " no delete2.png", name & "C " & 30D.ToString("C") & " yes check2.png"}, rows.ToArray())

            ' Index 0 is Nothing, so the first search field is left alone; the name goes in the
            ' second field, and the row holding name A is chosen.
            Browse(New String() {Nothing, name & "A"}, name & "A")
            Tool(form, "Browse")
            Assert.Equal(name & "A", form.txtName.Text)
            Assert.Equal(10D, form.nudPrice.Value)
            ' Product A was saved without an image, so loading it must clear the picture left over
            ' from C.
            Assert.Null(form.PictureBox1.Image)
        End Using
    End Sub

    ''' <summary>A price edit is saved; Delete removes a product; the saved image shows when the form is opened again.</summary>
    <Fact>
    Public Sub EditDeleteAndReopenShowsTheImage()
        Dim name As String = Unique("Desk")
        Using main As New CRMMain()
            Dim form As ProductMaintenance = OpenProducts(main)
            Dim pk As Integer = AddProduct(form, name, name.Substring(4), 5D, True)
            Tool(form, "Edit")
            ' The image is set on the business object directly, bypassing the file dialog.
            form.Products.prod_Image = New Bitmap(4, 3)
            form.nudPrice.Value = 7.5D
            Tool(form, "Save")
            ' The price is read back from the database rather than from the form, proving the save
            ' reached it.
            Assert.Equal(7.5D, Convert.ToDecimal(Scalar("SELECT prod_Price FROM Products WHERE prod_pk = @0", pk)))
            Dim gone As Integer = AddProduct(form, name & "X", "X", 1D, True)
            ' The answer is queued before Delete because Delete asks for confirmation in a modal
            ' message.
            Answer("Yes")
            Tool(form, "Delete")
            ' MySQL returns COUNT(*) as a 64-bit value, hence Convert.ToInt64 and the 0L.
            Assert.Equal(0L, Convert.ToInt64(Scalar("SELECT COUNT(*) FROM Products WHERE prod_pk = @0", gone)))
            form.Close()

            ' A fresh form instance has to load the image from the database, not from memory.
            form = OpenFromMain(Of ProductMaintenance)(main, "cmdProducts")
            Browse(New String() {Nothing, name}, name)
            Tool(form, "Browse")
            Assert.Equal(New Size(4, 3), form.PictureBox1.Image.Size)
        End Using
    End Sub

End Class
