' Sets up a StrataFrame browse dialog that searches customer records and lists the matches. Both
' constructors run InitControl, which fills the settings objects held in the fields below and
' hands them to the base dialog. These settings cover the result columns, the dialog layout, the
' header and the search fields. The RowPopulating handler then runs for each result row as it is
' displayed.
Imports MicroFour.StrataFrame.UI.Windows.Forms

''' -----------------------------------------------------------------------------
''' <summary>
'''  A BrowseForm is designed to be inherited by all end-user developers and 
'''  set to the fields specific to a BusinessObject.
''' </summary>
''' -----------------------------------------------------------------------------
Public Class CustomerBrowseDialog
    Inherits BrowseDialog

    ''' <summary>
    ''' In Visual Basic these field initializers run right after the base constructor call, so the
    ''' settings objects exist before InitControl fills them.
    ''' </summary>
    Private BrowseResultsPopulationSettings1 As New MicroFour.StrataFrame.UI.Windows.Forms.BrowseResultsPopulationSettings()
    Private BrowseColumnItem1 As New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem()
    Private BrowseColumnItem2 As New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem()
    Private BrowseDialogLayoutSettings1 As New MicroFour.StrataFrame.UI.Windows.Forms.BrowseDialogLayoutSettings()
    Private SearchFieldItem1 As New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem()
    Private SearchFieldItem2 As New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem()
    Private SearchFieldItem3 As New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem()
    Private SearchFieldItem4 As New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem()

    ''' <summary>
    ''' Plain construction. It must call InitControl, or the dialog would open with no business
    ''' object, columns or search fields.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitControl()

    End Sub

    ''' <summary>
    ''' Container overload. It passes the container to the base class and then applies the same
    ''' configuration as the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyBase.New(container)

        InitControl()

    End Sub

    Private Sub InitControl()
        ' The business object is named by a fully qualified type name string, not a Type, so
        ' renaming or moving that class must also update this text.
        Me.BusinessObjectType = "SampleCRMApplication.CustomersBO"

        Me.BrowseColumnItem1.ColumnHeaderText = "Customer Name"
        Me.BrowseColumnItem1.ColumnHeaderWidth = 150
        Me.BrowseColumnItem1.ColumnTextAlignment = System.Windows.Forms.HorizontalAlignment.Left
        ' Only the name column has a default sort, so results open ordered by this formatted name.
        Me.BrowseColumnItem1.DefaultSort = System.Windows.Forms.SortOrder.Ascending
        ' The placeholders index into DisplayFieldNames below, where 0 is first name and 1 is last
        ' name, so a first name A and last name B show as "B, A".
        Me.BrowseColumnItem1.FormatString = "{1}, {0}"
        Me.BrowseColumnItem1.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
        Me.BrowseColumnItem1.RegExPattern = ""
        Me.BrowseColumnItem1.RegExReplacementValue = ""


        Me.BrowseColumnItem2.ColumnHeaderText = "Location"
        Me.BrowseColumnItem2.ColumnHeaderWidth = 250
        Me.BrowseColumnItem2.ColumnTextAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.BrowseColumnItem2.DefaultSort = System.Windows.Forms.SortOrder.None
        ' Indexes 2 and 3 are city and country, so a city X and country Y show as "X, Y".
        Me.BrowseColumnItem2.FormatString = "{2}, {3}"
        Me.BrowseColumnItem2.PopulationType = MicroFour.StrataFrame.UI.ListViewColumnPopulationType.FormattedString
        Me.BrowseColumnItem2.RegExPattern = ""
        Me.BrowseColumnItem2.RegExReplacementValue = ""

        Me.BrowseResultsPopulationSettings1.BrowseColumns.AddRange(New MicroFour.StrataFrame.UI.Windows.Forms.BrowseColumnItem() {Me.BrowseColumnItem1, Me.BrowseColumnItem2})
        ' The order of these names fixes the meaning of every placeholder in both FormatStrings,
        ' so inserting or reordering a field shifts what each column displays.
        Me.BrowseResultsPopulationSettings1.DisplayFieldNames.AddRange(New String() {"cust_FirstName", "cust_LastName", "cust_City", "cust_Country"})

        Me.BrowseResultsLayout = BrowseResultsPopulationSettings1


        Me.BrowseDialogLayoutSettings1.AllowFormResize = True
        ' The search fields sit in the top panel and the results in the bottom panel, with an
        ' information panel at the side.
        Me.BrowseDialogLayoutSettings1.BottomPanelContents = MicroFour.StrataFrame.UI.BrowseDialogLayoutType.BrowseResults
        Me.BrowseDialogLayoutSettings1.FormSize = New System.Drawing.Size(736, 564)
        Me.BrowseDialogLayoutSettings1.LeftSplitterDistance = 188
        Me.BrowseDialogLayoutSettings1.ShowBottomPanel = True
        Me.BrowseDialogLayoutSettings1.ShowSidePanel = True
        Me.BrowseDialogLayoutSettings1.SidePanelContents = MicroFour.StrataFrame.UI.BrowseDialogLayoutType.InformationPanel
        Me.BrowseDialogLayoutSettings1.SideSplitterDistance = 452
        Me.BrowseDialogLayoutSettings1.TopPanelContents = MicroFour.StrataFrame.UI.BrowseDialogLayoutType.SearchFields

        Me.FormLayout = BrowseDialogLayoutSettings1

        Me.HeaderDetailText = "Enter the search criteria below to find the desired customer records."
        Me.HeaderImage = Global.SampleCRMApplication.My.Resources.Resources.Group
        Me.HeaderTitle = "Customer Browse"
        ' The information panel is also named by a type name string and must match that class's
        ' full name.
        Me.InformationPanel = "SampleCRMApplication.CustomersBrowseInfo"

        Me.SearchFieldItem1.AllowAdvanced = True
        Me.SearchFieldItem1.DefaultSearchStyle = MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.Text
        Me.SearchFieldItem1.EnumType = ""
        Me.SearchFieldItem1.FieldLabelText = "Last Name:"
        Me.SearchFieldItem1.FieldMask = ""
        Me.SearchFieldItem1.FieldName = "cust_LastName"
        Me.SearchFieldItem1.InitialValue = ""
        Me.SearchFieldItem1.Visible = True

        Me.SearchFieldItem2.AllowAdvanced = True
        Me.SearchFieldItem2.DefaultSearchStyle = MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.Text
        Me.SearchFieldItem2.EnumType = ""
        Me.SearchFieldItem2.FieldLabelText = "First Name:"
        Me.SearchFieldItem2.FieldMask = ""
        Me.SearchFieldItem2.FieldName = "cust_FirstName"
        Me.SearchFieldItem2.InitialValue = ""
        Me.SearchFieldItem2.Visible = True

        Me.SearchFieldItem3.AllowAdvanced = True
        Me.SearchFieldItem3.DefaultSearchStyle = MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.Text
        Me.SearchFieldItem3.EnumType = ""
        Me.SearchFieldItem3.FieldLabelText = "Email Address:"
        Me.SearchFieldItem3.FieldMask = ""
        Me.SearchFieldItem3.FieldName = "cust_Email"
        Me.SearchFieldItem3.InitialValue = ""
        Me.SearchFieldItem3.Visible = True

        ' The day phone type field is searched through a drop-down list, with advanced searching
        ' turned off. It draws its values from the enum named in EnumType, unlike the three
        ' free-text fields above.
        Me.SearchFieldItem4.AllowAdvanced = False
        Me.SearchFieldItem4.DefaultSearchStyle = MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.DropDownList
        Me.SearchFieldItem4.EnumType = "SampleCRMApplication.PhoneType"
        Me.SearchFieldItem4.FieldLabelText = "Day Phone Type:"
        Me.SearchFieldItem4.FieldMask = ""
        Me.SearchFieldItem4.FieldName = "cust_PhoneDayType"
        Me.SearchFieldItem4.InitialValue = ""
        Me.SearchFieldItem4.Visible = True

        ' Email can be searched on even though it is not in DisplayFieldNames, so it never appears
        ' in the result columns.
        Me.SearchFields.AddRange(New MicroFour.StrataFrame.UI.Windows.Forms.SearchFieldItem() {Me.SearchFieldItem1, Me.SearchFieldItem2, Me.SearchFieldItem3, Me.SearchFieldItem4})

    End Sub

    ''' <summary>
    ''' Every row gets index 0 whatever its data, so all results show the same image until
    ''' per-record logic is added here.
    ''' </summary>
    Private Sub CustomerBrowseDialog_RowPopulating(ByVal e As MicroFour.StrataFrame.UI.Windows.Forms.RowPopulatingEventArgs) Handles MyBase.RowPopulating
        'You can dynamically set the image of any record here before it's displayed
        e.ImageIndex = 0
    End Sub


End Class
