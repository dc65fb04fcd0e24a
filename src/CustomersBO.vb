Partial Public Class CustomersBO

#Region " Constructors "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandlers()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyBase.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)

        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandlers()
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandlers()
    End Sub
#End Region

#Region "Rule Checking Event Handlers"
    Private Sub AddHandlers()
        AddHandler SetDefaultValues, AddressOf CustomersBO_SetDefaultValues
    End Sub
    ''' <summary>
    ''' A new customer's day phone is a work number and the night phone a home number; the
    ''' phone-type drop-downs show these until the user picks others.
    ''' </summary>
    Private Sub CustomersBO_SetDefaultValues()
        Me.cust_PhoneDayType = PhoneType.Work
        Me.cust_PhoneNightType = PhoneType.Home
    End Sub
#End Region

#Region "Field Access"

    ''' <summary>
    ''' Prefix, first, middle and last name and suffix, joined by single spaces; blank parts are
    ''' left out, so "Mr." "John" "" "Smith" "Jr." gives "Mr. John Smith Jr.".
    ''' </summary>
    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Full Name")> _
     Public ReadOnly Property cust_FullName() As String
        Get
            Return JoinNonBlank(" ", Me.cust_Prefix, Me.cust_FirstName, Me.cust_MiddleName, Me.cust_LastName, Me.cust_Suffix)
        End Get
    End Property

    ''' <summary>
    ''' The mailing address as at most four lines joined by CR LF: address line 1, address line 2,
    ''' "City, State Postal" and country. Blank lines (and blank parts of the city line) are left
    ''' out, so the text never holds an empty line.
    ''' </summary>
    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Full Address")> _
     Public ReadOnly Property cust_FullAddress() As String
        Get
            Dim CityLine As String = JoinNonBlank(" ", JoinNonBlank(", ", Me.cust_City, Me.cust_State), Me.cust_Postal)
            Return JoinNonBlank(ControlChars.CrLf, Me.cust_Address1, Me.cust_Address2, CityLine, Me.cust_Country)
        End Get
    End Property

    ''' <summary>
    ''' Joins the trimmed values that are not blank with the separator.
    ''' </summary>
    Private Shared Function JoinNonBlank(ByVal Separator As String, ByVal ParamArray Values() As String) As String
        Dim Parts As New List(Of String)
        For Each Value As String In Values
            If Value IsNot Nothing AndAlso Value.Trim().Length > 0 Then
                Parts.Add(Value.Trim())
            End If
        Next
        Return String.Join(Separator, Parts.ToArray())
    End Function

#End Region

#Region "Custom Bindable Properties"
    Protected Overrides Function GetCustomBindablePropertyDescriptors() As MicroFour.StrataFrame.Business.FieldPropertyDescriptor()
        Dim theList As New List(Of MicroFour.StrataFrame.Business.FieldPropertyDescriptor)()
        theList.Add(New MicroFour.StrataFrame.Business.ReflectionPropertyDescriptor("cust_FullName", Me.GetType()))
        theList.Add(New MicroFour.StrataFrame.Business.ReflectionPropertyDescriptor("cust_FullAddress", Me.GetType()))
        Return theList.ToArray()
    End Function
#End Region

End Class
