Imports MicroFour.StrataFrame.Messaging
Imports MicroFour.StrataFrame.Business
Imports MicroFour.StrataFrame.UI.Windows.Forms
Imports MicroFour.StrataFrame.Tools

''' <summary>
''' Customer maintenance form. Credit cards are held in CustomerCreditCards, whose parent is
''' Customers, and the card list is rebuilt from that object rather than read straight from the
''' database.
''' </summary>
Public Class CustomerMaintenance

#Region "Business Object Events"

    ' Event handler for when the customer business object has navigated to a new record.
    Private Sub Customers_Navigated(ByVal e As MicroFour.StrataFrame.Business.NavigatedEventArgs) Handles Customers.Navigated

        ' If customers exists, fill the Credit Card List
        If Customers.Count > 0 Then
            ' Get all of the associated credit card records for the customer
            CustomerCreditCards.FillByParentPrimaryKey(Customers.cust_pk)
            ' Redo the query on the listview
            lstCards.Requery()
        End If

    End Sub

    ' Event handler for when the current record's Editing state has changed.
    Private Sub Customers_EditingStateChanged(ByVal e As MicroFour.StrataFrame.Business.EditingStateChangedEventArgs) Handles Customers.EditingStateChanged

        ' Update the credit card button states
        SetCreditCardButtonState()

    End Sub

#End Region

#Region "Button and Menu Strip Events"

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        AddCreditCard()

    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click

        EditCreditCard()

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        DeleteCreditCard()

    End Sub

#Region "Report Button"

    ' If the customer has been selected, display the report.
    Private Sub cmdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        ' cust_pk is read only when a customer record is loaded.
        If Customers.Count > 0 Then
            'Declare all objects for this report
            Using reportObject As New SampleCRMApplication.ReportViewer
                'Fill the customers object with the only the selected customer
                reportObject.CustomersDataSource1.BusinessObject.FillByPrimaryKey(Customers.cust_pk)
                'Show report dialog
                reportObject.ShowDialog()
                'Close form
                reportObject.Close()
            End Using
        Else
            MessageForm.ShowMessage("You must first select a customer.")
        End If
    End Sub
#End Region
#End Region

#Region "List View Events"

    ''' <summary>
    ''' A requery can change the selection, so the button states are worked out again.
    ''' </summary>
    Private Sub lstCards_AfterRequery() Handles lstCards.AfterRequery

        ' Change the command button stats
        SetCreditCardButtonState()

    End Sub

    ''' <summary>
    ''' Parameter order follows the CopyDataFrom signature in MethodToExecute: index 0 is the source
    ''' object, index 1 the clone type. Change both together.
    ''' </summary>
    Private Sub lstCards_ListPopulating(ByVal e As MicroFour.StrataFrame.UI.ListPopulatingEventArgs) Handles lstCards.ListPopulating

        ' Set the Business object to pass as a parameter to the list's population method
        e.Parameters(0).Value = CustomerCreditCards

        ' Set the Clone type of the data parameter
        e.Parameters(1).Value = BusinessCloneDataType.ClearAndFillFromDefaultView

    End Sub

    ' Setting the image index and the text for the card type and expiration columns
    Private Sub lstCards_RowPopulating(ByVal e As MicroFour.StrataFrame.UI.Windows.Forms.RowPopulatingEventArgs) Handles lstCards.RowPopulating

        ' Get an easy reference to the business object
        Dim objCustCards As CustomerCreditCardsBO = e.BusinessObject

        ' Set the image for the list view item
        e.ImageIndex = 0

        ' Set the card type text
        e.Values(3).DisplayValue = Common.GetCreditCardType(objCustCards.cc_CardNumber).ToString

        ' Set the text for the Expiration column
        e.Values(4).DisplayValue = objCustCards.cc_Expiration.Month.ToString.PadLeft(2, "0") & "/" & objCustCards.cc_Expiration.Year.ToString()

        ' Release the reference to the business object
        objCustCards = Nothing

    End Sub

    ' Set the enable state of the command buttons
    Private Sub lstCards_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCards.SelectedIndexChanged
        SetCreditCardButtonState()
    End Sub
#End Region

#Region "Control Help Routines"

    ''' <summary>
    ''' Card buttons work only while the customer is not idle, so card changes happen only while the
    ''' customer record is being edited or added.
    ''' </summary>
    Private Sub SetCreditCardButtonState()

        ' Local Variables
        Dim blnCardSelected As Boolean

        ' Define if it is a valid selection in the listview
        blnCardSelected = (lstCards.SelectedItems.Count > 0)

        ' Set the buttons
        cmdAdd.Enabled = (Customers.EditingState <> BusinessEditingState.Idle)
        cmdEdit.Enabled = (blnCardSelected AndAlso Customers.EditingState <> BusinessEditingState.Idle)
        cmdDelete.Enabled = (blnCardSelected AndAlso Customers.EditingState <> BusinessEditingState.Idle)

    End Sub

    ''' <summary>
    ''' The new row must exist and be current before the dialog opens, because the dialog edits this
    ''' same business object. Undoing only the current row on cancel keeps other unsaved card
    ''' changes.
    ''' </summary>
    Private Sub AddCreditCard()

        ' Add a new credit card.
        CustomerCreditCards.Add()

        'Open the Credit Card Dialog box
        If CreditCardDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Refresh the listview
            lstCards.Requery()
        Else
            ' If the dialog was cancelled then just undo the add
            CustomerCreditCards.Undo(BusinessUndoType.CurrentRowOnly)
        End If
    End Sub

    ''' <summary>
    ''' Needs exactly one selected list item, or SelectedItems(0) throws; SetCreditCardButtonState
    ''' only enables Edit when there is a selection. The item's Tag is read as the card key, since
    ''' the list's ValueMember is cc_pk.
    ''' </summary>
    Private Sub EditCreditCard()

        ' Seek to the Credit Card that was selected in the List View.
        CustomerCreditCards.SeekToPrimaryKey(CInt(lstCards.SelectedItems(0).Tag))

        'Change the current record's editing state to edit
        CustomerCreditCards.Edit()

        'Open the Credit Card Dialog box
        If CreditCardDialog.ShowDialog() = DialogResult.OK Then
            ' Refresh the listview
            lstCards.Requery()
        Else
            ' If the dialog was cancelled then just undo the edit
            CustomerCreditCards.Undo(BusinessUndoType.CurrentRowOnly)
        End If

    End Sub

    ''' <summary>
    ''' Needs a selected list item, as with editing; Delete is only enabled when one exists.
    ''' </summary>
    Private Sub DeleteCreditCard()

        ' Seek to the Credit Card that was selected in the List View.
        CustomerCreditCards.SeekToPrimaryKey(CInt(lstCards.SelectedItems(0).Tag))

        'Mark the current record as deleted
        CustomerCreditCards.DeleteCurrentRow(True)

        'Refresh the listview
        lstCards.Requery()

    End Sub
#End Region

    ''' <summary>
    ''' Runs after InitializeComponent because the buttons and business objects must already exist.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SetCreditCardButtonState()

    End Sub

End Class
