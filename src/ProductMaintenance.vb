' Keeps a product form's image controls in step with the Products business object: the image
' button works only outside the Idle state, each navigation shows that record's image, a chosen
' file is stored and shown, and browse rows show the active flag as text and an icon.
Imports MicroFour.StrataFrame.Business

Public Class ProductMaintenance

    Private Sub Products_EditingStateChanged(ByVal e As MicroFour.StrataFrame.Business.EditingStateChangedEventArgs) Handles Products.EditingStateChanged
        If e.EditingState = BusinessEditingState.Idle Then
            Me.cmdProductImage.Enabled = False
        Else
            Me.cmdProductImage.Enabled = True
        End If
    End Sub

    Private Sub Products_Navigated(ByVal e As MicroFour.StrataFrame.Business.NavigatedEventArgs) Handles Products.Navigated
        ' Reloading on every navigation keeps the picture from showing the previous record's
        ' image.
        Me.PictureBox1.Image = Products.prod_Image
    End Sub

    Private Sub ProductBrowse_RowPopulating(ByVal e As MicroFour.StrataFrame.UI.Windows.Forms.RowPopulatingEventArgs) Handles ProductBrowse.RowPopulating

        ' DirectCast throws if the row's business object is not a ProductsBO.
        If DirectCast(e.BusinessObject, ProductsBO).prod_IsActive Then

            ' Index 5 is the zero-based sixth column.
            e.Values.ItemByColumnIndex(5).DisplayValue = "yes"
            e.ImageKey = "check2.png"
        Else

            e.Values.ItemByColumnIndex(5).DisplayValue = "no"
            e.ImageKey = "delete2.png"
        End If

    End Sub

    Private Sub cmdProductImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProductImage.Click

        Dim openImage As New OpenFileDialog()
        openImage.Multiselect = False
        openImage.Filter = "Images(*.bmp,*.jpg,*.png,*.gif)|*.bmp;*.jpg;*.png;*.gif"
        If openImage.ShowDialog() = DialogResult.OK Then
            Try
                ' FromFile throws on unreadable or non-image files, which the Catch reports.
                Dim productImage As Image = Image.FromFile(openImage.FileName)
                Products.prod_Image = productImage
                Me.PictureBox1.Image = productImage
            Catch ex As Exception
                MsgBox("The selected file could not be loaded as an image." & ControlChars.CrLf & ex.Message)
            End Try
        End If
    End Sub
End Class
