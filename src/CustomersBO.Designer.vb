<Global.System.Serializable()> _
Partial Public Class CustomersBO
    Inherits MicroFour.StrataFrame.Business.BusinessLayer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Visual Basic Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub InitializeComponent()

        ' -- This object has no parent relationship and no required fields.

    End Sub

#Region "Default UI Configuration"
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), ComponentModel.Browsable(False)> _
    Public Overrides Property RequiredFields() As MicroFour.StrataFrame.Business.RequiredFieldsCollection
        Get
            Return MyBase.RequiredFields
        End Get
        Set(ByVal Value As MicroFour.StrataFrame.Business.RequiredFieldsCollection)
            MyBase.RequiredFields = Value
        End Set
    End Property

    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), ComponentModel.Browsable(False)> _
    Public Overrides Property ParentRelationship() As MicroFour.StrataFrame.Business.IBusinessParentRelationship
        Get
            Return MyBase.ParentRelationship
        End Get
        Set(ByVal Value As MicroFour.StrataFrame.Business.IBusinessParentRelationship)
            MyBase.ParentRelationship = Value
        End Set
    End Property
#End Region

#Region "Table Definition"
    Protected Overrides ReadOnly Property AllFieldNames() As String
        Get
            Return "[cust_pk],[cust_Company],[cust_Prefix],[cust_FirstName],[cust_MiddleName],[cust_LastName],[cust_Suffix],[cust_Address1],[cust_Address2],[cust_City],[cust_State],[cust_Postal],[cust_Country],[cust_Email],[cust_PhoneDay],[cust_PhoneDayType],[cust_PhoneNight],[cust_PhoneNightType]"
        End Get
    End Property
    Public Overrides ReadOnly Property Database() As String
        Get
            Return "StrataFrameSample"
        End Get
    End Property
    Public Overrides ReadOnly Property PrimaryKeyFields() As String()
        Get
            Return _PrimaryKeyFields
        End Get
    End Property
    Public Overrides ReadOnly Property TableName() As String
        Get
            Return "Customers"
        End Get
    End Property
    Public Overrides ReadOnly Property TableSchema() As String
        Get
            Return "dbo"
        End Get
    End Property
    Protected Overrides Function CreateTableSchema() As DataColumn()
        Dim t(17) As DataColumn
        t(0) = New DataColumn("cust_pk", GetType(Integer))
        t(1) = New DataColumn("cust_Company", GetType(String))
        t(2) = New DataColumn("cust_Prefix", GetType(String))
        t(3) = New DataColumn("cust_FirstName", GetType(String))
        t(4) = New DataColumn("cust_MiddleName", GetType(String))
        t(5) = New DataColumn("cust_LastName", GetType(String))
        t(6) = New DataColumn("cust_Suffix", GetType(String))
        t(7) = New DataColumn("cust_Address1", GetType(String))
        t(8) = New DataColumn("cust_Address2", GetType(String))
        t(9) = New DataColumn("cust_City", GetType(String))
        t(10) = New DataColumn("cust_State", GetType(String))
        t(11) = New DataColumn("cust_Postal", GetType(String))
        t(12) = New DataColumn("cust_Country", GetType(String))
        t(13) = New DataColumn("cust_Email", GetType(String))
        t(14) = New DataColumn("cust_PhoneDay", GetType(String))
        t(15) = New DataColumn("cust_PhoneDayType", GetType(Integer))
        t(16) = New DataColumn("cust_PhoneNight", GetType(String))
        t(17) = New DataColumn("cust_PhoneNightType", GetType(Integer))

        Return t
    End Function
    Protected Overloads Sub AddBrokenRule(ByVal Field As CustomersBOFieldNames, ByVal ErrorMessage As String)
        MyBase.AddBrokenRule(CType(Field, System.Enum), ErrorMessage)
    End Sub
    Protected Overloads Sub AddBrokenRule(ByVal FieldName As String, ByVal ErrorMessage As String)
        MyBase.AddBrokenRule(FieldName, ErrorMessage)
    End Sub
    Protected Overloads Sub AddBrokenRuleByKey(ByVal Field As CustomersBOFieldNames, ByVal ErrorMessageKey As String)
        MyBase.AddBrokenRuleByKey(CType(Field, System.Enum), ErrorMessageKey)
    End Sub
    Protected Overloads Sub AddBrokenRuleByKey(ByVal FieldName As String, ByVal ErrorMessageKey As String)
        MyBase.AddBrokenRuleByKey(FieldName, ErrorMessageKey)
    End Sub

