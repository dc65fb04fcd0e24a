''' <summary>
''' The information panel of the product browse dialogs (ProductMaintenance and OrderItemEntry):
''' it shows the selected product's image, name, SKU, price, whether it is active, and its
''' description.
''' </summary>
Public Class ProductsInfoPanel

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Nothing is selected until the browse dialog raises RowChanged.
        ShowProduct(Nothing)
    End Sub

    Private Sub ProductsInfoPanel_RowChanged(ByVal e As MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialogRowChangedEventArgs) Handles Me.RowChanged
        ShowProduct(TryCast(e.BusinessObject, ProductsBO))
    End Sub

    ''' <summary>
    ''' Shows the current row of the given products; Nothing or an empty object clears the panel.
    ''' </summary>
    Private Sub ShowProduct(ByVal Product As ProductsBO)
        ClearImage()

        If Product Is Nothing OrElse Product.Count = 0 Then
            lblName.Text = ""
            lblSku.Text = ""
            lblPrice.Text = ""
            lblActive.Text = ""
            txtDesc.Text = ""
            Return
        End If

        lblName.Text = Product.prod_Name
        lblSku.Text = Product.prod_SKU
        lblPrice.Text = Product.prod_Price.ToString("C")
        lblActive.Text = If(Product.prod_IsActive, "Yes", "No")
        ' A multi-line text box breaks lines only at CR LF.
        txtDesc.Text = If(Product.prod_Desc, "").Replace(ControlChars.CrLf, ControlChars.Lf).Replace(ControlChars.Lf, ControlChars.CrLf)
        ' prod_Image makes a new bitmap on each read (Nothing when there is none), so the panel
        ' owns it and disposes it when the next product is shown.
        picImage.Image = Product.prod_Image
    End Sub

    Private Sub ClearImage()
        If picImage Is Nothing Then
            Return
        End If
        Dim OldImage As System.Drawing.Image = picImage.Image
        picImage.Image = Nothing
        If OldImage IsNot Nothing Then
            OldImage.Dispose()
        End If
    End Sub

End Class
