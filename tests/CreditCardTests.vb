Imports MicroFour.StrataFrame.Business

''' <summary>
''' Drives the customer form's cards tab through its card editor, then checks what the list shows
''' and what the database holds.
''' </summary>
Public Class CreditCardTests

    ''' <summary>Fills the card editor that opens next and clicks Save (or Cancel); records whether it stayed open and what it showed.</summary>
    Private Shared Sub InEditor(ByVal name As String, ByVal number As String, ByVal seen As List(Of String), Optional ByVal cancel As Boolean = False)
        ' The action is registered for the next editor to open, so every caller calls this before
        ' the click that opens it.
        WhenShown("CreditCardEditor", Sub(f)
                                          ' Nothing leaves a field as the editor filled it, which
                                          ' lets an edit keep the number; an empty string clears
                                          ' the field.
                                          If name IsNot Nothing Then Find(Of Control)(f, "txtCompany").Text = name
                                          If number IsNot Nothing Then Find(Of Control)(f, "txtCardNumber").Text = number
                                          Find(Of Control)(f, "Textbox4").Text = "123"
                                          ' The type label is read after the number is typed and
                                          ' before the click, so it shows the type found from the
                                          ' number.
                                          seen.Add(Find(Of Control)(f, "lblType").Text)
                                          Find(Of Button)(f, If(cancel, "cmdCancel", "cmdSave")).PerformClick()
                                          ' DialogResult still None after Save means the editor
                                          ' refused to close. Cancel then closes it, so the modal
                                          ' dialog does not block the test.
                                          If f.DialogResult = DialogResult.None Then
                                              seen.Add("still open")
                                              Find(Of Button)(f, "cmdCancel").PerformClick()
                                          End If
                                      End Sub)
    End Sub

    Private Shared Function Rows(ByVal form As CustomerMaintenance) As String()
        ' The first subitem is skipped and the rest are joined with "|", e.g. "Visa
        ' Holder|xxxxxxxxxxxx1111|Visa|" plus the expiry.
        Return form.lstCards.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(1).Select(Function(s) s.Text))).ToArray()
    End Function

    Private Shared Sub SelectCard(ByVal form As CustomerMaintenance, ByVal name As String)
        ' First throws if no row has that name.
        form.lstCards.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = name).Selected = True
    End Sub

    ''' <summary>A new customer gets two cards, a wrong one is refused, one is edited and one deleted; after saving, the one card left reads back masked and is stored encrypted, its code too.</summary>
    <Fact>
    Public Sub AddEditDeleteCardsAndSaveWithTheCustomer()
        TestSupport.Connect()
        Dim last As String = Unique("Card")
        Dim seen As New List(Of String)()
        Using main As New CRMMain()
            main.Show()
            Dim form As CustomerMaintenance = OpenFromMain(Of CustomerMaintenance)(main, "cmdCustomers")
            ' Cards can't be added before the customer is being added or edited.
            Assert.False(form.cmdAdd.Enabled)
            ' New offers the browse first; a search for the not-yet-saved name finds nothing, so
            ' New goes on to add.
            Browse(New String() {last}, last)
            Tool(form, "New")
            form.Textbox5.Text = last
            form.TabMain.SelectedIndex = 1
            Assert.True(form.cmdAdd.Enabled)
            Assert.False(form.cmdEdit.Enabled)

            ' The empty name and a failing number keep the editor open. Trace of seen: "(Visa)",
            ' "still open", "(Visa)", "(MasterCard)", "(AmericanExpress)". The cancelled card adds
            ' no row.
            InEditor("", "4111111111111112", seen)
            form.cmdAdd.PerformClick()
            InEditor("Visa Holder", "4111111111111111", seen)
            form.cmdAdd.PerformClick()
            InEditor("Master Holder", "5500000000000004", seen)
            form.cmdAdd.PerformClick()
            InEditor("Never Saved", "340000000000009", seen, cancel:=True)
            form.cmdAdd.PerformClick()
            Assert.Equal(New String() {"(Visa)", "still open", "(Visa)", "(MasterCard)", "(AmericanExpress)"}, seen.ToArray())
            ' The expiry was left untouched in the editor and shows the current month.
            Dim expiry As String = DateTime.Now.ToString("MM/yyyy")
            ' Each number shows as x's with its last four digits.
            Assert.Equal(New String() {"Visa Holder|xxxxxxxxxxxx1111|Visa|" & expiry, "Master Holder|xxxxxxxxxxxx0004|MasterCard|" & expiry}, Rows(form))

            SelectCard(form, "Visa Holder")
            Assert.True(form.cmdEdit.Enabled)
            InEditor("Visa Owner", Nothing, seen)
            form.cmdEdit.PerformClick()
            SelectCard(form, "Master Holder")
            form.cmdDelete.PerformClick()
            Assert.Equal(New String() {"Visa Owner|xxxxxxxxxxxx1111|Visa|" & expiry}, Rows(form))
            ' One Save writes the customer and its remaining card; the deleted card never reaches
            ' the database.
            Tool(form, "Save")
            Dim pk As Integer = form.Customers.cust_pk
            Assert.Equal(1L, Convert.ToInt64(Scalar("SELECT COUNT(*) FROM CustomerCreditCards WHERE cc_cust_pk = @0", pk)))
            Dim stored As String = CStr(Scalar("SELECT cc_CardNumber FROM CustomerCreditCards WHERE cc_cust_pk = @0", pk))
            Assert.DoesNotContain("4111", stored)
            ' The code, like the number, is not stored as typed.
            Assert.NotEqual("123", CStr(Scalar("SELECT cc_VerificationCode FROM CustomerCreditCards WHERE cc_cust_pk = @0", pk)))
            form.Close()

            form = OpenFromMain(Of CustomerMaintenance)(main, "cmdCustomers")
            Browse(New String() {last}, last)
            Tool(form, "Browse")
            Assert.Equal(New String() {"Visa Owner|xxxxxxxxxxxx1111|Visa|" & expiry}, Rows(form))
            Assert.False(form.cmdAdd.Enabled)
            ' The code reads back through the object as typed, though it is stored otherwise.
            Assert.Equal("123", form.CustomerCreditCards.cc_VerificationCode)

            ' Only the cards change: a cancelled Add, then a second card; Save ends the customer's editing too.
            Tool(form, "Edit")
            InEditor("Never Saved", "340000000000009", seen, cancel:=True)
            form.cmdAdd.PerformClick()
            InEditor("Second Holder", "5500000000000004", seen)
            form.cmdAdd.PerformClick()
            Tool(form, "Save")
            Assert.Equal(BusinessEditingState.Idle, form.Customers.EditingState)
            Assert.Equal(2L, Convert.ToInt64(Scalar("SELECT COUNT(*) FROM CustomerCreditCards WHERE cc_cust_pk = @0", pk)))
        End Using
    End Sub

End Class
