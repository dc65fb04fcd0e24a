<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OrderEntry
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OrderEntry))
        Dim DetailWindowItem5 As MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem = New MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem
        Dim DetailWindowItem6 As MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem = New MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem
        Dim DetailWindowItem7 As MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem = New MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem
        Dim DetailWindowItem8 As MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem = New MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem
        Dim DetailWindowItem9 As MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem = New MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem
        Dim DetailWindowItem10 As MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem = New MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem
        Dim ListViewPopulationSettings1 As MicroFour.StrataFrame.UI.ListViewPopulationSettings = New MicroFour.StrataFrame.UI.ListViewPopulationSettings
        Dim ListViewPopulationColumn1 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn
        Dim ListViewPopulationColumn2 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn
        Dim ListViewPopulationColumn3 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn
        Dim ListViewPopulationColumn4 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn
        Dim ListViewPopulationColumn5 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn
        Dim ListViewPopulationColumn6 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn
        Dim ListViewPopulationColumn7 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn
        Dim DetailWindowItem1 As MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem = New MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem
        Dim DetailWindowItem2 As MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem = New MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem
        Dim DetailWindowItem3 As MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem = New MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem
        Dim BusinessObjectTranslationItem1 As MicroFour.StrataFrame.UI.Windows.Forms.BusinessObjectTranslationItem = New MicroFour.StrataFrame.UI.Windows.Forms.BusinessObjectTranslationItem
        Dim BusinessObjectTranslationItem2 As MicroFour.StrataFrame.UI.Windows.Forms.BusinessObjectTranslationItem = New MicroFour.StrataFrame.UI.Windows.Forms.BusinessObjectTranslationItem
        Dim BrowseDialogLayoutSettings1 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialogLayoutSettings = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialogLayoutSettings
        Me.GradientFormHeader1 = New MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader(Me.components)
        Me.Customers = New SampleCRMApplication.CustomersBO(Me.components)
        Me.grpCustomerInfo = New MicroFour.StrataFrame.UI.Windows.Forms.GroupBox
        Me.dwCustomerInfo = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedDetailWindow
        Me.cmdNew = New MicroFour.StrataFrame.UI.Windows.Forms.Button
        Me.cmdSave = New MicroFour.StrataFrame.UI.Windows.Forms.Button
        Me.cmdCancel = New MicroFour.StrataFrame.UI.Windows.Forms.Button
        Me.grpOrderItems = New MicroFour.StrataFrame.UI.Windows.Forms.GroupBox
        Me.lvOrderDetail = New MicroFour.StrataFrame.UI.Windows.Forms.ListView
        Me.colOrderPK = New System.Windows.Forms.ColumnHeader
        Me.colProductID = New System.Windows.Forms.ColumnHeader
        Me.colProductName = New System.Windows.Forms.ColumnHeader
        Me.colProductDesc = New System.Windows.Forms.ColumnHeader
        Me.colProductQty = New System.Windows.Forms.ColumnHeader
        Me.colProductPrice = New System.Windows.Forms.ColumnHeader
        Me.colSubtotal = New System.Windows.Forms.ColumnHeader
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsiAdd = New System.Windows.Forms.ToolStripButton
        Me.tsiEdit = New System.Windows.Forms.ToolStripButton
        Me.tsiDelete = New System.Windows.Forms.ToolStripButton
        Me.grpOrderDetail = New MicroFour.StrataFrame.UI.Windows.Forms.GroupBox
        Me.dwOrderInfo = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedDetailWindow
        Me.Orders = New SampleCRMApplication.OrdersBO(Me.components)
        Me.OrderItems = New SampleCRMApplication.OrderItemsBO(Me.components)
        Me.Products = New SampleCRMApplication.ProductsBO(Me.components)
        Me.OrderItemChildForm = New MicroFour.StrataFrame.UI.Windows.Forms.ChildFormDialog(Me.components)
        Me.CustomerBrowseDialog1 = New SampleCRMApplication.CustomerBrowseDialog(Me.components)
        Me.imgBrowse = New System.Windows.Forms.ImageList(Me.components)
        Me.grpCustomerInfo.SuspendLayout()
        Me.grpOrderItems.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.grpOrderDetail.SuspendLayout()
        Me.SuspendLayout()
        '
        'GradientFormHeader1
        '
        Me.GradientFormHeader1.DetailText = "Enter order details below."
        Me.GradientFormHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GradientFormHeader1.HeaderImage = CType(resources.GetObject("GradientFormHeader1.HeaderImage"), System.Drawing.Image)
        Me.GradientFormHeader1.Location = New System.Drawing.Point(0, 0)
        Me.GradientFormHeader1.Name = "GradientFormHeader1"
        Me.GradientFormHeader1.PropertyToLocalize = "Title"
        Me.GradientFormHeader1.Size = New System.Drawing.Size(680, 60)
        Me.GradientFormHeader1.TabIndex = 0
        Me.GradientFormHeader1.TabStop = False
        Me.GradientFormHeader1.Title = "Order Entry"
        '
        'Customers
        '
        Me.Customers.ParentContainer = Me
        Me.Customers.SynchronizingObject = Me
        '
        'grpCustomerInfo
        '
        Me.grpCustomerInfo.Controls.Add(Me.dwCustomerInfo)
        Me.grpCustomerInfo.IgnoreManageReadOnlyState = True
        Me.grpCustomerInfo.Location = New System.Drawing.Point(6, 63)
        Me.grpCustomerInfo.Name = "grpCustomerInfo"
        Me.grpCustomerInfo.ParentContainer = Me
        Me.grpCustomerInfo.Size = New System.Drawing.Size(331, 136)
        Me.grpCustomerInfo.TabIndex = 2
        Me.grpCustomerInfo.TabStop = False
        Me.grpCustomerInfo.Text = "Customer Info"
        '
        'dwCustomerInfo
        '
        Me.dwCustomerInfo.DescriptionColumnWidth = 90
        Me.dwCustomerInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dwCustomerInfo.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DetailWindowItem5.Description = "Customer ID:"
        DetailWindowItem5.Name = "CustomerID"
        DetailWindowItem5.Value = "..."
        DetailWindowItem6.Description = "Name:"
        DetailWindowItem6.Name = "CustomerName"
        DetailWindowItem6.Value = "..."
        DetailWindowItem7.Description = "Address:"
        DetailWindowItem7.Name = "Address1"
        DetailWindowItem7.Value = "..."
        DetailWindowItem8.Description = ChrW(160)
        DetailWindowItem8.Name = "Address2"
        DetailWindowItem8.Value = ""
        DetailWindowItem9.Description = ChrW(160)
        DetailWindowItem9.Name = "Address3"
        DetailWindowItem9.Value = ""
        DetailWindowItem10.Description = ChrW(160)
        DetailWindowItem10.Name = "Address4"
        DetailWindowItem10.Value = ""
        Me.dwCustomerInfo.Items.AddRange(New MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem() {DetailWindowItem5, DetailWindowItem6, DetailWindowItem7, DetailWindowItem8, DetailWindowItem9, DetailWindowItem10})
        Me.dwCustomerInfo.Location = New System.Drawing.Point(3, 16)
        Me.dwCustomerInfo.Name = "dwCustomerInfo"
        Me.dwCustomerInfo.ParentContainer = Me
        Me.dwCustomerInfo.Size = New System.Drawing.Size(325, 117)
        Me.dwCustomerInfo.TabIndex = 7
        '
        'cmdNew
        '
        Me.cmdNew.Image = CType(resources.GetObject("cmdNew.Image"), System.Drawing.Image)
        Me.cmdNew.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdNew.Location = New System.Drawing.Point(6, 413)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.ParentContainer = Me
        Me.cmdNew.Size = New System.Drawing.Size(107, 45)
        Me.cmdNew.TabIndex = 3
        Me.cmdNew.Text = "New Order"
        Me.cmdNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'cmdSave
        '
        Me.cmdSave.Enabled = False
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSave.Location = New System.Drawing.Point(454, 413)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.ParentContainer = Me
        Me.cmdSave.Size = New System.Drawing.Size(107, 45)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "Save"
        Me.cmdSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'cmdCancel
        '
        Me.cmdCancel.Enabled = False
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.Location = New System.Drawing.Point(567, 413)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.ParentContainer = Me
        Me.cmdCancel.Size = New System.Drawing.Size(107, 45)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'grpOrderItems
        '
        Me.grpOrderItems.Controls.Add(Me.lvOrderDetail)
        Me.grpOrderItems.Controls.Add(Me.ToolStrip1)
        Me.grpOrderItems.Enabled = False
        Me.grpOrderItems.IgnoreManageReadOnlyState = True
        Me.grpOrderItems.Location = New System.Drawing.Point(6, 202)
        Me.grpOrderItems.Name = "grpOrderItems"
        Me.grpOrderItems.ParentContainer = Me
        Me.grpOrderItems.Size = New System.Drawing.Size(668, 205)
        Me.grpOrderItems.TabIndex = 6
        Me.grpOrderItems.TabStop = False
        Me.grpOrderItems.Text = "Order Items"
        '
        'lvOrderDetail
        '
        Me.lvOrderDetail.CausesValidation = False
        Me.lvOrderDetail.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colOrderPK, Me.colProductID, Me.colProductName, Me.colProductDesc, Me.colProductQty, Me.colProductPrice, Me.colSubtotal})
        Me.lvOrderDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvOrderDetail.FullRowSelect = True
        Me.lvOrderDetail.HideSelection = False
        Me.lvOrderDetail.Location = New System.Drawing.Point(3, 41)
        Me.lvOrderDetail.MultiSelect = False
        Me.lvOrderDetail.Name = "lvOrderDetail"
        Me.lvOrderDetail.ParentContainer = Me
        Me.lvOrderDetail.PopulateOnFormLoad = MicroFour.StrataFrame.UI.PopulateOnLoadOptions.DoNotPopulate
        ListViewPopulationSettings1.BusinessObjectType = "SampleCRMApplication.OrderItemsBO"
        ListViewPopulationSettings1.DisplayFieldNames.AddRange(New String() {"orit_or_pk", "orit_prod_pk", "orit_quantity"})
        ListViewPopulationColumn1.FormatString = "{0}"
        ListViewPopulationColumn1.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.UseValueFormat
        ListViewPopulationColumn2.FormatString = "{1}"
        ListViewPopulationColumn2.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.UseValueFormat
        ListViewPopulationColumn3.FormatString = "N/A"
        ListViewPopulationColumn3.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.UseFormatOnly
        ListViewPopulationColumn4.FormatString = "N/A"
        ListViewPopulationColumn4.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.UseFormatOnly
        ListViewPopulationColumn5.FormatString = "{2}"
        ListViewPopulationColumn5.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.UseValueFormat
        ListViewPopulationColumn6.FormatString = "N/A"
        ListViewPopulationColumn6.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.UseFormatOnly
        ListViewPopulationColumn7.FormatString = "N/A"
        ListViewPopulationColumn7.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.UseFormatOnly
        ListViewPopulationSettings1.FormatColumns.AddRange(New MicroFour.StrataFrame.UI.ListViewPopulationColumn() {ListViewPopulationColumn1, ListViewPopulationColumn2, ListViewPopulationColumn3, ListViewPopulationColumn4, ListViewPopulationColumn5, ListViewPopulationColumn6, ListViewPopulationColumn7})
        ListViewPopulationSettings1.FormatString = "{0}"
        ListViewPopulationSettings1.MethodToExecute = "CopyDataFrom;MicroFour.StrataFrame.Business.BusinessLayerBase, MicroFour.StrataFrame.Business.BusinessCloneDataType"
        ListViewPopulationSettings1.ValueMember = "orit_pk"
        Me.lvOrderDetail.PopulationDataSourceSettings = ListViewPopulationSettings1
        Me.lvOrderDetail.Size = New System.Drawing.Size(662, 161)
        Me.lvOrderDetail.TabIndex = 2
        Me.lvOrderDetail.UseCompatibleStateImageBehavior = False
        Me.lvOrderDetail.View = System.Windows.Forms.View.Details
        '
        'colOrderPK
        '
        Me.colOrderPK.Name = "colOrderPK"
        Me.colOrderPK.Text = "Order ID"
        '
        'colProductID
        '
        Me.colProductID.Name = "colProductID"
        Me.colProductID.Text = "Product ID"
        Me.colProductID.Width = 70
        '
        'colProductName
        '
        Me.colProductName.Name = "colProductName"
        Me.colProductName.Text = "Product"
        Me.colProductName.Width = 185
        '
        'colProductDesc
        '
        Me.colProductDesc.Name = "colProductDesc"
        Me.colProductDesc.Text = "Product Description"
        Me.colProductDesc.Width = 110
        '
        'colProductQty
        '
        Me.colProductQty.Name = "colProductQty"
        Me.colProductQty.Text = "Qty."
        '
        'colProductPrice
        '
        Me.colProductPrice.Name = "colProductPrice"
        Me.colProductPrice.Text = "Price Ea."
        Me.colProductPrice.Width = 75
        '
        'colSubtotal
        '
        Me.colSubtotal.Name = "colSubtotal"
        Me.colSubtotal.Text = "Subtotal"
        Me.colSubtotal.Width = 75
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsiAdd, Me.tsiEdit, Me.tsiDelete})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 16)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(662, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsiAdd
        '
        Me.tsiAdd.Image = CType(resources.GetObject("tsiAdd.Image"), System.Drawing.Image)
        Me.tsiAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiAdd.Name = "tsiAdd"
        Me.tsiAdd.Size = New System.Drawing.Size(46, 22)
        Me.tsiAdd.Text = "Add"
        '
        'tsiEdit
        '
        Me.tsiEdit.Enabled = False
        Me.tsiEdit.Image = CType(resources.GetObject("tsiEdit.Image"), System.Drawing.Image)
        Me.tsiEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiEdit.Name = "tsiEdit"
        Me.tsiEdit.Size = New System.Drawing.Size(45, 22)
        Me.tsiEdit.Text = "Edit"
        '
        'tsiDelete
        '
        Me.tsiDelete.Enabled = False
        Me.tsiDelete.Image = CType(resources.GetObject("tsiDelete.Image"), System.Drawing.Image)
        Me.tsiDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsiDelete.Name = "tsiDelete"
        Me.tsiDelete.Size = New System.Drawing.Size(58, 22)
        Me.tsiDelete.Text = "Delete"
        '
        'grpOrderDetail
        '
        Me.grpOrderDetail.Controls.Add(Me.dwOrderInfo)
        Me.grpOrderDetail.IgnoreManageReadOnlyState = True
        Me.grpOrderDetail.Location = New System.Drawing.Point(343, 63)
        Me.grpOrderDetail.Name = "grpOrderDetail"
        Me.grpOrderDetail.ParentContainer = Me
        Me.grpOrderDetail.Size = New System.Drawing.Size(331, 136)
        Me.grpOrderDetail.TabIndex = 8
        Me.grpOrderDetail.TabStop = False
        Me.grpOrderDetail.Text = "Order Info"
        '
        'dwOrderInfo
        '
        Me.dwOrderInfo.DescriptionColumnWidth = 90
        Me.dwOrderInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dwOrderInfo.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DetailWindowItem1.Description = "Order ID:"
        DetailWindowItem1.Name = "OrderID"
        DetailWindowItem1.Value = "..."
        DetailWindowItem2.Description = "Date:"
        DetailWindowItem2.Name = "OrderDate"
        DetailWindowItem2.Value = "..."
        DetailWindowItem3.Description = "Total:"
        DetailWindowItem3.Name = "OrderTotal"
        DetailWindowItem3.Value = "..."
        DetailWindowItem3.ValueBold = True
        DetailWindowItem3.ValueColor = System.Drawing.Color.ForestGreen
        Me.dwOrderInfo.Items.AddRange(New MicroFour.StrataFrame.UI.Windows.Forms.DetailWindowItem() {DetailWindowItem1, DetailWindowItem2, DetailWindowItem3})
        Me.dwOrderInfo.Location = New System.Drawing.Point(3, 16)
        Me.dwOrderInfo.Name = "dwOrderInfo"
        Me.dwOrderInfo.ParentContainer = Me
        Me.dwOrderInfo.Size = New System.Drawing.Size(325, 117)
        Me.dwOrderInfo.TabIndex = 7
        '
        'Orders
        '
        Me.Orders.ParentBusinessObject = Me.Customers
        Me.Orders.ParentContainer = Me
        Me.Orders.SynchronizingObject = Me
        '
        'OrderItems
        '
        Me.OrderItems.ParentBusinessObject = Me.Orders
        Me.OrderItems.ParentContainer = Me
        Me.OrderItems.SynchronizingObject = Me
        '
        'Products
        '
        Me.Products.ParentContainer = Me
        Me.Products.SynchronizingObject = Me
        '
        'OrderItemChildForm
        '
        BusinessObjectTranslationItem1.DestinationBusinessObject = "OrderItemEntry.OrderItems"
        BusinessObjectTranslationItem1.SourceBusinessObject = "OrderEntry.OrderItems"
        BusinessObjectTranslationItem2.DestinationBusinessObject = "OrderItemEntry.Products"
        BusinessObjectTranslationItem2.SourceBusinessObject = "OrderEntry.Products"
        Me.OrderItemChildForm.BusinessObjectTranslations.AddRange(New MicroFour.StrataFrame.UI.Windows.Forms.BusinessObjectTranslationItem() {BusinessObjectTranslationItem1, BusinessObjectTranslationItem2})
        Me.OrderItemChildForm.ChildForm = "SampleCRMApplication.OrderItemEntry"
        Me.OrderItemChildForm.ParentForm = Me
        '
        'CustomerBrowseDialog1
        '
        Me.CustomerBrowseDialog1.BrowseResultsImageList = Me.imgBrowse
        Me.CustomerBrowseDialog1.BusinessObjectToPopulate = Me.Customers
        Me.CustomerBrowseDialog1.BusinessObjectType = "SampleCRMApplication.CustomersBO"
        BrowseDialogLayoutSettings1.AllowFormResize = True
        BrowseDialogLayoutSettings1.BottomPanelContents = MicroFour.StrataFrame.UI.BrowseDialogLayoutType.EmptyPanel
        BrowseDialogLayoutSettings1.FormSize = New System.Drawing.Size(736, 564)
        BrowseDialogLayoutSettings1.LeftSplitterDistance = 188
        BrowseDialogLayoutSettings1.ShowBottomPanel = True
        BrowseDialogLayoutSettings1.ShowSidePanel = True
        BrowseDialogLayoutSettings1.SidePanelContents = MicroFour.StrataFrame.UI.BrowseDialogLayoutType.Resultset
        BrowseDialogLayoutSettings1.SideSplitterDistance = 452
        BrowseDialogLayoutSettings1.TopPanelContents = MicroFour.StrataFrame.UI.BrowseDialogLayoutType.Criteria
        Me.CustomerBrowseDialog1.FormLayout = BrowseDialogLayoutSettings1
        Me.CustomerBrowseDialog1.HeaderDetailText = "Enter the search criteria below to find the desired customer records."
        Me.CustomerBrowseDialog1.HeaderImage = CType(resources.GetObject("CustomerBrowseDialog1.HeaderImage"), System.Drawing.Image)
        Me.CustomerBrowseDialog1.HeaderTitle = "Customer Browse"
        Me.CustomerBrowseDialog1.InformationPanel = "SampleCRMApplication.CustomersBrowseInfo"
        '
        'imgBrowse
        '
        Me.imgBrowse.ImageStream = CType(resources.GetObject("imgBrowse.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgBrowse.TransparentColor = System.Drawing.Color.Transparent
        Me.imgBrowse.Images.SetKeyName(0, "User 4.png")
        '
        'OrderEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 465)
        Me.Controls.Add(Me.grpOrderDetail)
        Me.Controls.Add(Me.grpOrderItems)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.grpCustomerInfo)
        Me.Controls.Add(Me.GradientFormHeader1)
        Me.MaximizeBox = False
        Me.Name = "OrderEntry"
        Me.PrimaryBusinessObject = Me.Customers
        Me.Text = ChrW(160)
        Me.grpCustomerInfo.ResumeLayout(False)
        Me.grpOrderItems.ResumeLayout(False)
        Me.grpOrderItems.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.grpOrderDetail.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GradientFormHeader1 As MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader
    Friend WithEvents Customers As SampleCRMApplication.CustomersBO
    Friend WithEvents grpCustomerInfo As MicroFour.StrataFrame.UI.Windows.Forms.GroupBox
    Friend WithEvents cmdCancel As MicroFour.StrataFrame.UI.Windows.Forms.Button
    Friend WithEvents cmdSave As MicroFour.StrataFrame.UI.Windows.Forms.Button
    Friend WithEvents cmdNew As MicroFour.StrataFrame.UI.Windows.Forms.Button
    Friend WithEvents grpOrderItems As MicroFour.StrataFrame.UI.Windows.Forms.GroupBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsiAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsiEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsiDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents grpOrderDetail As MicroFour.StrataFrame.UI.Windows.Forms.GroupBox
    Friend WithEvents dwOrderInfo As MicroFour.StrataFrame.UI.Windows.Forms.ThemedDetailWindow
    Friend WithEvents lvOrderDetail As MicroFour.StrataFrame.UI.Windows.Forms.ListView
    Friend WithEvents colOrderPK As System.Windows.Forms.ColumnHeader
    Friend WithEvents colProductID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colProductName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colProductDesc As System.Windows.Forms.ColumnHeader
    Friend WithEvents colProductQty As System.Windows.Forms.ColumnHeader
    Friend WithEvents colProductPrice As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSubtotal As System.Windows.Forms.ColumnHeader
    Friend WithEvents dwCustomerInfo As MicroFour.StrataFrame.UI.Windows.Forms.ThemedDetailWindow
    Friend WithEvents Orders As SampleCRMApplication.OrdersBO
    Friend WithEvents OrderItems As SampleCRMApplication.OrderItemsBO
    Friend WithEvents Products As SampleCRMApplication.ProductsBO
    Friend WithEvents OrderItemChildForm As MicroFour.StrataFrame.UI.Windows.Forms.ChildFormDialog
    Friend WithEvents CustomerBrowseDialog1 As SampleCRMApplication.CustomerBrowseDialog
    Friend WithEvents imgBrowse As System.Windows.Forms.ImageList
End Class
