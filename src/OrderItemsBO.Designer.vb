<Global.System.Serializable()> _
Partial Public Class OrderItemsBO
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
        ctpRelationship.ForeignKeyField = New String() {"orit_or_pk"}
        ctpRelationship.ParentBusinessObjectType = "SampleCRMApplication.OrdersBO"
        ctpRelationship.ParentPrimaryKeyField = New String() {"or_pk"}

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
            Return "[orit_pk],[orit_or_pk],[orit_prod_pk],[orit_Quantity]"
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
            Return "OrderItems"
        End Get
    End Property
    Public Overrides ReadOnly Property TableSchema() As String
        Get
            Return "dbo"
        End Get
    End Property
    Protected Overrides Function CreateTableSchema() As DataColumn()
        Dim t(3) As DataColumn
        t(0) = New DataColumn("orit_pk", GetType(Integer))
        t(1) = New DataColumn("orit_or_pk", GetType(Integer))
        t(2) = New DataColumn("orit_prod_pk", GetType(Integer))
        t(3) = New DataColumn("orit_Quantity", GetType(Integer))

        Return t
    End Function
    Protected Overloads Sub AddBrokenRule(ByVal Field As OrderItemsBOFieldNames, ByVal ErrorMessage As String)
        MyBase.AddBrokenRule(CType(Field, System.Enum), ErrorMessage)
    End Sub
    Protected Overloads Sub AddBrokenRule(ByVal FieldName As String, ByVal ErrorMessage As String)
        MyBase.AddBrokenRule(FieldName, ErrorMessage)
    End Sub
    Protected Overloads Sub AddBrokenRuleByKey(ByVal Field As OrderItemsBOFieldNames, ByVal ErrorMessageKey As String)
        MyBase.AddBrokenRuleByKey(CType(Field, System.Enum), ErrorMessageKey)
    End Sub
    Protected Overloads Sub AddBrokenRuleByKey(ByVal FieldName As String, ByVal ErrorMessageKey As String)
        MyBase.AddBrokenRuleByKey(FieldName, ErrorMessageKey)
    End Sub

#Region "Field Access"
    Protected Shared _PrimaryKeyFields() As String = {"orit_pk"}

    Private Shared _AllFieldsList As New System.Collections.Generic.List(Of String)(4)

    Private Shared _FieldDbTypes As New System.Collections.Generic.Dictionary(Of String, System.Data.DbType)(4)

    Private Shared _FieldEnums As New MicroFour.StrataFrame.Business.BusinessLayerFieldEnumDictionary(5)

    Private Shared _FieldLengths As New System.Collections.Generic.Dictionary(Of String, Integer)(4)

    Private Shared _FieldNativeDbTypes As New System.Collections.Generic.Dictionary(Of String, Integer)(4)

    Private Shared _FieldPermissionKeys As New System.Collections.Generic.Dictionary(Of String, String)(4)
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
     Public Property orit_pk() As System.Int32
        Get
            Return CType(Me.CurrentRow("orit_pk"), System.Int32)
        End Get
        Set(ByVal Value As System.Int32)
            Me.CurrentRow("orit_pk") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Foreign Key")> _
     Public Property orit_or_pk() As System.Int32
        Get
            Return CType(Me.CurrentRow("orit_or_pk"), System.Int32)
        End Get
        Set(ByVal Value As System.Int32)
            Me.CurrentRow("orit_or_pk") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Product Key")> _
     Public Property orit_prod_pk() As System.Int32
        Get
            Return CType(Me.CurrentRow("orit_prod_pk"), System.Int32)
        End Get
        Set(ByVal Value As System.Int32)
            Me.CurrentRow("orit_prod_pk") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Quantity")> _
     Public Property orit_Quantity() As System.Int32
        Get
            Return CType(Me.CurrentRow("orit_Quantity"), System.Int32)
        End Get
        Set(ByVal Value As System.Int32)
            Me.CurrentRow("orit_Quantity") = Value
        End Set
    End Property
