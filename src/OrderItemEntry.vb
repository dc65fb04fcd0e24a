Imports MicroFour.StrataFrame.Business
Imports MicroFour.StrataFrame.Messaging
Imports MicroFour.StrataFrame.UI

''' <summary>
''' Edits the current row of OrderItems; ProductsTemp holds the chosen product, and DialogResult
''' reports OK or Cancel to the caller.
''' </summary>
Public Class OrderItemEntry

    Private _NewRecord As Boolean

#Region "Constructor"

    Public Sub New(ByVal NewOrderItem As Boolean)
        Me.InitializeComponent()
        _NewRecord = NewOrderItem
    End Sub

#End Region

#Region "Consolidated UI Enable/Disable/Update functions"

    Private Sub EnableButtons(ByVal ValidProduct As Boolean)
        cmdOK.Enabled = ValidProduct
    End Sub

    Private Sub RefreshProductInfo(ByVal ValidProduct As Boolean)
        If ValidProduct Then
            txtSku.Text = ProductsTemp.prod_SKU
            picPhoto.Image = ProductsTemp.prod_Image
        Else
            txtSku.Text = String.Empty
            picPhoto.Image = Nothing
        End If
    End Sub

    Private Sub RefreshSubtotal(ByVal ValidProduct As Boolean)
        Dim SubTotal As Double = 0.0
        If ValidProduct Then
            ' Price times quantity, e.g. 2.50 x 3 = 7.50, shown in the current culture's currency
            ' format.
            SubTotal = ProductsTemp.prod_Price * nudQuantity.Value
            lblSubtotal.Text = SubTotal.ToString("C")
        Else
            lblSubtotal.Text = "..."
        End If
    End Sub

    Private Sub RefreshUI(ByVal ValidProduct As Boolean)
        RefreshProductInfo(ValidProduct)
        RefreshSubtotal(ValidProduct)
        EnableButtons(ValidProduct)
    End Sub

#End Region

#Region "Event Handlers"

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        If ProductBrowse.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            'The ProductsTemp member will be automatically be populated with the returned record.
            RefreshUI(True)
        Else
            RefreshUI(False)
        End If
    End Sub

    Private Sub txtSku_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSku.LostFocus
        If txtSku.Text.Trim.Length > 0 Then
            ' A blank box leaves ProductsTemp and the OK button as they were.
            ProductsTemp.FillActiveProductBySku(txtSku.Text)
            'NOTE: It won't be necessary to specifically fill the primary BO since it's related to the temp BO!
            If ProductsTemp.Count > 0 Then
                RefreshUI(True)
            Else
                RefreshUI(False)
                MessageForm.ShowMessage("The given SKU is not valid.")
            End If
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        'NOTE: Calling CheckRulesOnRow will force all visible control bindings on the form to call their Validating event.
        'Button controls displayed on the form have their CausesValidation set to TRUE so they automatically force the binding validation to occur.
        If OrderItems.CheckRulesOnRow Then
            'Make sure the product is added to the products table if we don't already have it.
            If Not Products.SeekToPrimaryKey(ProductsTemp.prod_pk) Then
                ' Copy only when Products lacks this key, so the product row is not added twice.
                Products.CopyDataFrom(ProductsTemp, BusinessCloneDataType.AppendFromDefaultView)
            End If
            'Set the primary key value in the OrderItems BO (any tied-to controls will automatically update!)
            OrderItems.orit_prod_pk = ProductsTemp.prod_pk
            'Set the DialogResult to OK and the main order form will take care of closing this form!
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Undo only the row added or edited here, leaving the other OrderItems rows alone.
        OrderItems.Undo(BusinessUndoType.CurrentRowOnly)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub nudQuantity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudQuantity.ValueChanged
        ' An empty ProductsTemp means no product is chosen, so the subtotal shows "...".
        RefreshSubtotal(ProductsTemp.Count > 0)
    End Sub

    Private Sub OrderItemEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If _NewRecord Then
            'Add a new row to the OrderItemsBO!
            OrderItems.Add()
        Else
            'Edit an existing row in the OrderItemsBO!
            OrderItems.Edit()
            ' Load the saved product into ProductsTemp so the bound name, price and key labels
            ' show the line being edited.
            ProductsTemp.FillByPrimaryKey(OrderItems.orit_prod_pk)
            txtSku.Text = ProductsTemp.prod_SKU
            RefreshSubtotal(True)
            RefreshUI(True)
        End If
    End Sub

    Private Sub ProductBrowse_RowPopulating(ByVal e As MicroFour.StrataFrame.UI.Windows.Forms.RowPopulatingEventArgs) Handles ProductBrowse.RowPopulating
        Dim ProductData As ProductsBO = CType(e.BusinessObject, ProductsBO)
        If ProductData.prod_IsActive Then
            ' Column 5 is the "Active?" column, filled from this event; the image keys match those
            ' named in imgBrowse.
            e.Values.ItemByColumnIndex(5).DisplayValue = "yes"
            e.ImageKey = "check2.png"
        Else
            e.Values.ItemByColumnIndex(5).DisplayValue = "no"
            e.ImageKey = "delete2.png"
        End If
    End Sub

#End Region

End Class
