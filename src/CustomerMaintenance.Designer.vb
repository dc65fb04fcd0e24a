<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomerMaintenance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomerMaintenance))
        Dim ListViewPopulationSettings1 As MicroFour.StrataFrame.UI.ListViewPopulationSettings = New MicroFour.StrataFrame.UI.ListViewPopulationSettings()
        Dim ListViewPopulationColumn1 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn()
        Dim ListViewPopulationColumn2 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn()
        Dim ListViewPopulationColumn3 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn()
        Dim ListViewPopulationColumn4 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn()
        Dim ListViewPopulationColumn5 As MicroFour.StrataFrame.UI.ListViewPopulationColumn = New MicroFour.StrataFrame.UI.ListViewPopulationColumn()
        Dim BrowseDialogLayoutSettings1 As MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialogLayoutSettings = New MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialogLayoutSettings()
        Dim BusinessObjectTranslationItem1 As MicroFour.StrataFrame.UI.Windows.Forms.BusinessObjectTranslationItem = New MicroFour.StrataFrame.UI.Windows.Forms.BusinessObjectTranslationItem()
        Me.GradientFormHeader1 = New MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader(Me.components)
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.TabMain = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ThemedGroupBox3 = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox()
        Me.ComboBox1 = New MicroFour.StrataFrame.UI.Windows.Forms.ComboBox()
        Me.Customers = New SampleCRMApplication.CustomersBO(Me.components)
        Me.Textbox13 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.Label10 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Label13 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.cboDay = New MicroFour.StrataFrame.UI.Windows.Forms.ComboBox()
        Me.Textbox16 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.Label15 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Label16 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Textbox18 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.Label17 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.ThemedGroupBox2 = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox()
        Me.Textbox7 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.Label7 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Textbox8 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.Label8 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Textbox9 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.Label9 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Textbox10 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.Textbox11 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.Label11 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Textbox12 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.Label12 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.ThemedGroupBox1 = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox()
        Me.Textbox6 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.Label6 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Textbox5 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.Label5 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Textbox4 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.Label4 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Textbox3 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.Label3 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.Textbox2 = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.Label2 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.txtCompany = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.Label1 = New MicroFour.StrataFrame.UI.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ToolStripContainer2 = New System.Windows.Forms.ToolStripContainer()
        Me.lstCards = New MicroFour.StrataFrame.UI.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.imgCreditCards = New System.Windows.Forms.ImageList(Me.components)
        Me.tsCreditCards = New System.Windows.Forms.ToolStrip()
        Me.cmdAdd = New System.Windows.Forms.ToolStripButton()
        Me.cmdEdit = New System.Windows.Forms.ToolStripButton()
        Me.cmdDelete = New System.Windows.Forms.ToolStripButton()
        Me.MaintenanceFormToolStrip1 = New MicroFour.StrataFrame.UI.Windows.Forms.MaintenanceFormToolStrip()
        Me.CustomerBrowseDialog1 = New SampleCRMApplication.CustomerBrowseDialog(Me.components)
        Me.imgBrowse = New System.Windows.Forms.ImageList(Me.components)
        Me.CustomerCreditCards = New SampleCRMApplication.CustomerCreditCardsBO(Me.components)
        Me.CreditCardDialog = New MicroFour.StrataFrame.UI.Windows.Forms.ChildFormDialog(Me.components)
        Me.cmdReport = New MicroFour.StrataFrame.UI.Windows.Forms.Button()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.TabMain.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.ThemedGroupBox3.SuspendLayout()
        Me.ThemedGroupBox2.SuspendLayout()
        Me.ThemedGroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ToolStripContainer2.ContentPanel.SuspendLayout()
        Me.ToolStripContainer2.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer2.SuspendLayout()
        Me.tsCreditCards.SuspendLayout()
        Me.SuspendLayout()
        '
        'GradientFormHeader1
        '
        Me.GradientFormHeader1.DetailText = "Maintain the customer information below."
        Me.GradientFormHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GradientFormHeader1.HeaderImage = CType(resources.GetObject("GradientFormHeader1.HeaderImage"), System.Drawing.Image)
        Me.GradientFormHeader1.Location = New System.Drawing.Point(0, 0)
        Me.GradientFormHeader1.Name = "GradientFormHeader1"
        Me.GradientFormHeader1.ParentContainer = Me
        Me.GradientFormHeader1.PropertyToLocalize = "Title"
        Me.GradientFormHeader1.Size = New System.Drawing.Size(564, 60)
        Me.GradientFormHeader1.TabIndex = 0
        Me.GradientFormHeader1.TabStop = False
        Me.GradientFormHeader1.Title = "Customer Maintenance"
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.TabMain)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(564, 354)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 60)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(564, 379)
        Me.ToolStripContainer1.TabIndex = 1
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.MaintenanceFormToolStrip1)
        '
        'TabMain
        '
        Me.TabMain.Controls.Add(Me.TabPage1)
        Me.TabMain.Controls.Add(Me.TabPage2)
        Me.TabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabMain.Location = New System.Drawing.Point(0, 0)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.SelectedIndex = 0
        Me.TabMain.Size = New System.Drawing.Size(564, 354)
        Me.TabMain.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ThemedGroupBox3)
        Me.TabPage1.Controls.Add(Me.ThemedGroupBox2)
        Me.TabPage1.Controls.Add(Me.ThemedGroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(556, 328)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Customer Details"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ThemedGroupBox3
        '
        Me.ThemedGroupBox3.Controls.Add(Me.ComboBox1)
        Me.ThemedGroupBox3.Controls.Add(Me.Textbox13)
        Me.ThemedGroupBox3.Controls.Add(Me.Label10)
        Me.ThemedGroupBox3.Controls.Add(Me.Label13)
        Me.ThemedGroupBox3.Controls.Add(Me.cboDay)
        Me.ThemedGroupBox3.Controls.Add(Me.Textbox16)
        Me.ThemedGroupBox3.Controls.Add(Me.Label15)
        Me.ThemedGroupBox3.Controls.Add(Me.Label16)
        Me.ThemedGroupBox3.Controls.Add(Me.Textbox18)
        Me.ThemedGroupBox3.Controls.Add(Me.Label17)
        Me.ThemedGroupBox3.Location = New System.Drawing.Point(6, 204)
        Me.ThemedGroupBox3.Name = "ThemedGroupBox3"
        Me.ThemedGroupBox3.ParentContainer = Me
        Me.ThemedGroupBox3.Size = New System.Drawing.Size(542, 115)
        Me.ThemedGroupBox3.TabIndex = 2
        Me.ThemedGroupBox3.Title = "Contact Information"
        Me.ThemedGroupBox3.TitleHeadingGradientBegin = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ThemedGroupBox3.TitleHeadingGradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.ThemedGroupBox3.TitleStyle = MicroFour.StrataFrame.UI.ThemedGroupBoxTitleType.Gradient
        Me.ThemedGroupBox3.TitleTextColor = System.Drawing.SystemColors.ActiveCaptionText
        '
        'ComboBox1
        '
        Me.ComboBox1.BindingField = "cust_PhoneNightType"
        Me.ComboBox1.BusinessObject = Me.Customers
        Me.ComboBox1.BusinessObjectEvaluated = True
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(388, 82)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.ParentContainer = Me
        Me.ComboBox1.PopulationEnumName = "SampleCRMApplication.PhoneType"
        Me.ComboBox1.PopulationType = MicroFour.StrataFrame.UI.ListPopulationType.Enumeration
        Me.ComboBox1.Size = New System.Drawing.Size(142, 21)
        Me.ComboBox1.TabIndex = 9
        '
        'Customers
        '
        Me.Customers.ParentContainer = Me
        Me.Customers.SynchronizingObject = Me
        '
        'Textbox13
        '
        Me.Textbox13.BindingEditable = True
        Me.Textbox13.BindingField = "cust_PhoneNight"
        Me.Textbox13.BusinessObject = Me.Customers
        Me.Textbox13.BusinessObjectEvaluated = True
        Me.Textbox13.Location = New System.Drawing.Point(388, 56)
        Me.Textbox13.Name = "Textbox13"
        Me.Textbox13.Size = New System.Drawing.Size(142, 20)
        Me.Textbox13.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.IgnoreManageReadOnlyState = True
        Me.Label10.Location = New System.Drawing.Point(311, 59)
        Me.Label10.Name = "Label10"
        Me.Label10.ParentContainer = Me
        Me.Label10.Size = New System.Drawing.Size(75, 15)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Night Phone:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.IgnoreManageReadOnlyState = True
        Me.Label13.Location = New System.Drawing.Point(311, 85)
        Me.Label13.Name = "Label13"
        Me.Label13.ParentContainer = Me
        Me.Label13.Size = New System.Drawing.Size(75, 15)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Night Type:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDay
        '
        Me.cboDay.BindingField = "cust_PhoneDayType"
        Me.cboDay.BusinessObject = Me.Customers
        Me.cboDay.BusinessObjectEvaluated = True
        Me.cboDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDay.FormattingEnabled = True
        Me.cboDay.Location = New System.Drawing.Point(81, 82)
        Me.cboDay.Name = "cboDay"
        Me.cboDay.ParentContainer = Me
        Me.cboDay.PopulationEnumName = "SampleCRMApplication.PhoneType"
        Me.cboDay.PopulationType = MicroFour.StrataFrame.UI.ListPopulationType.Enumeration
        Me.cboDay.Size = New System.Drawing.Size(142, 21)
        Me.cboDay.TabIndex = 5
        '
        'Textbox16
        '
        Me.Textbox16.BindingEditable = True
        Me.Textbox16.BindingField = "cust_PhoneDay"
        Me.Textbox16.BusinessObject = Me.Customers
        Me.Textbox16.BusinessObjectEvaluated = True
        Me.Textbox16.Location = New System.Drawing.Point(81, 56)
        Me.Textbox16.Name = "Textbox16"
        Me.Textbox16.Size = New System.Drawing.Size(142, 20)
        Me.Textbox16.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.IgnoreManageReadOnlyState = True
        Me.Label15.Location = New System.Drawing.Point(4, 59)
        Me.Label15.Name = "Label15"
        Me.Label15.ParentContainer = Me
        Me.Label15.Size = New System.Drawing.Size(75, 15)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Day Phone:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.IgnoreManageReadOnlyState = True
        Me.Label16.Location = New System.Drawing.Point(4, 85)
        Me.Label16.Name = "Label16"
        Me.Label16.ParentContainer = Me
        Me.Label16.Size = New System.Drawing.Size(75, 15)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Day Type:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Textbox18
        '
        Me.Textbox18.BindingEditable = True
        Me.Textbox18.BindingField = "cust_Email"
        Me.Textbox18.BusinessObject = Me.Customers
        Me.Textbox18.BusinessObjectEvaluated = True
        Me.Textbox18.Location = New System.Drawing.Point(81, 30)
        Me.Textbox18.Name = "Textbox18"
        Me.Textbox18.Size = New System.Drawing.Size(449, 20)
        Me.Textbox18.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.IgnoreManageReadOnlyState = True
        Me.Label17.Location = New System.Drawing.Point(4, 33)
        Me.Label17.Name = "Label17"
        Me.Label17.ParentContainer = Me
        Me.Label17.Size = New System.Drawing.Size(75, 15)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Email:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ThemedGroupBox2
        '
        Me.ThemedGroupBox2.Controls.Add(Me.Textbox7)
        Me.ThemedGroupBox2.Controls.Add(Me.Label7)
        Me.ThemedGroupBox2.Controls.Add(Me.Textbox8)
        Me.ThemedGroupBox2.Controls.Add(Me.Label8)
        Me.ThemedGroupBox2.Controls.Add(Me.Textbox9)
        Me.ThemedGroupBox2.Controls.Add(Me.Label9)
        Me.ThemedGroupBox2.Controls.Add(Me.Textbox10)
        Me.ThemedGroupBox2.Controls.Add(Me.Textbox11)
        Me.ThemedGroupBox2.Controls.Add(Me.Label11)
        Me.ThemedGroupBox2.Controls.Add(Me.Textbox12)
        Me.ThemedGroupBox2.Controls.Add(Me.Label12)
        Me.ThemedGroupBox2.Location = New System.Drawing.Point(280, 6)
        Me.ThemedGroupBox2.Name = "ThemedGroupBox2"
        Me.ThemedGroupBox2.ParentContainer = Me
        Me.ThemedGroupBox2.Size = New System.Drawing.Size(268, 192)
        Me.ThemedGroupBox2.TabIndex = 1
        Me.ThemedGroupBox2.Title = "Address"
        Me.ThemedGroupBox2.TitleHeadingGradientBegin = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ThemedGroupBox2.TitleHeadingGradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.ThemedGroupBox2.TitleStyle = MicroFour.StrataFrame.UI.ThemedGroupBoxTitleType.Gradient
        Me.ThemedGroupBox2.TitleTextColor = System.Drawing.SystemColors.ActiveCaptionText
        '
        'Textbox7
        '
        Me.Textbox7.BindingEditable = True
        Me.Textbox7.BindingField = "cust_Country"
        Me.Textbox7.BusinessObject = Me.Customers
        Me.Textbox7.BusinessObjectEvaluated = True
        Me.Textbox7.Location = New System.Drawing.Point(81, 160)
        Me.Textbox7.Name = "Textbox7"
        Me.Textbox7.Size = New System.Drawing.Size(175, 20)
        Me.Textbox7.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.IgnoreManageReadOnlyState = True
        Me.Label7.Location = New System.Drawing.Point(4, 163)
        Me.Label7.Name = "Label7"
        Me.Label7.ParentContainer = Me
        Me.Label7.Size = New System.Drawing.Size(75, 15)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Country:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Textbox8
        '
        Me.Textbox8.BindingEditable = True
        Me.Textbox8.BindingField = "cust_Postal"
        Me.Textbox8.BusinessObject = Me.Customers
        Me.Textbox8.BusinessObjectEvaluated = True
        Me.Textbox8.Location = New System.Drawing.Point(81, 134)
        Me.Textbox8.Name = "Textbox8"
        Me.Textbox8.Size = New System.Drawing.Size(80, 20)
        Me.Textbox8.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.IgnoreManageReadOnlyState = True
        Me.Label8.Location = New System.Drawing.Point(4, 137)
        Me.Label8.Name = "Label8"
        Me.Label8.ParentContainer = Me
        Me.Label8.Size = New System.Drawing.Size(75, 15)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Postal Code:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Textbox9
        '
        Me.Textbox9.BindingEditable = True
        Me.Textbox9.BindingField = "cust_State"
        Me.Textbox9.BusinessObject = Me.Customers
        Me.Textbox9.BusinessObjectEvaluated = True
        Me.Textbox9.Location = New System.Drawing.Point(81, 108)
        Me.Textbox9.Name = "Textbox9"
        Me.Textbox9.Size = New System.Drawing.Size(175, 20)
        Me.Textbox9.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.IgnoreManageReadOnlyState = True
        Me.Label9.Location = New System.Drawing.Point(4, 111)
        Me.Label9.Name = "Label9"
        Me.Label9.ParentContainer = Me
        Me.Label9.Size = New System.Drawing.Size(75, 15)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "State:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Textbox10
        '
        Me.Textbox10.BindingEditable = True
        Me.Textbox10.BindingField = "cust_Address2"
        Me.Textbox10.BusinessObject = Me.Customers
        Me.Textbox10.BusinessObjectEvaluated = True
        Me.Textbox10.Location = New System.Drawing.Point(81, 56)
        Me.Textbox10.Name = "Textbox10"
        Me.Textbox10.Size = New System.Drawing.Size(175, 20)
        Me.Textbox10.TabIndex = 2
        '
        'Textbox11
        '
        Me.Textbox11.BindingEditable = True
        Me.Textbox11.BindingField = "cust_City"
        Me.Textbox11.BusinessObject = Me.Customers
        Me.Textbox11.BusinessObjectEvaluated = True
        Me.Textbox11.Location = New System.Drawing.Point(81, 82)
        Me.Textbox11.Name = "Textbox11"
        Me.Textbox11.Size = New System.Drawing.Size(175, 20)
        Me.Textbox11.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.IgnoreManageReadOnlyState = True
        Me.Label11.Location = New System.Drawing.Point(4, 85)
        Me.Label11.Name = "Label11"
        Me.Label11.ParentContainer = Me
        Me.Label11.Size = New System.Drawing.Size(75, 15)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "City:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Textbox12
        '
        Me.Textbox12.BindingEditable = True
        Me.Textbox12.BindingField = "cust_Address1"
        Me.Textbox12.BusinessObject = Me.Customers
        Me.Textbox12.BusinessObjectEvaluated = True
        Me.Textbox12.Location = New System.Drawing.Point(81, 30)
        Me.Textbox12.Name = "Textbox12"
        Me.Textbox12.Size = New System.Drawing.Size(175, 20)
        Me.Textbox12.TabIndex = 1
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
        Me.ThemedGroupBox1.Controls.Add(Me.Textbox6)
        Me.ThemedGroupBox1.Controls.Add(Me.Label6)
        Me.ThemedGroupBox1.Controls.Add(Me.Textbox5)
        Me.ThemedGroupBox1.Controls.Add(Me.Label5)
        Me.ThemedGroupBox1.Controls.Add(Me.Textbox4)
        Me.ThemedGroupBox1.Controls.Add(Me.Label4)
        Me.ThemedGroupBox1.Controls.Add(Me.Textbox3)
        Me.ThemedGroupBox1.Controls.Add(Me.Label3)
        Me.ThemedGroupBox1.Controls.Add(Me.Textbox2)
        Me.ThemedGroupBox1.Controls.Add(Me.Label2)
        Me.ThemedGroupBox1.Controls.Add(Me.txtCompany)
        Me.ThemedGroupBox1.Controls.Add(Me.Label1)
        Me.ThemedGroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.ThemedGroupBox1.Name = "ThemedGroupBox1"
        Me.ThemedGroupBox1.ParentContainer = Me
        Me.ThemedGroupBox1.Size = New System.Drawing.Size(268, 192)
        Me.ThemedGroupBox1.TabIndex = 0
        Me.ThemedGroupBox1.Title = "Company and Contact Name"
        Me.ThemedGroupBox1.TitleHeadingGradientBegin = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ThemedGroupBox1.TitleHeadingGradientDirection = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.ThemedGroupBox1.TitleStyle = MicroFour.StrataFrame.UI.ThemedGroupBoxTitleType.Gradient
        Me.ThemedGroupBox1.TitleTextColor = System.Drawing.SystemColors.ActiveCaptionText
        '
        'Textbox6
        '
        Me.Textbox6.BindingEditable = True
        Me.Textbox6.BindingField = "cust_Suffix"
        Me.Textbox6.BusinessObject = Me.Customers
        Me.Textbox6.BusinessObjectEvaluated = True
        Me.Textbox6.Location = New System.Drawing.Point(81, 160)
        Me.Textbox6.Name = "Textbox6"
        Me.Textbox6.Size = New System.Drawing.Size(80, 20)
        Me.Textbox6.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.IgnoreManageReadOnlyState = True
        Me.Label6.Location = New System.Drawing.Point(4, 163)
        Me.Label6.Name = "Label6"
        Me.Label6.ParentContainer = Me
        Me.Label6.Size = New System.Drawing.Size(75, 15)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Suffix:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Textbox5
        '
        Me.Textbox5.BindingEditable = True
        Me.Textbox5.BindingField = "cust_LastName"
        Me.Textbox5.BusinessObject = Me.Customers
        Me.Textbox5.BusinessObjectEvaluated = True
        Me.Textbox5.Location = New System.Drawing.Point(81, 134)
        Me.Textbox5.Name = "Textbox5"
        Me.Textbox5.Size = New System.Drawing.Size(175, 20)
        Me.Textbox5.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.IgnoreManageReadOnlyState = True
        Me.Label5.Location = New System.Drawing.Point(4, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.ParentContainer = Me
        Me.Label5.Size = New System.Drawing.Size(75, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Last Name:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Textbox4
        '
        Me.Textbox4.BindingEditable = True
        Me.Textbox4.BindingField = "cust_MiddleName"
        Me.Textbox4.BusinessObject = Me.Customers
        Me.Textbox4.BusinessObjectEvaluated = True
        Me.Textbox4.Location = New System.Drawing.Point(81, 108)
        Me.Textbox4.Name = "Textbox4"
        Me.Textbox4.Size = New System.Drawing.Size(175, 20)
        Me.Textbox4.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.IgnoreManageReadOnlyState = True
        Me.Label4.Location = New System.Drawing.Point(4, 111)
        Me.Label4.Name = "Label4"
        Me.Label4.ParentContainer = Me
        Me.Label4.Size = New System.Drawing.Size(75, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Middle Name:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Textbox3
        '
        Me.Textbox3.BindingEditable = True
        Me.Textbox3.BindingField = "cust_Prefix"
        Me.Textbox3.BusinessObject = Me.Customers
        Me.Textbox3.BusinessObjectEvaluated = True
        Me.Textbox3.Location = New System.Drawing.Point(81, 56)
        Me.Textbox3.Name = "Textbox3"
        Me.Textbox3.Size = New System.Drawing.Size(80, 20)
        Me.Textbox3.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.IgnoreManageReadOnlyState = True
        Me.Label3.Location = New System.Drawing.Point(4, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.ParentContainer = Me
        Me.Label3.Size = New System.Drawing.Size(75, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Prefix:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Textbox2
        '
        Me.Textbox2.BindingEditable = True
        Me.Textbox2.BindingField = "cust_FirstName"
        Me.Textbox2.BusinessObject = Me.Customers
        Me.Textbox2.BusinessObjectEvaluated = True
        Me.Textbox2.Location = New System.Drawing.Point(81, 82)
        Me.Textbox2.Name = "Textbox2"
        Me.Textbox2.Size = New System.Drawing.Size(175, 20)
        Me.Textbox2.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.IgnoreManageReadOnlyState = True
        Me.Label2.Location = New System.Drawing.Point(4, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.ParentContainer = Me
        Me.Label2.Size = New System.Drawing.Size(75, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "First Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCompany
        '
        Me.txtCompany.BindingEditable = True
        Me.txtCompany.BindingField = "cust_Company"
        Me.txtCompany.BusinessObject = Me.Customers
        Me.txtCompany.BusinessObjectEvaluated = True
        Me.txtCompany.Location = New System.Drawing.Point(81, 30)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(175, 20)
        Me.txtCompany.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.IgnoreManageReadOnlyState = True
        Me.Label1.Location = New System.Drawing.Point(4, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.ParentContainer = Me
        Me.Label1.Size = New System.Drawing.Size(75, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ToolStripContainer2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(556, 328)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Credit Cards"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ToolStripContainer2
        '
        Me.ToolStripContainer2.BottomToolStripPanelVisible = False
        '
        'ToolStripContainer2.ContentPanel
        '
        Me.ToolStripContainer2.ContentPanel.Controls.Add(Me.lstCards)
        Me.ToolStripContainer2.ContentPanel.Size = New System.Drawing.Size(550, 291)
        Me.ToolStripContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer2.LeftToolStripPanelVisible = False
        Me.ToolStripContainer2.Location = New System.Drawing.Point(3, 3)
        Me.ToolStripContainer2.Name = "ToolStripContainer2"
        Me.ToolStripContainer2.RightToolStripPanelVisible = False
        Me.ToolStripContainer2.Size = New System.Drawing.Size(550, 322)
        Me.ToolStripContainer2.TabIndex = 1
        Me.ToolStripContainer2.Text = "ToolStripContainer2"
        '
        'ToolStripContainer2.TopToolStripPanel
        '
        Me.ToolStripContainer2.TopToolStripPanel.Controls.Add(Me.tsCreditCards)
        '
        'lstCards
        '
        Me.lstCards.CausesValidation = False
        Me.lstCards.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lstCards.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstCards.FullRowSelect = True
        Me.lstCards.HideSelection = False
        Me.lstCards.Location = New System.Drawing.Point(0, 0)
        Me.lstCards.MultiSelect = False
        Me.lstCards.Name = "lstCards"
        Me.lstCards.ParentContainer = Me
        Me.lstCards.PopulateOnFormLoad = MicroFour.StrataFrame.UI.PopulateOnLoadOptions.None
        ListViewPopulationSettings1.BusinessObjectType = "SampleCRMApplication.CustomerCreditCardsBO"
        ListViewPopulationSettings1.DisplayFieldNames.AddRange(New String() {"cc_NameOnCard", "cc_MaskedCardNumber"})
        ListViewPopulationColumn1.FormatString = ""
        ListViewPopulationColumn1.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
        ListViewPopulationColumn2.FormatString = "{0}"
        ListViewPopulationColumn2.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
        ListViewPopulationColumn3.FormatString = "{1}"
        ListViewPopulationColumn3.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
        ListViewPopulationColumn4.FormatString = "N/A"
        ListViewPopulationColumn4.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.Custom
        ListViewPopulationColumn5.FormatString = "N/A"
        ListViewPopulationColumn5.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.Custom
        ListViewPopulationSettings1.FormatColumns.AddRange(New MicroFour.StrataFrame.UI.ListViewPopulationColumn() {ListViewPopulationColumn1, ListViewPopulationColumn2, ListViewPopulationColumn3, ListViewPopulationColumn4, ListViewPopulationColumn5})
        ListViewPopulationSettings1.FormatString = "{0}"
        ListViewPopulationSettings1.MethodToExecute = "CopyDataFrom;MicroFour.StrataFrame.Business.BusinessLayerBase,MicroFour.StrataFrame.B" & _
            "usiness.BusinessCloneDataType"
        ListViewPopulationSettings1.ValueMember = "cc_pk"
        Me.lstCards.PopulationDataSourceSettings = ListViewPopulationSettings1
        Me.lstCards.Size = New System.Drawing.Size(550, 291)
        Me.lstCards.SmallImageList = Me.imgCreditCards
        Me.lstCards.TabIndex = 0
        Me.lstCards.UseCompatibleStateImageBehavior = False
        Me.lstCards.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 24
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Name On Card"
        Me.ColumnHeader2.Width = 150
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Card Number"
        Me.ColumnHeader3.Width = 150
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Card Type"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Expiration"
        Me.ColumnHeader5.Width = 80
        '
        'imgCreditCards
        '
        Me.imgCreditCards.ImageStream = CType(resources.GetObject("imgCreditCards.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgCreditCards.TransparentColor = System.Drawing.Color.Transparent
        Me.imgCreditCards.Images.SetKeyName(0, "Credit Card.png")
        '
        'tsCreditCards
        '
        Me.tsCreditCards.Dock = System.Windows.Forms.DockStyle.None
        Me.tsCreditCards.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsCreditCards.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsCreditCards.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAdd, Me.cmdEdit, Me.cmdDelete})
        Me.tsCreditCards.Location = New System.Drawing.Point(0, 0)
        Me.tsCreditCards.Name = "tsCreditCards"
        Me.tsCreditCards.Size = New System.Drawing.Size(550, 31)
        Me.tsCreditCards.Stretch = True
        Me.tsCreditCards.TabIndex = 0
        '
        'cmdAdd
        '
        Me.cmdAdd.Image = CType(resources.GetObject("cmdAdd.Image"), System.Drawing.Image)
        Me.cmdAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(54, 28)
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.ToolTipText = "Add a new credit card to the customer record"
        '
        'cmdEdit
        '
        Me.cmdEdit.Image = CType(resources.GetObject("cmdEdit.Image"), System.Drawing.Image)
        Me.cmdEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(53, 28)
        Me.cmdEdit.Text = "Edit"
        Me.cmdEdit.ToolTipText = "Edit the selected customer credit card"
        '
        'cmdDelete
        '
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(66, 28)
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.ToolTipText = "Delete the selected credit card"
        '
        'MaintenanceFormToolStrip1
        '
        Me.MaintenanceFormToolStrip1.AllowMerge = False
        Me.MaintenanceFormToolStrip1.BrowseDialog = Me.CustomerBrowseDialog1
        Me.MaintenanceFormToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MaintenanceFormToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MaintenanceFormToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MaintenanceFormToolStrip1.Name = "MaintenanceFormToolStrip1"
        Me.MaintenanceFormToolStrip1.ParentContainer = Me
        Me.MaintenanceFormToolStrip1.ShowBrowseBeforeNew = True
        Me.MaintenanceFormToolStrip1.Size = New System.Drawing.Size(564, 25)
        Me.MaintenanceFormToolStrip1.Stretch = True
        Me.MaintenanceFormToolStrip1.TabIndex = 0
        Me.MaintenanceFormToolStrip1.Text = "MaintenanceFormToolStrip1"
        '
        'CustomerBrowseDialog1
        '
        Me.CustomerBrowseDialog1.BrowseResultsImageList = Me.imgBrowse
        Me.CustomerBrowseDialog1.BusinessObjectToPopulate = Me.Customers
        Me.CustomerBrowseDialog1.BusinessObjectType = "SampleCRMApplication.CustomersBO"
        BrowseDialogLayoutSettings1.AllowFormResize = True
        BrowseDialogLayoutSettings1.BottomPanelContents = MicroFour.StrataFrame.UI.BrowseDialogLayoutType.BrowseResults
        BrowseDialogLayoutSettings1.FormSize = New System.Drawing.Size(736, 564)
        BrowseDialogLayoutSettings1.LeftSplitterDistance = 188
        BrowseDialogLayoutSettings1.ShowBottomPanel = True
        BrowseDialogLayoutSettings1.ShowSidePanel = True
        BrowseDialogLayoutSettings1.SidePanelContents = MicroFour.StrataFrame.UI.BrowseDialogLayoutType.InformationPanel
        BrowseDialogLayoutSettings1.SideSplitterDistance = 452
        BrowseDialogLayoutSettings1.TopPanelContents = MicroFour.StrataFrame.UI.BrowseDialogLayoutType.SearchFields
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
        'CustomerCreditCards
        '
        Me.CustomerCreditCards.ParentBusinessObject = Me.Customers
        Me.CustomerCreditCards.ParentContainer = Me
        Me.CustomerCreditCards.SynchronizingObject = Me
        '
        'CreditCardDialog
        '
        BusinessObjectTranslationItem1.DestinationBusinessObject = "CreditCardEditor._CustomerCreditCards"
        BusinessObjectTranslationItem1.SourceBusinessObject = "CustomerMaintenance._CustomerCreditCards"
        Me.CreditCardDialog.BusinessObjectTranslations.AddRange(New MicroFour.StrataFrame.UI.Windows.Forms.BusinessObjectTranslationItem() {BusinessObjectTranslationItem1})
        Me.CreditCardDialog.ChildForm = "SampleCRMApplication.CreditCardEditor"
        Me.CreditCardDialog.ParentForm = Me
        '
        'cmdReport
        '
        Me.cmdReport.Location = New System.Drawing.Point(484, 6)
        Me.cmdReport.Name = "cmdReport"
        Me.cmdReport.ParentContainer = Me
        Me.cmdReport.Size = New System.Drawing.Size(75, 23)
        Me.cmdReport.TabIndex = 3
        Me.cmdReport.Text = "Report"
        '
        'CustomerMaintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 439)
        Me.Controls.Add(Me.cmdReport)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Controls.Add(Me.GradientFormHeader1)
        Me.FocusControlOnAdd = Me.txtCompany
        Me.MaximizeBox = False
        Me.Name = "CustomerMaintenance"
        Me.PrimaryBusinessObject = Me.Customers
        Me.Text = ChrW(160)
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.TabMain.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.ThemedGroupBox3.ResumeLayout(False)
        Me.ThemedGroupBox3.PerformLayout()
        Me.ThemedGroupBox2.ResumeLayout(False)
        Me.ThemedGroupBox2.PerformLayout()
        Me.ThemedGroupBox1.ResumeLayout(False)
        Me.ThemedGroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.ToolStripContainer2.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer2.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer2.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer2.ResumeLayout(False)
        Me.ToolStripContainer2.PerformLayout()
        Me.tsCreditCards.ResumeLayout(False)
        Me.tsCreditCards.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GradientFormHeader1 As MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents MaintenanceFormToolStrip1 As MicroFour.StrataFrame.UI.Windows.Forms.MaintenanceFormToolStrip
    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Customers As SampleCRMApplication.CustomersBO
    Friend WithEvents CustomerCreditCards As SampleCRMApplication.CustomerCreditCardsBO
    Friend WithEvents ThemedGroupBox1 As MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox
    Friend WithEvents txtCompany As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label1 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Textbox6 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label6 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Textbox5 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label5 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Textbox4 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label4 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Textbox3 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label3 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Textbox2 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label2 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents ThemedGroupBox2 As MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox
    Friend WithEvents Textbox7 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label7 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Textbox8 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label8 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Textbox9 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label9 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Textbox10 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Textbox11 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label11 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Textbox12 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label12 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents ThemedGroupBox3 As MicroFour.StrataFrame.UI.Windows.Forms.ThemedGroupBox
    Friend WithEvents Textbox16 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label15 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label16 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Textbox18 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label17 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents cboDay As MicroFour.StrataFrame.UI.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As MicroFour.StrataFrame.UI.Windows.Forms.ComboBox
    Friend WithEvents Textbox13 As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents Label10 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents Label13 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents imgBrowse As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripContainer2 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents tsCreditCards As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents lstCards As MicroFour.StrataFrame.UI.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents imgCreditCards As System.Windows.Forms.ImageList
    Friend WithEvents CreditCardDialog As MicroFour.StrataFrame.UI.Windows.Forms.ChildFormDialog
    Friend WithEvents CustomerBrowseDialog1 As SampleCRMApplication.CustomerBrowseDialog
    Friend WithEvents cmdReport As MicroFour.StrataFrame.UI.Windows.Forms.Button
End Class