#Region "Field Access"
    Protected Shared _PrimaryKeyFields() As String = {"cust_pk"}

    Private Shared _AllFieldsList As New System.Collections.Generic.List(Of String)(18)

    Private Shared _FieldDbTypes As New System.Collections.Generic.Dictionary(Of String, System.Data.DbType)(18)

    Private Shared _FieldEnums As New MicroFour.StrataFrame.Business.BusinessLayerFieldEnumDictionary(19)

    Private Shared _FieldLengths As New System.Collections.Generic.Dictionary(Of String, Integer)(18)

    Private Shared _FieldNativeDbTypes As New System.Collections.Generic.Dictionary(Of String, Integer)(18)

    Private Shared _FieldPermissionKeys As New System.Collections.Generic.Dictionary(Of String, String)(18)
#End Region

#Region "Fields (Generated)"
    Public Overrides ReadOnly Property AllFieldsList() As System.Collections.Generic.List(Of String)
        Get
            Return _AllFieldsList
        End Get
    End Property
    Public Overrides ReadOnly Property FieldDbTypes() As System.Collections.Generic.Dictionary(Of String, System.Data.DbType)
        Get
            Return _FieldDbTypes
        End Get
    End Property
    Public Overrides ReadOnly Property FieldEnums() As MicroFour.StrataFrame.Business.BusinessLayerFieldEnumDictionary
        Get
            Return _FieldEnums
        End Get
    End Property
    Public Overrides ReadOnly Property FieldLengths() As System.Collections.Generic.Dictionary(Of String, Integer)
        Get
            Return _FieldLengths
        End Get
    End Property
    Public Overrides ReadOnly Property FieldNativeDbTypes() As System.Collections.Generic.Dictionary(Of String, Integer)
        Get
            Return _FieldNativeDbTypes
        End Get
    End Property
    Public Overrides ReadOnly Property FieldPermissionKeys() As System.Collections.Generic.Dictionary(Of String, String)
        Get
            Return _FieldPermissionKeys
        End Get
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Primary Key")> _
     Public Property cust_pk() As System.Int32
        Get
            Return CType(Me.CurrentRow("cust_pk"), System.Int32)
        End Get
        Set(ByVal Value As System.Int32)
            Me.CurrentRow("cust_pk") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Company")> _
     Public Property cust_Company() As System.String
        Get
            Return CType(Me.CurrentRow("cust_Company"), System.String)
        End Get
        Set(ByVal Value As System.String)
            Me.CurrentRow("cust_Company") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Name Prefix")> _
     Public Property cust_Prefix() As System.String
        Get
            Return CType(Me.CurrentRow("cust_Prefix"), System.String)
        End Get
        Set(ByVal Value As System.String)
            Me.CurrentRow("cust_Prefix") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("First Name")> _
     Public Property cust_FirstName() As System.String
        Get
            Return CType(Me.CurrentRow("cust_FirstName"), System.String)
        End Get
        Set(ByVal Value As System.String)
            Me.CurrentRow("cust_FirstName") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Middle Name")> _
     Public Property cust_MiddleName() As System.String
        Get
            Return CType(Me.CurrentRow("cust_MiddleName"), System.String)
        End Get
        Set(ByVal Value As System.String)
            Me.CurrentRow("cust_MiddleName") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Last Name")> _
     Public Property cust_LastName() As System.String
        Get
            Return CType(Me.CurrentRow("cust_LastName"), System.String)
        End Get
        Set(ByVal Value As System.String)
            Me.CurrentRow("cust_LastName") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Name Suffix")> _
     Public Property cust_Suffix() As System.String
        Get
            Return CType(Me.CurrentRow("cust_Suffix"), System.String)
        End Get
        Set(ByVal Value As System.String)
            Me.CurrentRow("cust_Suffix") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Address Line 1")> _
     Public Property cust_Address1() As System.String
        Get
            Return CType(Me.CurrentRow("cust_Address1"), System.String)
        End Get
        Set(ByVal Value As System.String)
            Me.CurrentRow("cust_Address1") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Address Line 2")> _
     Public Property cust_Address2() As System.String
        Get
            Return CType(Me.CurrentRow("cust_Address2"), System.String)
        End Get
        Set(ByVal Value As System.String)
            Me.CurrentRow("cust_Address2") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("City")> _
     Public Property cust_City() As System.String
        Get
            Return CType(Me.CurrentRow("cust_City"), System.String)
        End Get
        Set(ByVal Value As System.String)
            Me.CurrentRow("cust_City") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("State")> _
     Public Property cust_State() As System.String
        Get
            Return CType(Me.CurrentRow("cust_State"), System.String)
        End Get
        Set(ByVal Value As System.String)
            Me.CurrentRow("cust_State") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Postal Code")> _
     Public Property cust_Postal() As System.String
        Get
            Return CType(Me.CurrentRow("cust_Postal"), System.String)
        End Get
        Set(ByVal Value As System.String)
            Me.CurrentRow("cust_Postal") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Country")> _
     Public Property cust_Country() As System.String
        Get
            Return CType(Me.CurrentRow("cust_Country"), System.String)
        End Get
        Set(ByVal Value As System.String)
            Me.CurrentRow("cust_Country") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Email Address")> _
     Public Property cust_Email() As System.String
        Get
            Return CType(Me.CurrentRow("cust_Email"), System.String)
        End Get
        Set(ByVal Value As System.String)
            Me.CurrentRow("cust_Email") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Day Phone")> _
     Public Property cust_PhoneDay() As System.String
        Get
            Return CType(Me.CurrentRow("cust_PhoneDay"), System.String)
        End Get
        Set(ByVal Value As System.String)
            Me.CurrentRow("cust_PhoneDay") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Day Phone Type (a PhoneType value)")> _
     Public Property cust_PhoneDayType() As System.Int32
        Get
            Return CType(Me.CurrentRow("cust_PhoneDayType"), System.Int32)
        End Get
        Set(ByVal Value As System.Int32)
            Me.CurrentRow("cust_PhoneDayType") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Night Phone")> _
     Public Property cust_PhoneNight() As System.String
        Get
            Return CType(Me.CurrentRow("cust_PhoneNight"), System.String)
        End Get
        Set(ByVal Value As System.String)
            Me.CurrentRow("cust_PhoneNight") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Night Phone Type (a PhoneType value)")> _
     Public Property cust_PhoneNightType() As System.Int32
        Get
            Return CType(Me.CurrentRow("cust_PhoneNightType"), System.Int32)
        End Get
        Set(ByVal Value As System.Int32)
            Me.CurrentRow("cust_PhoneNightType") = Value
        End Set
    End Property
