<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OrderItemEntry
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.StandardForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OrderItemEntry))
        Dim BrowseResultsPopulationSettings1 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseResultsPopulationSettings = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseResultsPopulationSettings()
        Dim BrowseColumnItem1 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem()
        Dim BrowseColumnItem2 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem()
        Dim BrowseColumnItem3 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem()
        Dim BrowseColumnItem4 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem()
        Dim BrowseColumnItem5 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem()
        Dim BrowseColumnItem6 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem()
        Dim BrowseDialogLayoutSettings1 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialogLayoutSettings = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialogLayoutSettings()
        Dim SearchFieldItem7 As MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem = New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem()
        Dim SearchFieldItem8 As MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem = New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem()
        Dim SearchFieldItem9 As MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem = New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem()
        Dim SearchFieldItem10 As MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem = New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem()
        Me.GradientFormHeader1 = New MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader(Me.components)
        Me.grpProduct = New System.Windows.Forms.GroupBox()
        Me.cmdBrowse = New System.Windows.Forms.Button()
        Me.txtSku = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.Label1 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.grpProductInfo = New System.Windows.Forms.GroupBox()
        Me.grpPhoto = New System.Windows.Forms.GroupBox()
        Me.picPhoto = New System.Windows.Forms.PictureBox()
        Me.Label7 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.ProductsTemp = New ProductsBO(Me.components)
        Me.Label6 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Label2 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Label5 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Label4 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Label3 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.grpQuantity = New System.Windows.Forms.GroupBox()
        Me.nudQuantity = New MicroFour.StrataFrame.UI.Windows.Forms.NumericUpDown()
        Me.OrderItems = New OrderItemsBO(Me.components)
        Me.lblSubtotal = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Label9 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Label8 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Products = New ProductsBO(Me.components)
        Me.grpFinish = New System.Windows.Forms.GroupBox()
        Me.cmdOK = New MicroFour.StrataFrame.UI.Windows.Forms.Button()
        Me.cmdCancel = New MicroFour.StrataFrame.UI.Windows.Forms.Button()
        Me.ProductBrowse = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialog(Me.components)
        Me.imgBrowse = New System.Windows.Forms.ImageList(Me.components)
        Me.grpProduct.SuspendLayout()
        Me.grpProductInfo.SuspendLayout()
        Me.grpPhoto.SuspendLayout()
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpQuantity.SuspendLayout()
        CType(Me.nudQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFinish.SuspendLayout()
        Me.SuspendLayout()
        '
        'GradientFormHeader1
        '
        Me.GradientFormHeader1.DetailText = "Create or Edit the order item below."
        resources.ApplyResources(Me.GradientFormHeader1, "GradientFormHeader1")
        Me.GradientFormHeader1.HeaderImage = CType(resources.GetObject("GradientFormHeader1.HeaderImage"), System.Drawing.Image)
        Me.GradientFormHeader1.Name = "GradientFormHeader1"
        Me.GradientFormHeader1.PropertyToLocalize = "Title"
        Me.GradientFormHeader1.TabStop = False
        Me.GradientFormHeader1.Title = "Order Item Entry"
        '
        'grpProduct
        '
        Me.grpProduct.Controls.Add(Me.cmdBrowse)
        Me.grpProduct.Controls.Add(Me.txtSku)
        Me.grpProduct.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.grpProduct, "grpProduct")
        Me.grpProduct.Name = "grpProduct"
        Me.grpProduct.TabStop = False
        '
        'cmdBrowse
        '
        resources.ApplyResources(Me.cmdBrowse, "cmdBrowse")
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'txtSku
        '
        Me.txtSku.BindingEditable = True
        Me.txtSku.BusinessObjectEvaluated = True
        resources.ApplyResources(Me.txtSku, "txtSku")
        Me.txtSku.Name = "txtSku"
        '
        'Label1
        '
        Me.Label1.IgnoreManageReadOnlyState = True
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.Label1.ParentContainer = Me
        '
        'grpProductInfo
        '
        Me.grpProductInfo.Controls.Add(Me.grpPhoto)
        Me.grpProductInfo.Controls.Add(Me.Label7)
        Me.grpProductInfo.Controls.Add(Me.Label6)
        Me.grpProductInfo.Controls.Add(Me.Label2)
        Me.grpProductInfo.Controls.Add(Me.Label5)
        Me.grpProductInfo.Controls.Add(Me.Label4)
        Me.grpProductInfo.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.grpProductInfo, "grpProductInfo")
        Me.grpProductInfo.Name = "grpProductInfo"
        Me.grpProductInfo.TabStop = False
        '
        'grpPhoto
        '
        Me.grpPhoto.Controls.Add(Me.picPhoto)
        resources.ApplyResources(Me.grpPhoto, "grpPhoto")
        Me.grpPhoto.Name = "grpPhoto"
        Me.grpPhoto.TabStop = False
        '
        'picPhoto
        '
        resources.ApplyResources(Me.picPhoto, "picPhoto")
        Me.picPhoto.Name = "picPhoto"
        Me.picPhoto.TabStop = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BindingField = "prod_name"
        Me.Label7.BusinessObject = Me.ProductsTemp
        Me.Label7.IgnoreManageReadOnlyState = True
        Me.Label7.Name = "Label7"
        Me.Label7.ParentContainer = Me
        '
        'ProductsTemp
        '
        Me.ProductsTemp.ParentContainer = Me
        Me.ProductsTemp.SynchronizingObject = Me
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BindingField = "prod_price"
        Me.Label6.BindingFormat = "C"
        Me.Label6.BusinessObject = Me.ProductsTemp
        Me.Label6.IgnoreManageReadOnlyState = True
        Me.Label6.Name = "Label6"
        Me.Label6.ParentContainer = Me
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BindingField = "prod_pk"
        Me.Label2.BusinessObject = Me.ProductsTemp
        Me.Label2.IgnoreManageReadOnlyState = True
        Me.Label2.Name = "Label2"
        Me.Label2.ParentContainer = Me
        '
        'Label5
        '
        Me.Label5.IgnoreManageReadOnlyState = True
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.Label5.ParentContainer = Me
        '
        'Label4
        '
        Me.Label4.IgnoreManageReadOnlyState = True
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.Label4.ParentContainer = Me
        '
        'Label3
        '
        Me.Label3.IgnoreManageReadOnlyState = True
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.Label3.ParentContainer = Me
        '
        'grpQuantity
        '
        Me.grpQuantity.Controls.Add(Me.nudQuantity)
        Me.grpQuantity.Controls.Add(Me.lblSubtotal)
        Me.grpQuantity.Controls.Add(Me.Label9)
        Me.grpQuantity.Controls.Add(Me.Label8)
        resources.ApplyResources(Me.grpQuantity, "grpQuantity")
        Me.grpQuantity.Name = "grpQuantity"
        Me.grpQuantity.TabStop = False
        '
        'nudQuantity
        '
        Me.nudQuantity.BindingField = "orit_quantity"
        Me.nudQuantity.BusinessObject = Me.OrderItems
        Me.nudQuantity.BusinessObjectEvaluated = True
        resources.ApplyResources(Me.nudQuantity, "nudQuantity")
        Me.nudQuantity.Name = "nudQuantity"
        Me.nudQuantity.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'OrderItems
        '
        Me.OrderItems.ParentContainer = Me
        Me.OrderItems.SynchronizingObject = Me
        '
        'lblSubtotal
        '
        resources.ApplyResources(Me.lblSubtotal, "lblSubtotal")
        Me.lblSubtotal.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblSubtotal.IgnoreManageReadOnlyState = True
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.ParentContainer = Me
        '
        'Label9
        '
        Me.Label9.IgnoreManageReadOnlyState = True
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.Label9.ParentContainer = Me
        '
        'Label8
        '
        Me.Label8.IgnoreManageReadOnlyState = True
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.Label8.ParentContainer = Me
        '
        'Products
        '
        Me.Products.ParentContainer = Me
        Me.Products.SynchronizingObject = Me
        '
        'grpFinish
        '
        Me.grpFinish.Controls.Add(Me.cmdOK)
        Me.grpFinish.Controls.Add(Me.cmdCancel)
        resources.ApplyResources(Me.grpFinish, "grpFinish")
        Me.grpFinish.Name = "grpFinish"
        Me.grpFinish.TabStop = False
        '
        'cmdOK
        '
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.ParentContainer = Me
        '
        'cmdCancel
        '
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.ParentContainer = Me
        '
        'ProductBrowse
        '
        Me.ProductBrowse.BrowseResultsImageList = Me.imgBrowse
        BrowseColumnItem1.ColumnHeaderText = ""
        BrowseColumnItem1.ColumnHeaderWidth = 24
        BrowseColumnItem1.ColumnTextAlignment = System.Windows.Forms.HorizontalAlignment.Left
        BrowseColumnItem1.DefaultSort = System.Windows.Forms.SortOrder.None
        BrowseColumnItem1.FormatString = ""
        BrowseColumnItem1.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
        BrowseColumnItem1.RegExPattern = ""
        BrowseColumnItem1.RegExReplacementValue = ""
        BrowseColumnItem2.ColumnHeaderText = "Product ID"
        BrowseColumnItem2.ColumnHeaderWidth = 65
        BrowseColumnItem2.ColumnTextAlignment = System.Windows.Forms.HorizontalAlignment.Left
        BrowseColumnItem2.DefaultSort = System.Windows.Forms.SortOrder.None
        BrowseColumnItem2.FormatString = "{0}"
        BrowseColumnItem2.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
        BrowseColumnItem2.RegExPattern = ""
        BrowseColumnItem2.RegExReplacementValue = ""
        BrowseColumnItem3.ColumnHeaderText = "SKU"
        BrowseColumnItem3.ColumnHeaderWidth = 85
        BrowseColumnItem3.ColumnTextAlignment = System.Windows.Forms.HorizontalAlignment.Left
        BrowseColumnItem3.DefaultSort = System.Windows.Forms.SortOrder.None
        BrowseColumnItem3.FormatString = "{1}"
        BrowseColumnItem3.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
        BrowseColumnItem3.RegExPattern = ""
        BrowseColumnItem3.RegExReplacementValue = ""
        BrowseColumnItem4.ColumnHeaderText = "Product Name"
        BrowseColumnItem4.ColumnHeaderWidth = 180
        BrowseColumnItem4.ColumnTextAlignment = System.Windows.Forms.HorizontalAlignment.Left
        BrowseColumnItem4.DefaultSort = System.Windows.Forms.SortOrder.None
        BrowseColumnItem4.FormatString = "{2}"
        BrowseColumnItem4.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
        BrowseColumnItem4.RegExPattern = ""
        BrowseColumnItem4.RegExReplacementValue = ""
        BrowseColumnItem5.ColumnHeaderText = "Price Ea."
        BrowseColumnItem5.ColumnHeaderWidth = 75
        BrowseColumnItem5.ColumnTextAlignment = System.Windows.Forms.HorizontalAlignment.Left
        BrowseColumnItem5.DefaultSort = System.Windows.Forms.SortOrder.None
        BrowseColumnItem5.FormatString = "{3:C}"
        BrowseColumnItem5.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
        BrowseColumnItem5.RegExPattern = ""
        BrowseColumnItem5.RegExReplacementValue = ""
        BrowseColumnItem6.ColumnHeaderText = "Active?"
        BrowseColumnItem6.ColumnHeaderWidth = 60
        BrowseColumnItem6.ColumnTextAlignment = System.Windows.Forms.HorizontalAlignment.Left
        BrowseColumnItem6.DefaultSort = System.Windows.Forms.SortOrder.None
        BrowseColumnItem6.FormatString = "N/A"
        BrowseColumnItem6.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.CustomFromEvent
        BrowseColumnItem6.RegExPattern = ""
        BrowseColumnItem6.RegExReplacementValue = ""
        BrowseResultsPopulationSettings1.BrowseColumns.AddRange(New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem() {BrowseColumnItem1, BrowseColumnItem2, BrowseColumnItem3, BrowseColumnItem4, BrowseColumnItem5, BrowseColumnItem6})
        BrowseResultsPopulationSettings1.DisplayFieldNames.AddRange(New String() {"prod_pk", "prod_SKU", "prod_Name", "prod_Price"})
        Me.ProductBrowse.BrowseResultsLayout = BrowseResultsPopulationSettings1
        Me.ProductBrowse.BusinessObjectToPopulate = Me.ProductsTemp
        Me.ProductBrowse.BusinessObjectType = "SampleCRMApplication.ProductsBO"
        BrowseDialogLayoutSettings1.AllowFormResize = False
        BrowseDialogLayoutSettings1.BottomPanelContents = MicroFour.StrataFrame.UI.BrowseDialogLayoutType.None
        BrowseDialogLayoutSettings1.FormSize = New System.Drawing.Size(774, 557)
        BrowseDialogLayoutSettings1.LeftSplitterDistance = 182
        BrowseDialogLayoutSettings1.ShowBottomPanel = True
        BrowseDialogLayoutSettings1.ShowSidePanel = True
        BrowseDialogLayoutSettings1.SidePanelContents = MicroFour.StrataFrame.UI.BrowseDialogLayoutType.Institutional
        BrowseDialogLayoutSettings1.SideSplitterDistance = 551
        BrowseDialogLayoutSettings1.TopPanelContents = MicroFour.StrataFrame.UI.BrowseDialogLayoutType.BasicSearch
        Me.ProductBrowse.FormLayout = BrowseDialogLayoutSettings1
        Me.ProductBrowse.HeaderDetailText = "Search for the specified product below."
        Me.ProductBrowse.HeaderTitle = "Products Browse"
        Me.ProductBrowse.InformationPanel = "SampleCRMApplication.ProductsInfoPanel"
        SearchFieldItem7.AllowAdvanced = True
        SearchFieldItem7.DefaultSearchStyle = MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.Contains
        SearchFieldItem7.EnumType = ""
        SearchFieldItem7.FieldLabelText = "SKU"
        SearchFieldItem7.FieldMask = ""
        SearchFieldItem7.FieldName = "prod_SKU"
        SearchFieldItem7.InitialValue = ""
        SearchFieldItem7.Visible = True
        SearchFieldItem8.AllowAdvanced = True
        SearchFieldItem8.DefaultSearchStyle = MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.Contains
        SearchFieldItem8.EnumType = ""
        SearchFieldItem8.FieldLabelText = "Product Name:"
        SearchFieldItem8.FieldMask = ""
        SearchFieldItem8.FieldName = "prod_Name"
        SearchFieldItem8.InitialValue = ""
        SearchFieldItem8.Visible = True
        SearchFieldItem9.AllowAdvanced = True
        SearchFieldItem9.DefaultSearchStyle = MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.GreaterThan
        SearchFieldItem9.EnumType = ""
        SearchFieldItem9.FieldLabelText = "Price >"
        SearchFieldItem9.FieldMask = ""
        SearchFieldItem9.FieldName = "prod_Price"
        SearchFieldItem9.InitialValue = ""
        SearchFieldItem9.Visible = True
        SearchFieldItem10.AllowAdvanced = True
        SearchFieldItem10.DefaultSearchStyle = MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.LessThan
        SearchFieldItem10.EnumType = ""
        SearchFieldItem10.FieldLabelText = "Price <"
        SearchFieldItem10.FieldMask = ""
        SearchFieldItem10.FieldName = "prod_Price"
        SearchFieldItem10.InitialValue = ""
        SearchFieldItem10.Visible = True
        Me.ProductBrowse.SearchFields.AddRange(New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem() {SearchFieldItem7, SearchFieldItem8, SearchFieldItem9, SearchFieldItem10})
        '
        'imgBrowse
        '
        Me.imgBrowse.ImageStream = CType(resources.GetObject("imgBrowse.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgBrowse.TransparentColor = System.Drawing.Color.Transparent
        Me.imgBrowse.Images.SetKeyName(0, "delete2.png")
        Me.imgBrowse.Images.SetKeyName(1, "check2.png")
        '
        '$this
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoShowSaveChangesMessage = False
        Me.Controls.Add(Me.grpFinish)
        Me.Controls.Add(Me.grpQuantity)
        Me.Controls.Add(Me.grpProductInfo)
        Me.Controls.Add(Me.grpProduct)
        Me.Controls.Add(Me.GradientFormHeader1)
        Me.MaximizeBox = False
        Me.Name = "OrderItemEntry"
        Me.PrimaryBusinessObject = Me.Products
        Me.grpProduct.ResumeLayout(False)
        Me.grpProduct.PerformLayout()
        Me.grpProductInfo.ResumeLayout(False)
        Me.grpProductInfo.PerformLayout()
        Me.grpPhoto.ResumeLayout(False)
        CType(Me.picPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpQuantity.ResumeLayout(False)
        Me.grpQuantity.PerformLayout()
        CType(Me.nudQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFinish.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GradientFormHeader1 As MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader
    Friend WithEvents grpProduct As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Friend WithEvents txtSku As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents grpProductInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label6 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label2 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label5 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label4 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label3 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents grpPhoto As System.Windows.Forms.GroupBox
    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents grpQuantity As System.Windows.Forms.GroupBox
    Friend WithEvents lblSubtotal As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label9 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label8 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents grpFinish As System.Windows.Forms.GroupBox
    Friend WithEvents Products As ProductsBO
    Friend WithEvents OrderItems As OrderItemsBO
    Friend WithEvents ProductsTemp As ProductsBO
    Friend WithEvents cmdCancel As MicroFour.StrataFrame.UI.Windows.Forms.Button
    Friend WithEvents cmdOK As MicroFour.StrataFrame.UI.Windows.Forms.Button
    Friend WithEvents nudQuantity As MicroFour.StrataFrame.UI.Windows.Forms.NumericUpDown
    Friend WithEvents ProductBrowse As MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialog
    Friend WithEvents imgBrowse As System.Windows.Forms.ImageList
End Class
