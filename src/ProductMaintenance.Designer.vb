<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProductMaintenance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProductMaintenance))
        Dim BrowseRowPopulationSettings8 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseResultsPopulationSettings = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseResultsPopulationSettings()
        Dim BrowseColumnItem1 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem()
        Dim BrowseColumnItem2 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem()
        Dim BrowseColumnItem3 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem()
        Dim BrowseColumnItem4 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem()
        Dim BrowseColumnItem5 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem()
        Dim BrowseColumnItem6 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem()
        Dim BrowseLayoutSettings1 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialogLayoutSettings = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialogLayoutSettings()
        Dim SearchFieldItem9 As MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem = New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem()
        Dim SearchFieldItem10 As MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem = New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem()
        Dim SearchFieldItem11 As MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem = New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem()
        Dim SearchFieldItem12 As MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem = New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem()
        Me.cmdProductImage = New System.Windows.Forms.Button()
        Me.PictureBox1 = New MicroFour.StrataFrame.UI.Windows.Forms.PictureBox()
        Me.grpProductID = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox()
        Me.Label7 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Products = New SampleCRMApplication.ProductsBO(Me.components)
        Me.Label6 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.txtName = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.Label1 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.grpPhoto = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox()
        Me.ProductBrowse = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialog(Me.components)
        Me.imgBrowse = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grpDescription = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox()
        Me.Textbox1 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.grpInfo = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox()
        Me.Label4 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.chkActive = New MicroFour.StrataFrame.UI.Windows.Forms.CheckBox()
        Me.Label3 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.txtSku = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.nudPrice = New MicroFour.StrataFrame.UI.Windows.Forms.NumericUpDown()
        Me.Label2 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.MaintenanceFormToolStrip1 = New MicroFour.StrataFrame.UI.Windows.Forms.MaintenanceFormToolStrip()
        Me.GradientFormHeader1 = New MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpProductID.SuspendLayout()
        Me.grpPhoto.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.grpDescription.SuspendLayout()
        Me.grpInfo.SuspendLayout()
        CType(Me.nudPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdProductImage
        '
        Me.cmdProductImage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdProductImage.Enabled = False
        Me.cmdProductImage.Location = New System.Drawing.Point(2, 163)
        Me.cmdProductImage.Name = "cmdProductImage"
        Me.cmdProductImage.Size = New System.Drawing.Size(132, 23)
        Me.cmdProductImage.TabIndex = 1
        Me.cmdProductImage.Text = "Select Product Image"
        Me.cmdProductImage.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.ErrorImage = CType(resources.GetObject("PictureBox1.ErrorImage"), System.Drawing.Image)
        Me.PictureBox1.ImageLocation = ""
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(4, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 136)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'grpProductID
        '
        Me.grpProductID.Controls.Add(Me.Label7)
        Me.grpProductID.Controls.Add(Me.Label6)
        Me.grpProductID.Location = New System.Drawing.Point(6, 3)
        Me.grpProductID.Name = "grpProductID"
        Me.grpProductID.ParentContainer = Me
        Me.grpProductID.Size = New System.Drawing.Size(330, 56)
        Me.grpProductID.TabIndex = 0
        Me.grpProductID.TabStop = False
        Me.grpProductID.Title = "Product ID"
        Me.grpProductID.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpProductID.TitleHeadingGradientBegin = System.Drawing.SystemColors.GradientInactiveCaption
        Me.grpProductID.TitleHeadingGradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.grpProductID.TitleStyle = MicroFour.StrataFrame.UI.ThemedGroupBoxTitleType.Heading
        Me.grpProductID.TitleTextColor = System.Drawing.SystemColors.Window
        '
        'Label7
        '
        Me.Label7.BindingField = "prod_pk"
        Me.Label7.BusinessObject = Me.Products
        Me.Label7.IgnoreManageReadOnlyState = True
        Me.Label7.Location = New System.Drawing.Point(106, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.ParentContainer = Me
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.TabIndex = 15
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Products
        '
        Me.Products.ParentContainer = Me
        Me.Products.SynchronizingObject = Me
        '
        'Label6
        '
        Me.Label6.IgnoreManageReadOnlyState = True
        Me.Label6.Location = New System.Drawing.Point(3, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.ParentContainer = Me
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Product ID:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtName
        '
        Me.txtName.BindingEditable = True
        Me.txtName.BindingField = "prod_name"
        Me.txtName.BusinessObject = Me.Products
        Me.txtName.BusinessObjectEvaluated = True
        Me.txtName.Location = New System.Drawing.Point(104, 51)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(211, 20)
        Me.txtName.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.IgnoreManageReadOnlyState = True
        Me.Label1.Location = New System.Drawing.Point(3, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.ParentContainer = Me
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Product Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpPhoto
        '
        Me.grpPhoto.Controls.Add(Me.cmdProductImage)
        Me.grpPhoto.Controls.Add(Me.PictureBox1)
        Me.grpPhoto.Location = New System.Drawing.Point(342, 3)
        Me.grpPhoto.Name = "grpPhoto"
        Me.grpPhoto.ParentContainer = Me
        Me.grpPhoto.Size = New System.Drawing.Size(136, 188)
        Me.grpPhoto.TabIndex = 16
        Me.grpPhoto.TabStop = False
        Me.grpPhoto.Title = "Product Image"
        Me.grpPhoto.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPhoto.TitleHeadingGradientBegin = System.Drawing.SystemColors.GradientInactiveCaption
        Me.grpPhoto.TitleHeadingGradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.grpPhoto.TitleStyle = MicroFour.StrataFrame.UI.ThemedGroupBoxTitleType.Heading
        Me.grpPhoto.TitleTextColor = System.Drawing.SystemColors.Window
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
        BrowseColumnItem6.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.ImageKey
        BrowseColumnItem6.RegExPattern = ""
        BrowseColumnItem6.RegExReplacementValue = ""
        BrowseRowPopulationSettings8.BrowseColumns.AddRange(New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem() {BrowseColumnItem1, BrowseColumnItem2, BrowseColumnItem3, BrowseColumnItem4, BrowseColumnItem5, BrowseColumnItem6})
        BrowseRowPopulationSettings8.DisplayFieldNames.AddRange(New String() {"prod_pk", "prod_sku", "prod_name", "prod_price"})
        Me.ProductBrowse.BrowseResultsLayout = BrowseRowPopulationSettings8
        Me.ProductBrowse.BusinessObjectToPopulate = Me.Products
        Me.ProductBrowse.BusinessObjectType = "SampleCRMApplication.ProductsBO"
        BrowseLayoutSettings1.AllowFormResize = False
        BrowseLayoutSettings1.BottomPanelContents = MicroFour.StrataFrame.UI.BrowseDialogLayoutType.BrowseResults
        BrowseLayoutSettings1.FormSize = New System.Drawing.Size(774, 557)
        BrowseLayoutSettings1.LeftSplitterDistance = 182
        BrowseLayoutSettings1.ShowBottomPanel = True
        BrowseLayoutSettings1.ShowSidePanel = True
        BrowseLayoutSettings1.SidePanelContents = MicroFour.StrataFrame.UI.BrowseDialogLayoutType.InformationPanel
        BrowseLayoutSettings1.SideSplitterDistance = 551
        BrowseLayoutSettings1.TopPanelContents = MicroFour.StrataFrame.UI.BrowseDialogLayoutType.SearchFields
        Me.ProductBrowse.FormLayout = BrowseLayoutSettings1
        Me.ProductBrowse.HeaderDetailText = "Search for the specified product below."
        Me.ProductBrowse.HeaderImage = CType(resources.GetObject("ProductBrowse.HeaderImage"), System.Drawing.Image)
        Me.ProductBrowse.HeaderTitle = "Products Browse"
        Me.ProductBrowse.InformationPanel = "SampleCRMApplication.ProductsInfoPanel"
        SearchFieldItem9.AllowAdvanced = True
        SearchFieldItem9.DefaultSearchStyle = MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.Equals
        SearchFieldItem9.EnumType = ""
        SearchFieldItem9.FieldLabelText = "SKU:"
        SearchFieldItem9.FieldMask = ""
        SearchFieldItem9.FieldName = "prod_SKU"
        SearchFieldItem9.InitialValue = ""
        SearchFieldItem9.Visible = True
        SearchFieldItem10.AllowAdvanced = True
        SearchFieldItem10.DefaultSearchStyle = MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.Equals
        SearchFieldItem10.EnumType = ""
        SearchFieldItem10.FieldLabelText = "Name:"
        SearchFieldItem10.FieldMask = ""
        SearchFieldItem10.FieldName = "prod_Name"
        SearchFieldItem10.InitialValue = ""
        SearchFieldItem10.Visible = True
        SearchFieldItem11.AllowAdvanced = True
        SearchFieldItem11.DefaultSearchStyle = MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.IsGreaterThan
        SearchFieldItem11.EnumType = ""
        SearchFieldItem11.FieldLabelText = "Price >:"
        SearchFieldItem11.FieldMask = ""
        SearchFieldItem11.FieldName = "prod_Price"
        SearchFieldItem11.InitialValue = ""
        SearchFieldItem11.Visible = True
        SearchFieldItem12.AllowAdvanced = True
        SearchFieldItem12.DefaultSearchStyle = MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.IsLessThan
        SearchFieldItem12.EnumType = ""
        SearchFieldItem12.FieldLabelText = "Price <:"
        SearchFieldItem12.FieldMask = ""
        SearchFieldItem12.FieldName = "prod_Price"
        SearchFieldItem12.InitialValue = ""
        SearchFieldItem12.Visible = True
        Me.ProductBrowse.SearchFields.AddRange(New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem() {SearchFieldItem9, SearchFieldItem10, SearchFieldItem11, SearchFieldItem12})
        '
        'imgBrowse
        '
        Me.imgBrowse.ImageStream = CType(resources.GetObject("imgBrowse.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgBrowse.TransparentColor = System.Drawing.Color.Transparent
        Me.imgBrowse.Images.SetKeyName(0, "delete2.png")
        Me.imgBrowse.Images.SetKeyName(1, "check2.png")
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Panel1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(485, 320)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 60)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(485, 345)
        Me.ToolStripContainer1.TabIndex = 3
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.MaintenanceFormToolStrip1)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.grpDescription)
        Me.Panel1.Controls.Add(Me.grpInfo)
        Me.Panel1.Controls.Add(Me.grpPhoto)
        Me.Panel1.Controls.Add(Me.grpProductID)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(485, 320)
        Me.Panel1.TabIndex = 0
        '
        'grpDescription
        '
        Me.grpDescription.Controls.Add(Me.Textbox1)
        Me.grpDescription.Location = New System.Drawing.Point(6, 197)
        Me.grpDescription.Name = "grpDescription"
        Me.grpDescription.ParentContainer = Me
        Me.grpDescription.Size = New System.Drawing.Size(472, 117)
        Me.grpDescription.TabIndex = 17
        Me.grpDescription.TabStop = False
        Me.grpDescription.Title = "Product Description"
        Me.grpDescription.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDescription.TitleHeadingGradientBegin = System.Drawing.SystemColors.GradientInactiveCaption
        Me.grpDescription.TitleHeadingGradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.grpDescription.TitleStyle = MicroFour.StrataFrame.UI.ThemedGroupBoxTitleType.Heading
        Me.grpDescription.TitleTextColor = System.Drawing.SystemColors.Window
        '
        'Textbox1
        '
        Me.Textbox1.BindingEditable = True
        Me.Textbox1.BindingField = "prod_desc"
        Me.Textbox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Textbox1.BusinessObject = Me.Products
        Me.Textbox1.BusinessObjectEvaluated = True
        Me.Textbox1.Location = New System.Drawing.Point(5, 25)
        Me.Textbox1.Multiline = True
        Me.Textbox1.Name = "Textbox1"
        Me.Textbox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Textbox1.Size = New System.Drawing.Size(462, 87)
        Me.Textbox1.TabIndex = 0
        '
        'grpInfo
        '
        Me.grpInfo.Controls.Add(Me.Label4)
        Me.grpInfo.Controls.Add(Me.chkActive)
        Me.grpInfo.Controls.Add(Me.Label3)
        Me.grpInfo.Controls.Add(Me.txtSku)
        Me.grpInfo.Controls.Add(Me.nudPrice)
        Me.grpInfo.Controls.Add(Me.Label2)
        Me.grpInfo.Controls.Add(Me.txtName)
        Me.grpInfo.Controls.Add(Me.Label1)
        Me.grpInfo.Location = New System.Drawing.Point(6, 65)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.ParentContainer = Me
        Me.grpInfo.Size = New System.Drawing.Size(330, 126)
        Me.grpInfo.TabIndex = 17
        Me.grpInfo.TabStop = False
        Me.grpInfo.Title = "Product Details"
        Me.grpInfo.TitleFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpInfo.TitleHeadingGradientBegin = System.Drawing.SystemColors.GradientInactiveCaption
        Me.grpInfo.TitleHeadingGradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.grpInfo.TitleStyle = MicroFour.StrataFrame.UI.ThemedGroupBoxTitleType.Heading
        Me.grpInfo.TitleTextColor = System.Drawing.SystemColors.Window
        '
        'Label4
        '
        Me.Label4.IgnoreManageReadOnlyState = True
        Me.Label4.Location = New System.Drawing.Point(3, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.ParentContainer = Me
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Active:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.BindingField = "prod_isactive"
        Me.chkActive.BusinessObject = Me.Products
        Me.chkActive.BusinessObjectEvaluated = True
        Me.chkActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkActive.Location = New System.Drawing.Point(103, 106)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.ParentContainer = Me
        Me.chkActive.Size = New System.Drawing.Size(15, 14)
        Me.chkActive.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.IgnoreManageReadOnlyState = True
        Me.Label3.Location = New System.Drawing.Point(3, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.ParentContainer = Me
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "SKU:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSku
        '
        Me.txtSku.BindingEditable = True
        Me.txtSku.BindingField = "prod_sku"
        Me.txtSku.BusinessObject = Me.Products
        Me.txtSku.BusinessObjectEvaluated = True
        Me.txtSku.Location = New System.Drawing.Point(104, 25)
        Me.txtSku.Name = "txtSku"
        Me.txtSku.Size = New System.Drawing.Size(211, 20)
        Me.txtSku.TabIndex = 20
        '
        'nudPrice
        '
        Me.nudPrice.BindingField = "prod_price"
        Me.nudPrice.BusinessObject = Me.Products
        Me.nudPrice.BusinessObjectEvaluated = True
        Me.nudPrice.DecimalPlaces = 2
        Me.nudPrice.Location = New System.Drawing.Point(104, 77)
        Me.nudPrice.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudPrice.Name = "nudPrice"
        Me.nudPrice.Size = New System.Drawing.Size(120, 20)
        Me.nudPrice.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.IgnoreManageReadOnlyState = True
        Me.Label2.Location = New System.Drawing.Point(3, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.ParentContainer = Me
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Price:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MaintenanceFormToolStrip1
        '
        Me.MaintenanceFormToolStrip1.AllowMerge = False
        Me.MaintenanceFormToolStrip1.BrowseDialog = Me.ProductBrowse
        Me.MaintenanceFormToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MaintenanceFormToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MaintenanceFormToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MaintenanceFormToolStrip1.Name = "MaintenanceFormToolStrip1"
        Me.MaintenanceFormToolStrip1.ParentContainer = Me
        Me.MaintenanceFormToolStrip1.Size = New System.Drawing.Size(485, 25)
        Me.MaintenanceFormToolStrip1.Stretch = True
        Me.MaintenanceFormToolStrip1.TabIndex = 0
        Me.MaintenanceFormToolStrip1.Text = "MaintenanceFormToolStrip1"
        '
        'GradientFormHeader1
        '
        Me.GradientFormHeader1.DetailText = "View, Edit, and Maintain the products below."
        Me.GradientFormHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GradientFormHeader1.HeaderImage = CType(resources.GetObject("GradientFormHeader1.HeaderImage"), System.Drawing.Image)
        Me.GradientFormHeader1.Location = New System.Drawing.Point(0, 0)
        Me.GradientFormHeader1.Name = "GradientFormHeader1"
        Me.GradientFormHeader1.PropertyToLocalize = "Title"
        Me.GradientFormHeader1.Size = New System.Drawing.Size(485, 60)
        Me.GradientFormHeader1.TabIndex = 2
        Me.GradientFormHeader1.TabStop = False
        Me.GradientFormHeader1.Title = "Product Maintenance"
        '
        'ProductMaintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(485, 405)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Controls.Add(Me.GradientFormHeader1)
        Me.Name = "ProductMaintenance"
        Me.PrimaryBusinessObject = Me.Products
        Me.Text = "ProductMaintenance"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpProductID.ResumeLayout(False)
        Me.grpPhoto.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.grpDescription.ResumeLayout(False)
        Me.grpDescription.PerformLayout()
        Me.grpInfo.ResumeLayout(False)
        Me.grpInfo.PerformLayout()
        CType(Me.nudPrice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdProductImage As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As MicroFour.StrataFrame.UI.Windows.Forms.PictureBox
    Friend WithEvents grpProductID As MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox
    Friend WithEvents Label7 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grpDescription As MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox
    Friend WithEvents Textbox1 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents grpInfo As MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox
    Friend WithEvents Label4 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents chkActive As MicroFour.StrataFrame.UI.Windows.Forms.CheckBox
    Friend WithEvents Label3 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents txtSku As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents nudPrice As MicroFour.StrataFrame.UI.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents txtName As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label1 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents grpPhoto As MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox
    Friend WithEvents MaintenanceFormToolStrip1 As MicroFour.StrataFrame.UI.Windows.Forms.MaintenanceFormToolStrip
    Friend WithEvents ProductBrowse As MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialog
    Friend WithEvents imgBrowse As System.Windows.Forms.ImageList
    Friend WithEvents GradientFormHeader1 As MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader
    Friend WithEvents Label6 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Products As SampleCRMApplication.ProductsBO
End Class