#End Region

    Public Overrides Function GetFieldEnumType() As System.Type
        Return GetType(OrderItemsBOFieldNames)
    End Function

    Protected Overrides Function CreateNewFieldSecurityEventArgs(ByVal Field As System.Enum, ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As MicroFour.StrataFrame.Security.PermissionInfo) As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgsBase
        Return New MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of OrderItemsBOFieldNames)(Field, CustomField, PermissionKey, Perm)
    End Function
    Public Event CheckFieldSecurity(ByVal sender As Object, ByVal e As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of OrderItemsBOFieldNames))
    Protected Overrides Sub OnCheckFieldSecurity(ByVal e As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgsBase)
        RaiseEvent CheckFieldSecurity(Me, CType(e, MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of OrderItemsBOFieldNames)))
    End Sub

    Shared Sub New()
        _PropertyDescriptors.Add("orit_pk", New Field_orit_pk_Descriptor())
        _PropertyDescriptors.Add("orit_or_pk", New Field_orit_or_pk_Descriptor())
        _PropertyDescriptors.Add("orit_prod_pk", New Field_orit_prod_pk_Descriptor())
        _PropertyDescriptors.Add("orit_Quantity", New Field_orit_Quantity_Descriptor())

        _AllFieldsList.Add("orit_pk")
        _AllFieldsList.Add("orit_or_pk")
        _AllFieldsList.Add("orit_prod_pk")
        _AllFieldsList.Add("orit_Quantity")

        _FieldDbTypes.Add("orit_pk", System.Data.DbType.Int32)
        _FieldDbTypes.Add("orit_or_pk", System.Data.DbType.Int32)
        _FieldDbTypes.Add("orit_prod_pk", System.Data.DbType.Int32)
        _FieldDbTypes.Add("orit_Quantity", System.Data.DbType.Int32)

        _FieldEnums.Add("orit_pk", OrderItemsBOFieldNames.orit_pk)
        _FieldEnums.Add("orit_or_pk", OrderItemsBOFieldNames.orit_or_pk)
        _FieldEnums.Add("orit_prod_pk", OrderItemsBOFieldNames.orit_prod_pk)
        _FieldEnums.Add("orit_Quantity", OrderItemsBOFieldNames.orit_Quantity)
        _FieldEnums.Add("CUSTOM_FIELD", OrderItemsBOFieldNames.CUSTOM_FIELD)

        _FieldLengths.Add("orit_pk", 4)
        _FieldLengths.Add("orit_or_pk", 4)
        _FieldLengths.Add("orit_prod_pk", 4)
        _FieldLengths.Add("orit_Quantity", 4)

        _FieldNativeDbTypes.Add("orit_pk", 8)
        _FieldNativeDbTypes.Add("orit_or_pk", 8)
        _FieldNativeDbTypes.Add("orit_prod_pk", 8)
        _FieldNativeDbTypes.Add("orit_Quantity", 8)
    End Sub

    Public Enum OrderItemsBOFieldNames As Integer
        orit_pk = 0
        orit_or_pk = 1
        orit_prod_pk = 2
        orit_Quantity = 3
        CUSTOM_FIELD = 4
    End Enum
#End Region

#Region "Custom Bindable Properties"

    Private Shared _AreCustomDescriptorsEvaluated As Boolean = False

    Private Shared _PropertyDescriptors As _
        New MicroFour.StrataFrame.Business.PropertyDescriptorDictionary(9)

    Private Shared _ComponentType As Type = GetType(OrderItemsBO)

    Private Class Field_orit_pk_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.Int32)
        Public Sub New()
            MyBase.New("orit_pk")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, OrderItemsBO).orit_pk
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, OrderItemsBO).orit_pk = CType(Value, System.Int32)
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

    Private Class Field_orit_or_pk_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.Int32)
        Public Sub New()
            MyBase.New("orit_or_pk")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, OrderItemsBO).orit_or_pk
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, OrderItemsBO).orit_or_pk = CType(Value, System.Int32)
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

    Private Class Field_orit_prod_pk_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.Int32)
        Public Sub New()
            MyBase.New("orit_prod_pk")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, OrderItemsBO).orit_prod_pk
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, OrderItemsBO).orit_prod_pk = CType(Value, System.Int32)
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

    Private Class Field_orit_Quantity_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.Int32)
        Public Sub New()
            MyBase.New("orit_Quantity")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, OrderItemsBO).orit_Quantity
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, OrderItemsBO).orit_Quantity = CType(Value, System.Int32)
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
