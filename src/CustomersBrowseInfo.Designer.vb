<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomersBrowseInfo
   Inherits MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialogInformationPanel

   'UserControl overrides dispose to clean up the component list.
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
      Dim ListViewPopulationSettings1 As MicroFour.StrataFrame.UI.ListViewPopulationSettings = New MicroFour.StrataFrame.UI.ListViewPopulationSettings
      Dim ListViewPopulationColumn1 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn
      Dim ListViewPopulationColumn2 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn
      Dim ListViewPopulationColumn3 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomersBrowseInfo))
      Me.ThemedGroupBox2 = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox
      Me.txtCountry = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
      Me.Label7 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
      Me.txtZip = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
      Me.Label8 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
      Me.txtState = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
      Me.Label9 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
      Me.txtAddress2 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
      Me.txtCity = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
      Me.Label11 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
      Me.txtAddress1 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox
      Me.Label12 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
      Me.ThemedGroupBox1 = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox
      Me.lstOrders = New MicroFour.StrataFrame.UI.Windows.Forms.ListView
      Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
      Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
      Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
      Me.imgOrders = New System.Windows.Forms.ImageList(Me.components)
      Me.Orders = New SampleCRMApplication.OrdersBO(Me.components)
      Me.OrderItems = New SampleCRMApplication.OrderItemsBO(Me.components)
      Me.Products = New SampleCRMApplication.ProductsBO(Me.components)
      Me.ThemedGroupBox2.SuspendLayout()
      Me.ThemedGroupBox1.SuspendLayout()
      Me.SuspendLayout()
      '
      'ThemedGroupBox2
      '
      Me.ThemedGroupBox2.Controls.Add(Me.txtCountry)
      Me.ThemedGroupBox2.Controls.Add(Me.Label7)
      Me.ThemedGroupBox2.Controls.Add(Me.txtZip)
      Me.ThemedGroupBox2.Controls.Add(Me.Label8)
      Me.ThemedGroupBox2.Controls.Add(Me.txtState)
      Me.ThemedGroupBox2.Controls.Add(Me.Label9)
      Me.ThemedGroupBox2.Controls.Add(Me.txtAddress2)
      Me.ThemedGroupBox2.Controls.Add(Me.txtCity)
      Me.ThemedGroupBox2.Controls.Add(Me.Label11)
      Me.ThemedGroupBox2.Controls.Add(Me.txtAddress1)
      Me.ThemedGroupBox2.Controls.Add(Me.Label12)
      Me.ThemedGroupBox2.Location = New System.Drawing.Point(3, 3)
      Me.ThemedGroupBox2.Name = "ThemedGroupBox2"
      Me.ThemedGroupBox2.ParentContainer = Me
      Me.ThemedGroupBox2.Size = New System.Drawing.Size(258, 192)
      Me.ThemedGroupBox2.TabIndex = 2
      Me.ThemedGroupBox2.Title = "Address"
      Me.ThemedGroupBox2.TitleHeadingGradientBegin = System.Drawing.SystemColors.GradientInactiveCaption
      Me.ThemedGroupBox2.TitleHeadingGradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Vertical
      Me.ThemedGroupBox2.TitleStyle = MicroFour.StrataFrame.UI.ThemedGroupBoxTitleType.BarHeading
      Me.ThemedGroupBox2.TitleTextColor = System.Drawing.SystemColors.ActiveCaptionText
      '
      'txtCountry
      '
      Me.txtCountry.BindingEditable = True
      Me.txtCountry.BusinessObjectEvaluated = True
      Me.txtCountry.Location = New System.Drawing.Point(81, 160)
      Me.txtCountry.Name = "txtCountry"
      Me.txtCountry.Size = New System.Drawing.Size(172, 20)
      Me.txtCountry.TabIndex = 11
      '
      'Label7
      '
      Me.Label7.IgnoreManageReadOnlyState = True
      Me.Label7.Location = New System.Drawing.Point(4, 163)
      Me.Label7.Name = "Label7"
      Me.Label7.ParentContainer = Me
      Me.Label7.Size = New System.Drawing.Size(75, 15)
      Me.Label7.TabIndex = 10
      Me.Label7.Text = "Country:"
      Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'txtZip
      '
      Me.txtZip.BindingEditable = True
      Me.txtZip.BusinessObjectEvaluated = True
      Me.txtZip.Location = New System.Drawing.Point(81, 134)
      Me.txtZip.Name = "txtZip"
      Me.txtZip.Size = New System.Drawing.Size(80, 20)
      Me.txtZip.TabIndex = 9
      '
      'Label8
      '
      Me.Label8.IgnoreManageReadOnlyState = True
      Me.Label8.Location = New System.Drawing.Point(4, 137)
      Me.Label8.Name = "Label8"
      Me.Label8.ParentContainer = Me
      Me.Label8.Size = New System.Drawing.Size(75, 15)
      Me.Label8.TabIndex = 8
      Me.Label8.Text = "Postal Code:"
      Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'txtState
      '
      Me.txtState.BindingEditable = True
      Me.txtState.BusinessObjectEvaluated = True
      Me.txtState.Location = New System.Drawing.Point(81, 108)
      Me.txtState.Name = "txtState"
      Me.txtState.Size = New System.Drawing.Size(172, 20)
      Me.txtState.TabIndex = 7
      '
      'Label9
      '
      Me.Label9.IgnoreManageReadOnlyState = True
      Me.Label9.Location = New System.Drawing.Point(4, 111)
      Me.Label9.Name = "Label9"
      Me.Label9.ParentContainer = Me
      Me.Label9.Size = New System.Drawing.Size(75, 15)
      Me.Label9.TabIndex = 6
      Me.Label9.Text = "State:"
      Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'txtAddress2
      '
      Me.txtAddress2.BindingEditable = True
      Me.txtAddress2.BusinessObjectEvaluated = True
      Me.txtAddress2.Location = New System.Drawing.Point(81, 56)
      Me.txtAddress2.Name = "txtAddress2"
      Me.txtAddress2.Size = New System.Drawing.Size(172, 20)
      Me.txtAddress2.TabIndex = 5
      '
      'txtCity
      '
      Me.txtCity.BindingEditable = True
      Me.txtCity.BusinessObjectEvaluated = True
      Me.txtCity.Location = New System.Drawing.Point(81, 82)
      Me.txtCity.Name = "txtCity"
      Me.txtCity.Size = New System.Drawing.Size(172, 20)
      Me.txtCity.TabIndex = 3
      '
      'Label11
      '
      Me.Label11.IgnoreManageReadOnlyState = True
      Me.Label11.Location = New System.Drawing.Point(4, 85)
      Me.Label11.Name = "Label11"
      Me.Label11.ParentContainer = Me
      Me.Label11.Size = New System.Drawing.Size(75, 15)
      Me.Label11.TabIndex = 2
      Me.Label11.Text = "City:"
      Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'txtAddress1
      '
      Me.txtAddress1.BindingEditable = True
      Me.txtAddress1.BusinessObjectEvaluated = True
      Me.txtAddress1.Location = New System.Drawing.Point(81, 30)
      Me.txtAddress1.Name = "txtAddress1"
      Me.txtAddress1.Size = New System.Drawing.Size(172, 20)
      Me.txtAddress1.TabIndex = 1
      '
      'Label12
      '
      Me.Label12.IgnoreManageReadOnlyState = True
      Me.Label12.Location = New System.Drawing.Point(4, 33)
      Me.Label12.Name = "Label12"
      Me.Label12.ParentContainer = Me
      Me.Label12.Size = New System.Drawing.Size(75, 15)
      Me.Label12.TabIndex = 0
      Me.Label12.Text = "Address:"
      Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
      '
      'ThemedGroupBox1
      '
      Me.ThemedGroupBox1.Controls.Add(Me.lstOrders)
      Me.ThemedGroupBox1.Location = New System.Drawing.Point(3, 201)
      Me.ThemedGroupBox1.Name = "ThemedGroupBox1"
      Me.ThemedGroupBox1.ParentContainer = Me
      Me.ThemedGroupBox1.Size = New System.Drawing.Size(258, 221)
      Me.ThemedGroupBox1.TabIndex = 3
      Me.ThemedGroupBox1.Title = "Purchase History"
      Me.ThemedGroupBox1.TitleHeadingGradientBegin = System.Drawing.SystemColors.GradientInactiveCaption
      Me.ThemedGroupBox1.TitleHeadingGradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Vertical
      Me.ThemedGroupBox1.TitleStyle = MicroFour.StrataFrame.UI.ThemedGroupBoxTitleType.BarHeading
      Me.ThemedGroupBox1.TitleTextColor = System.Drawing.SystemColors.ActiveCaptionText
      '
      'lstOrders
      '
      Me.lstOrders.CausesValidation = False
      Me.lstOrders.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader1, Me.ColumnHeader2})
      Me.lstOrders.FullRowSelect = True
      Me.lstOrders.HideSelection = False
      Me.lstOrders.Location = New System.Drawing.Point(5, 26)
      Me.lstOrders.MultiSelect = False
      Me.lstOrders.Name = "lstOrders"
      Me.lstOrders.ParentContainer = Me
      Me.lstOrders.PopulateOnFormLoad = MicroFour.StrataFrame.UI.PopulateOnLoadOptions.No
      ListViewPopulationColumn1.FormatString = ""
      ListViewPopulationColumn1.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
      ListViewPopulationColumn2.FormatString = "N/A"
      ListViewPopulationColumn2.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.PopulatedThroughEvent
      ListViewPopulationColumn3.FormatString = "{0}"
      ListViewPopulationColumn3.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
      ListViewPopulationSettings1.BusinessObjectType = "SampleCRMApplication.OrderItemsBO"
      ListViewPopulationSettings1.DisplayFieldNames.AddRange(New String() {"orit_Quantity"})
      ListViewPopulationSettings1.FormatColumns.AddRange(New MicroFour.StrataFrame.UI.ListViewPopulationColumn() {ListViewPopulationColumn1, ListViewPopulationColumn2, ListViewPopulationColumn3})
      ListViewPopulationSettings1.FormatString = "{0}"
      ListViewPopulationSettings1.MethodToExecute = "CopyDataFrom;MicroFour.StrataFrame.Business.BusinessLayerBase,MicroFour.StrataFrame.B" & _
          "usiness.BusinessCloneDataType"
      ListViewPopulationSettings1.ValueMember = "orit_pk"
      Me.lstOrders.PopulationDataSourceSettings = ListViewPopulationSettings1
      Me.lstOrders.Size = New System.Drawing.Size(248, 190)
      Me.lstOrders.SmallImageList = Me.imgOrders
      Me.lstOrders.TabIndex = 0
      Me.lstOrders.UseCompatibleStateImageBehavior = False
      Me.lstOrders.View = System.Windows.Forms.View.Details
      '
      'ColumnHeader3
      '
      Me.ColumnHeader3.Text = ""
      Me.ColumnHeader3.Width = 24
      '
      'ColumnHeader1
      '
      Me.ColumnHeader1.Text = "Product"
      Me.ColumnHeader1.Width = 160
      '
      'ColumnHeader2
      '
      Me.ColumnHeader2.Text = "Qty"
      Me.ColumnHeader2.Width = 30
      '
      'imgOrders
      '
      Me.imgOrders.ImageStream = CType(resources.GetObject("imgOrders.ImageStream"), System.Windows.Forms.ImageListStreamer)
      Me.imgOrders.TransparentColor = System.Drawing.Color.Transparent
      Me.imgOrders.Images.SetKeyName(0, "box_closed.png")
      '
      'Orders
      '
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
      Me.Products.ParentBusinessObject = Me.OrderItems
      Me.Products.ParentContainer = Me
      Me.Products.SynchronizingObject = Me
      '
      'CustomersBrowseInfo
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.Controls.Add(Me.ThemedGroupBox1)
      Me.Controls.Add(Me.ThemedGroupBox2)
      Me.Name = "CustomersBrowseInfo"
      Me.Size = New System.Drawing.Size(264, 485)
      Me.ThemedGroupBox2.ResumeLayout(False)
      Me.ThemedGroupBox2.PerformLayout()
      Me.ThemedGroupBox1.ResumeLayout(False)
      Me.ResumeLayout(False)

   End Sub
   Friend WithEvents ThemedGroupBox2 As MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox
   Friend WithEvents txtCountry As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
   Friend WithEvents Label7 As MicroFour.StrataFrame.UI.Windows.Forms.Label
   Friend WithEvents txtZip As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
   Friend WithEvents Label8 As MicroFour.StrataFrame.UI.Windows.Forms.Label
   Friend WithEvents txtState As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
   Friend WithEvents Label9 As MicroFour.StrataFrame.UI.Windows.Forms.Label
   Friend WithEvents txtAddress2 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
   Friend WithEvents txtCity As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
   Friend WithEvents Label11 As MicroFour.StrataFrame.UI.Windows.Forms.Label
   Friend WithEvents txtAddress1 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
   Friend WithEvents Label12 As MicroFour.StrataFrame.UI.Windows.Forms.Label
   Friend WithEvents ThemedGroupBox1 As MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox
   Friend WithEvents lstOrders As MicroFour.StrataFrame.UI.Windows.Forms.ListView
   Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
   Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
   Friend WithEvents Orders As SampleCRMApplication.OrdersBO
   Friend WithEvents OrderItems As SampleCRMApplication.OrderItemsBO
   Friend WithEvents Products As SampleCRMApplication.ProductsBO
   Friend WithEvents imgOrders As System.Windows.Forms.ImageList
   Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader

End Class