#End Region

    Public Overrides Function GetFieldEnumType() As System.Type
        Return GetType(CustomersBOFieldNames)
    End Function

    Protected Overrides Function CreateNewFieldSecurityEventArgs(ByVal Field As System.Enum, ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As MicroFour.StrataFrame.Security.PermissionInfo) As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgsBase
        Return New MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of CustomersBOFieldNames)(Field, CustomField, PermissionKey, Perm)
    End Function
    Public Event CheckFieldSecurity(ByVal sender As Object, ByVal e As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of CustomersBOFieldNames))
    Protected Overrides Sub OnCheckFieldSecurity(ByVal e As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgsBase)
        RaiseEvent CheckFieldSecurity(Me, CType(e, MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of CustomersBOFieldNames)))
    End Sub

    Shared Sub New()
        _PropertyDescriptors.Add("cust_pk", New Field_cust_pk_Descriptor())
        _PropertyDescriptors.Add("cust_Company", New Field_cust_Company_Descriptor())
        _PropertyDescriptors.Add("cust_Prefix", New Field_cust_Prefix_Descriptor())
        _PropertyDescriptors.Add("cust_FirstName", New Field_cust_FirstName_Descriptor())
        _PropertyDescriptors.Add("cust_MiddleName", New Field_cust_MiddleName_Descriptor())
        _PropertyDescriptors.Add("cust_LastName", New Field_cust_LastName_Descriptor())
        _PropertyDescriptors.Add("cust_Suffix", New Field_cust_Suffix_Descriptor())
        _PropertyDescriptors.Add("cust_Address1", New Field_cust_Address1_Descriptor())
        _PropertyDescriptors.Add("cust_Address2", New Field_cust_Address2_Descriptor())
        _PropertyDescriptors.Add("cust_City", New Field_cust_City_Descriptor())
        _PropertyDescriptors.Add("cust_State", New Field_cust_State_Descriptor())
        _PropertyDescriptors.Add("cust_Postal", New Field_cust_Postal_Descriptor())
        _PropertyDescriptors.Add("cust_Country", New Field_cust_Country_Descriptor())
        _PropertyDescriptors.Add("cust_Email", New Field_cust_Email_Descriptor())
        _PropertyDescriptors.Add("cust_PhoneDay", New Field_cust_PhoneDay_Descriptor())
        _PropertyDescriptors.Add("cust_PhoneDayType", New Field_cust_PhoneDayType_Descriptor())
        _PropertyDescriptors.Add("cust_PhoneNight", New Field_cust_PhoneNight_Descriptor())
        _PropertyDescriptors.Add("cust_PhoneNightType", New Field_cust_PhoneNightType_Descriptor())

        _AllFieldsList.Add("cust_pk")
        _AllFieldsList.Add("cust_Company")
        _AllFieldsList.Add("cust_Prefix")
        _AllFieldsList.Add("cust_FirstName")
        _AllFieldsList.Add("cust_MiddleName")
        _AllFieldsList.Add("cust_LastName")
        _AllFieldsList.Add("cust_Suffix")
        _AllFieldsList.Add("cust_Address1")
        _AllFieldsList.Add("cust_Address2")
        _AllFieldsList.Add("cust_City")
        _AllFieldsList.Add("cust_State")
        _AllFieldsList.Add("cust_Postal")
        _AllFieldsList.Add("cust_Country")
        _AllFieldsList.Add("cust_Email")
        _AllFieldsList.Add("cust_PhoneDay")
        _AllFieldsList.Add("cust_PhoneDayType")
        _AllFieldsList.Add("cust_PhoneNight")
        _AllFieldsList.Add("cust_PhoneNightType")

        _FieldDbTypes.Add("cust_pk", System.Data.DbType.Int32)
        _FieldDbTypes.Add("cust_Company", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_Prefix", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_FirstName", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_MiddleName", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_LastName", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_Suffix", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_Address1", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_Address2", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_City", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_State", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_Postal", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_Country", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_Email", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_PhoneDay", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_PhoneDayType", System.Data.DbType.Int32)
        _FieldDbTypes.Add("cust_PhoneNight", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cust_PhoneNightType", System.Data.DbType.Int32)

        _FieldEnums.Add("cust_pk", CustomersBOFieldNames.cust_pk)
        _FieldEnums.Add("cust_Company", CustomersBOFieldNames.cust_Company)
        _FieldEnums.Add("cust_Prefix", CustomersBOFieldNames.cust_Prefix)
        _FieldEnums.Add("cust_FirstName", CustomersBOFieldNames.cust_FirstName)
        _FieldEnums.Add("cust_MiddleName", CustomersBOFieldNames.cust_MiddleName)
        _FieldEnums.Add("cust_LastName", CustomersBOFieldNames.cust_LastName)
        _FieldEnums.Add("cust_Suffix", CustomersBOFieldNames.cust_Suffix)
        _FieldEnums.Add("cust_Address1", CustomersBOFieldNames.cust_Address1)
        _FieldEnums.Add("cust_Address2", CustomersBOFieldNames.cust_Address2)
        _FieldEnums.Add("cust_City", CustomersBOFieldNames.cust_City)
        _FieldEnums.Add("cust_State", CustomersBOFieldNames.cust_State)
        _FieldEnums.Add("cust_Postal", CustomersBOFieldNames.cust_Postal)
        _FieldEnums.Add("cust_Country", CustomersBOFieldNames.cust_Country)
        _FieldEnums.Add("cust_Email", CustomersBOFieldNames.cust_Email)
        _FieldEnums.Add("cust_PhoneDay", CustomersBOFieldNames.cust_PhoneDay)
        _FieldEnums.Add("cust_PhoneDayType", CustomersBOFieldNames.cust_PhoneDayType)
        _FieldEnums.Add("cust_PhoneNight", CustomersBOFieldNames.cust_PhoneNight)
        _FieldEnums.Add("cust_PhoneNightType", CustomersBOFieldNames.cust_PhoneNightType)
        _FieldEnums.Add("CUSTOM_FIELD", CustomersBOFieldNames.CUSTOM_FIELD)

        _FieldLengths.Add("cust_pk", 4)
        _FieldLengths.Add("cust_Company", 100)
        _FieldLengths.Add("cust_Prefix", 10)
        _FieldLengths.Add("cust_FirstName", 50)
        _FieldLengths.Add("cust_MiddleName", 50)
        _FieldLengths.Add("cust_LastName", 50)
        _FieldLengths.Add("cust_Suffix", 10)
        _FieldLengths.Add("cust_Address1", 100)
        _FieldLengths.Add("cust_Address2", 100)
        _FieldLengths.Add("cust_City", 50)
        _FieldLengths.Add("cust_State", 50)
        _FieldLengths.Add("cust_Postal", 20)
        _FieldLengths.Add("cust_Country", 50)
        _FieldLengths.Add("cust_Email", 100)
        _FieldLengths.Add("cust_PhoneDay", 30)
        _FieldLengths.Add("cust_PhoneDayType", 4)
        _FieldLengths.Add("cust_PhoneNight", 30)
        _FieldLengths.Add("cust_PhoneNightType", 4)

        _FieldNativeDbTypes.Add("cust_pk", 8)
        _FieldNativeDbTypes.Add("cust_Company", 22)
        _FieldNativeDbTypes.Add("cust_Prefix", 22)
        _FieldNativeDbTypes.Add("cust_FirstName", 22)
        _FieldNativeDbTypes.Add("cust_MiddleName", 22)
        _FieldNativeDbTypes.Add("cust_LastName", 22)
        _FieldNativeDbTypes.Add("cust_Suffix", 22)
        _FieldNativeDbTypes.Add("cust_Address1", 22)
        _FieldNativeDbTypes.Add("cust_Address2", 22)
        _FieldNativeDbTypes.Add("cust_City", 22)
        _FieldNativeDbTypes.Add("cust_State", 22)
        _FieldNativeDbTypes.Add("cust_Postal", 22)
        _FieldNativeDbTypes.Add("cust_Country", 22)
        _FieldNativeDbTypes.Add("cust_Email", 22)
        _FieldNativeDbTypes.Add("cust_PhoneDay", 22)
        _FieldNativeDbTypes.Add("cust_PhoneDayType", 8)
        _FieldNativeDbTypes.Add("cust_PhoneNight", 22)
        _FieldNativeDbTypes.Add("cust_PhoneNightType", 8)
    End Sub

    Public Enum CustomersBOFieldNames As Integer
        cust_pk = 0
        cust_Company = 1
        cust_Prefix = 2
        cust_FirstName = 3
        cust_MiddleName = 4
        cust_LastName = 5
        cust_Suffix = 6
        cust_Address1 = 7
        cust_Address2 = 8
        cust_City = 9
        cust_State = 10
        cust_Postal = 11
        cust_Country = 12
        cust_Email = 13
        cust_PhoneDay = 14
        cust_PhoneDayType = 15
        cust_PhoneNight = 16
        cust_PhoneNightType = 17
        CUSTOM_FIELD = 18
    End Enum
#End Region

#Region "Custom Bindable Properties"

    Private Shared _AreCustomDescriptorsEvaluated As Boolean = False

    Private Shared _PropertyDescriptors As _
        New MicroFour.StrataFrame.Business.PropertyDescriptorDictionary(23)

    Private Shared _ComponentType As Type = GetType(CustomersBO)

    Private Class Field_cust_pk_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.Int32)
        Public Sub New()
            MyBase.New("cust_pk")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_pk
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_pk = CType(Value, System.Int32)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Private Class Field_cust_Company_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.String)
        Public Sub New()
            MyBase.New("cust_Company")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_Company
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_Company = CType(Value, System.String)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Private Class Field_cust_Prefix_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.String)
        Public Sub New()
            MyBase.New("cust_Prefix")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_Prefix
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_Prefix = CType(Value, System.String)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Private Class Field_cust_FirstName_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.String)
        Public Sub New()
            MyBase.New("cust_FirstName")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_FirstName
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_FirstName = CType(Value, System.String)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Private Class Field_cust_MiddleName_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.String)
        Public Sub New()
            MyBase.New("cust_MiddleName")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_MiddleName
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_MiddleName = CType(Value, System.String)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Private Class Field_cust_LastName_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.String)
        Public Sub New()
            MyBase.New("cust_LastName")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_LastName
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_LastName = CType(Value, System.String)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Private Class Field_cust_Suffix_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.String)
        Public Sub New()
            MyBase.New("cust_Suffix")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_Suffix
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_Suffix = CType(Value, System.String)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Private Class Field_cust_Address1_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.String)
        Public Sub New()
            MyBase.New("cust_Address1")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_Address1
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_Address1 = CType(Value, System.String)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Private Class Field_cust_Address2_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.String)
        Public Sub New()
            MyBase.New("cust_Address2")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_Address2
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_Address2 = CType(Value, System.String)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Private Class Field_cust_City_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.String)
        Public Sub New()
            MyBase.New("cust_City")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_City
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_City = CType(Value, System.String)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Private Class Field_cust_State_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.String)
        Public Sub New()
            MyBase.New("cust_State")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_State
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_State = CType(Value, System.String)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Private Class Field_cust_Postal_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.String)
        Public Sub New()
            MyBase.New("cust_Postal")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_Postal
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_Postal = CType(Value, System.String)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Private Class Field_cust_Country_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.String)
        Public Sub New()
            MyBase.New("cust_Country")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_Country
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_Country = CType(Value, System.String)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Private Class Field_cust_Email_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.String)
        Public Sub New()
            MyBase.New("cust_Email")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_Email
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_Email = CType(Value, System.String)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Private Class Field_cust_PhoneDay_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.String)
        Public Sub New()
            MyBase.New("cust_PhoneDay")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_PhoneDay
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_PhoneDay = CType(Value, System.String)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Private Class Field_cust_PhoneDayType_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.Int32)
        Public Sub New()
            MyBase.New("cust_PhoneDayType")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_PhoneDayType
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_PhoneDayType = CType(Value, System.Int32)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Private Class Field_cust_PhoneNight_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.String)
        Public Sub New()
            MyBase.New("cust_PhoneNight")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_PhoneNight
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_PhoneNight = CType(Value, System.String)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Private Class Field_cust_PhoneNightType_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.Int32)
        Public Sub New()
            MyBase.New("cust_PhoneNightType")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomersBO).cust_PhoneNightType
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomersBO).cust_PhoneNightType = CType(Value, System.Int32)
        End Sub
        Public Overrides ReadOnly Property PropertyType() As System.Type
            Get
                Return _PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType() As System.Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Protected Overrides ReadOnly Property AreCustomDescriptorsEvaluated() As Boolean
        Get
            Dim b As Boolean = _AreCustomDescriptorsEvaluated
            _AreCustomDescriptorsEvaluated = True

            Return b
        End Get
    End Property

    Protected Overrides ReadOnly Property PropertyDescriptors() As MicroFour.StrataFrame.Business.PropertyDescriptorDictionary
        Get
            Return _PropertyDescriptors
        End Get
    End Property

#End Region

End Class
