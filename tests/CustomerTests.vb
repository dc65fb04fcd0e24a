Imports MicroFour.StrataFrame.Business

Public Class CustomerTests

    ''' <summary>
    ''' Connects before the main form is shown and the customer form is opened from it.
    ''' </summary>
    Private Shared Function OpenCustomers(ByVal main As CRMMain) As CustomerMaintenance
        TestSupport.Connect()
        main.Show()
        Return OpenFromMain(Of CustomerMaintenance)(main, "cmdCustomers")
    End Function

    ''' <summary>New offers the browse first; cancelling it adds a customer, which Save writes.</summary>
    Private Shared Function AddCustomer(ByVal form As CustomerMaintenance, ByVal last As String, ByVal first As String, ByVal city As String) As Integer
        ' The search matches nothing, so the browse returns no customer and New goes on to add
        ' one.
        Browse(New String() {"no such customer"}, "no such customer")
        Tool(form, "New")
        Assert.Equal(BusinessEditingState.Adding, form.Customers.EditingState)
        Assert.True(form.txtCompany.Focused, "Company has no focus")
        form.txtCompany.Text = "Acme"
        form.Textbox5.Text = last
        form.Textbox2.Text = first
        form.Textbox11.Text = city
        form.Textbox7.Text = "Norway"
        ' The combo holds PhoneType values, so an enum value is selected directly.
        form.cboDay.SelectedItem = PhoneType.Mobile
        Tool(form, "Save")
        Assert.Equal(BusinessEditingState.Idle, form.Customers.EditingState)
        ' After Save the fields are read-only again until Edit.
        Assert.True(form.txtCompany.ReadOnly)
        Return form.Customers.cust_pk
    End Function

    ''' <summary>Two customers are added and saved; the browse finds each, sorted "Last, First" with the city; moving follows them.</summary>
    <Fact>
    Public Sub AddFindAndMoveBetweenCustomers()
        Dim last As String = Unique("Zed")
        Using main As New CRMMain()
            Dim form As CustomerMaintenance = OpenCustomers(main)
            Dim first As Integer = AddCustomer(form, last, "Ann", "Oslo")
            Dim second As Integer = AddCustomer(form, last & "b", "Bob", "Bergen")
            ' Saved keys grow, so the second customer's key is the larger.
            Assert.True(second > first)
            ' The chosen phone type is stored as its integer value.
            Assert.Equal(CLng(PhoneType.Mobile), Convert.ToInt64(Scalar("SELECT cust_PhoneDayType FROM Customers WHERE cust_pk = @0", second)))

            Dim rows As New List(Of String)
            ' Both last names begin with last, so one search lists both customers. Row 1 (Bob) is
            ' picked.
            WhenShown("BrowseDialog", Sub(f)
                                          Find(Of Control)(f, "Search0").Text = last
                                          Find(Of Button)(f, "cmdSearch").PerformClick()
                                          Dim list As ListView = Find(Of ListView)(f, "lstResults")
                                          rows.AddRange(list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " | " & i.SubItems(1).Text))
                                          list.Items(1).Selected = True
                                          Find(Of Button)(f, "cmdOK").PerformClick()
                                      End Sub)
            Tool(form, "Browse")
            ' Each row reads "Last, First | City, Country", and last sorts before last & "b".
            Assert.Equal(New String() {last & ", Ann | Oslo, Norway", last & "b, Bob | Bergen, Norway"}, rows.ToArray())
            Assert.Equal("Bob", form.Textbox2.Text)
            Assert.Equal(PhoneType.Mobile, form.cboDay.SelectedItem)
            ' The browse loaded both results, so Prior and Last move between them.
            Tool(form, "Prior")
            Assert.Equal("Ann", form.Textbox2.Text)
            Tool(form, "Last")
            Assert.Equal("Bergen", form.Textbox11.Text)
        End Using
    End Sub

    ''' <summary>An edit is saved; a later edit is undone and the saved value shows again.</summary>
    <Fact>
    Public Sub EditSavesAndUndoRestores()
        Using main As New CRMMain()
            Dim form As CustomerMaintenance = OpenCustomers(main)
            Dim pk As Integer = AddCustomer(form, Unique("Edit"), "Eve", "Rome")
            Tool(form, "Edit")
            Assert.False(form.Textbox11.ReadOnly)
            form.Textbox11.Text = "Milan"
            Tool(form, "Save")
            Assert.Equal("Milan", Scalar("SELECT cust_City FROM Customers WHERE cust_pk = @0", pk))
            Tool(form, "Edit")
            form.Textbox11.Text = "Naples"
            ' Undo shows the saved "Milan" again, and the database keeps it.
            Tool(form, "Undo")
            Assert.Equal("Milan", form.Textbox11.Text)
            Assert.Equal("Milan", Scalar("SELECT cust_City FROM Customers WHERE cust_pk = @0", pk))
        End Using
    End Sub

    ''' <summary>Delete asks first; No keeps the customer, Yes deletes it.</summary>
    <Fact>
    Public Sub DeleteAsksFirst()
        Using main As New CRMMain()
            Dim form As CustomerMaintenance = OpenCustomers(main)
            Dim pk As Integer = AddCustomer(form, Unique("Del"), "Dan", "Paris")
            ' The reply is set before the Delete that asks for it.
            Answer("No")
            Tool(form, "Delete")
            Assert.Equal(1L, Convert.ToInt64(Scalar("SELECT COUNT(*) FROM Customers WHERE cust_pk = @0", pk)))
            Answer("Yes")
            Tool(form, "Delete")
            Assert.Equal(0L, Convert.ToInt64(Scalar("SELECT COUNT(*) FROM Customers WHERE cust_pk = @0", pk)))
            ' Once its only loaded customer is deleted, the object is empty.
            Assert.Equal(0, form.Customers.Count)
        End Using
    End Sub

    ''' <summary>Report with no customer says so; with one it shows that customer.</summary>
    <Fact>
    Public Sub ReportShowsTheLoadedCustomer()
        Using main As New CRMMain()
            Dim form As CustomerMaintenance = OpenCustomers(main)
            Dim seen As New List(Of String)()
            ' With no customer loaded, Report only shows a message; its text is collected in seen.
            Answer("OK", seen)
            form.cmdReport.PerformClick()
            Assert.Contains("You must first select a customer.", seen.Single())
            Dim last As String = Unique("Rep")
            AddCustomer(form, last, "Rita", "Lyon")
            Dim shown As String = Nothing
            WhenShown("ReportViewer", Sub(f)
                                          ' Gathers the text of every control in the viewer, then
                                          ' closes it so the test goes on.
                                          shown = String.Join(" ", AllControls(f).Select(Function(c) c.Text))
                                          f.Close()
                                      End Sub)
            form.cmdReport.PerformClick()
            Assert.Contains(last, shown)
            Assert.Contains("Lyon", shown)
        End Using
    End Sub

    ''' <summary>Closing the form with unsaved changes asks to save them; Cancel keeps it open.</summary>
    <Fact>
    Public Sub ClosingWithChangesAsks()
        Using main As New CRMMain()
            Dim form As CustomerMaintenance = OpenCustomers(main)
            AddCustomer(form, Unique("Close"), "Cal", "Kiev")
            Tool(form, "Edit")
            form.Textbox11.Text = "Lviv"
            ' Cancel on the save prompt keeps the form open with the pending edit.
            Answer("Cancel")
            form.Close()
            Assert.False(form.IsDisposed)
            ' No discards the edit and lets the form close and dispose.
            Answer("No")
            form.Close()
            Assert.True(form.IsDisposed)
        End Using
    End Sub

End Class
