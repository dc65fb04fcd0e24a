<Global.System.Serializable()> _
Partial Public Class OrdersBO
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

        Dim ctpRelationship As New MicroFour.StrataFrame.Business.BusinessParentRelationship

        ' -- This section defines the parent-child relationship between this object and its parent
        ctpRelationship.ForeignKeyField = New String() {"or_cust_pk"}
        ctpRelationship.ParentBusinessObjectType = "SampleCRMApplication.CustomersBO"
        ctpRelationship.ParentPrimaryKeyField = New String() {"cust_pk"}

        ' -- Setting the actual relationship
        Me.ParentRelationship = ctpRelationship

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
            Return "[or_pk],[or_cust_pk],[or_Created]"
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
            Return "Orders"
        End Get
    End Property
    Public Overrides ReadOnly Property TableSchema() As String
        Get
            Return "dbo"
        End Get
    End Property
    Protected Overrides Function CreateTableSchema() As DataColumn()
        Dim t(2) As DataColumn
        t(0) = New DataColumn("or_pk", GetType(Integer))
        t(1) = New DataColumn("or_cust_pk", GetType(Integer))
        t(2) = New DataColumn("or_Created", GetType(DateTime))

        Return t
    End Function
    Protected Overloads Sub AddBrokenRule(ByVal Field As OrdersBOFieldNames, ByVal ErrorMessage As String)
        MyBase.AddBrokenRule(CType(Field, System.Enum), ErrorMessage)
    End Sub
    Protected Overloads Sub AddBrokenRule(ByVal FieldName As String, ByVal ErrorMessage As String)
        MyBase.AddBrokenRule(FieldName, ErrorMessage)
    End Sub
    Protected Overloads Sub AddBrokenRuleByKey(ByVal Field As OrdersBOFieldNames, ByVal ErrorMessageKey As String)
        MyBase.AddBrokenRuleByKey(CType(Field, System.Enum), ErrorMessageKey)
    End Sub
    Protected Overloads Sub AddBrokenRuleByKey(ByVal FieldName As String, ByVal ErrorMessageKey As String)
        MyBase.AddBrokenRuleByKey(FieldName, ErrorMessageKey)
    End Sub

#Region "Field Access"
    Protected Shared _PrimaryKeyFields() As String = {"or_pk"}

    Private Shared _AllFieldsList As New System.Collections.Generic.List(Of String)(3)

    Private Shared _FieldDbTypes As New System.Collections.Generic.Dictionary(Of String, System.Data.DbType)(3)

    Private Shared _FieldEnums As New MicroFour.StrataFrame.Business.BusinessLayerFieldEnumDictionary(4)

    Private Shared _FieldLengths As New System.Collections.Generic.Dictionary(Of String, Integer)(3)

    Private Shared _FieldNativeDbTypes As New System.Collections.Generic.Dictionary(Of String, Integer)(3)

    Private Shared _FieldPermissionKeys As New System.Collections.Generic.Dictionary(Of String, String)(3)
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
     Public Property or_pk() As System.Int32
        Get
            Return CType(Me.CurrentRow("or_pk"), System.Int32)
        End Get
        Set(ByVal Value As System.Int32)
            Me.CurrentRow("or_pk") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Foreign Key")> _
     Public Property or_cust_pk() As System.Int32
        Get
            Return CType(Me.CurrentRow("or_cust_pk"), System.Int32)
        End Get
        Set(ByVal Value As System.Int32)
            Me.CurrentRow("or_cust_pk") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Order Date")> _
     Public Property or_Created() As System.DateTime
        Get
            Return CType(Me.CurrentRow("or_Created"), System.DateTime)
        End Get
        Set(ByVal Value As System.DateTime)
            Me.CurrentRow("or_Created") = Value
        End Set
    End Property
#End Region

    Public Overrides Function GetFieldEnumType() As System.Type
        Return GetType(OrdersBOFieldNames)
    End Function

    Protected Overrides Function CreateNewFieldSecurityEventArgs(ByVal Field As System.Enum, ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As MicroFour.StrataFrame.Security.PermissionInfo) As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgsBase
        Return New MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of OrdersBOFieldNames)(Field, CustomField, PermissionKey, Perm)
    End Function
    Public Event CheckFieldSecurity(ByVal sender As Object, ByVal e As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of OrdersBOFieldNames))
    Protected Overrides Sub OnCheckFieldSecurity(ByVal e As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgsBase)
        RaiseEvent CheckFieldSecurity(Me, CType(e, MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of OrdersBOFieldNames)))
    End Sub

    Shared Sub New()
        _PropertyDescriptors.Add("or_pk", New Field_or_pk_Descriptor())
        _PropertyDescriptors.Add("or_cust_pk", New Field_or_cust_pk_Descriptor())
        _PropertyDescriptors.Add("or_Created", New Field_or_Created_Descriptor())

        _AllFieldsList.Add("or_pk")
        _AllFieldsList.Add("or_cust_pk")
        _AllFieldsList.Add("or_Created")

        _FieldDbTypes.Add("or_pk", System.Data.DbType.Int32)
        _FieldDbTypes.Add("or_cust_pk", System.Data.DbType.Int32)
        _FieldDbTypes.Add("or_Created", System.Data.DbType.DateTime)

        _FieldEnums.Add("or_pk", OrdersBOFieldNames.or_pk)
        _FieldEnums.Add("or_cust_pk", OrdersBOFieldNames.or_cust_pk)
        _FieldEnums.Add("or_Created", OrdersBOFieldNames.or_Created)
        _FieldEnums.Add("CUSTOM_FIELD", OrdersBOFieldNames.CUSTOM_FIELD)

        _FieldLengths.Add("or_pk", 4)
        _FieldLengths.Add("or_cust_pk", 4)
        _FieldLengths.Add("or_Created", 8)

        _FieldNativeDbTypes.Add("or_pk", 8)
        _FieldNativeDbTypes.Add("or_cust_pk", 8)
        _FieldNativeDbTypes.Add("or_Created", 4)
    End Sub

    Public Enum OrdersBOFieldNames As Integer
        or_pk = 0
        or_cust_pk = 1
        or_Created = 2
        CUSTOM_FIELD = 3
    End Enum
#End Region

#Region "Custom Bindable Properties"

    Private Shared _AreCustomDescriptorsEvaluated As Boolean = False

    Private Shared _PropertyDescriptors As _
        New MicroFour.StrataFrame.Business.PropertyDescriptorDictionary(8)

    Private Shared _ComponentType As Type = GetType(OrdersBO)

    Private Class Field_or_pk_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.Int32)
        Public Sub New()
            MyBase.New("or_pk")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, OrdersBO).or_pk
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, OrdersBO).or_pk = CType(Value, System.Int32)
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

    Private Class Field_or_cust_pk_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.Int32)
        Public Sub New()
            MyBase.New("or_cust_pk")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, OrdersBO).or_cust_pk
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, OrdersBO).or_cust_pk = CType(Value, System.Int32)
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

    Private Class Field_or_Created_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.DateTime)
        Public Sub New()
            MyBase.New("or_Created")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, OrdersBO).or_Created
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, OrdersBO).or_Created = CType(Value, System.DateTime)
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
