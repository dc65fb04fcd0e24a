<Global.System.Serializable()> _
Partial Public Class CustomerCreditCardsBO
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
        Dim NameOnCardReq As New MicroFour.StrataFrame.Business.RequiredField
        Dim CardNumberReq As New MicroFour.StrataFrame.Business.RequiredField
        Dim ExpirationReq As New MicroFour.StrataFrame.Business.RequiredField
        Dim VerificationCodeReq As New MicroFour.StrataFrame.Business.RequiredField

        ' -- This section defines the parent-child relationship between this object and its parent
        ctpRelationship.ForeignKeyField = New String() {"cc_cust_pk"}
        ctpRelationship.ParentBusinessObjectType = "SampleCRMApplication.CustomersBO"
        ctpRelationship.ParentPrimaryKeyField = New String() {"cust_pk"}

        ' -- Setting the actual relationship
        Me.ParentRelationship = ctpRelationship

        ' -- Adding Required Fields
        NameOnCardReq.FieldName = "cc_NameOnCard"
        NameOnCardReq.FieldType = SqlDbType.Text

        CardNumberReq.FieldName = "cc_CardNumber"
        CardNumberReq.FieldType = SqlDbType.Text

        ExpirationReq.FieldName = "cc_Expiration"
        ExpirationReq.FieldType = SqlDbType.DateTime

        VerificationCodeReq.FieldName = "cc_VerificationCode"
        VerificationCodeReq.FieldType = SqlDbType.Text

        Me.RequiredFields.AddRange(New MicroFour.StrataFrame.Business.RequiredField() {NameOnCardReq, CardNumberReq, ExpirationReq, VerificationCodeReq})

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
            Return "[cc_pk],[cc_cust_pk],[cc_NameOnCard],[cc_CardNumber],[cc_Expiration],[cc_VerificationCode],[cc_Created],[cc_Version]"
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
            Return "CustomerCreditCards"
        End Get
    End Property
    Public Overrides ReadOnly Property TableSchema() As String
        Get
            Return "dbo"
        End Get
    End Property
    Protected Overrides Function CreateTableSchema() As DataColumn()
        Dim t(7) As DataColumn
        t(0) = New DataColumn("cc_pk", GetType(Integer))
        t(1) = New DataColumn("cc_cust_pk", GetType(Integer))
        t(2) = New DataColumn("cc_NameOnCard", GetType(String))
        t(3) = New DataColumn("cc_CardNumber", GetType(String))
        t(4) = New DataColumn("cc_Expiration", GetType(DateTime))
        t(5) = New DataColumn("cc_VerificationCode", GetType(String))
        t(6) = New DataColumn("cc_Created", GetType(DateTime))
        t(7) = New DataColumn("cc_Version", GetType(Integer))

        Return t
    End Function
    Protected Overloads Sub AddBrokenRule(ByVal Field As CustomerCreditCardsBOFieldNames, ByVal ErrorMessage As String)
        MyBase.AddBrokenRule(CType(Field, System.Enum), ErrorMessage)
    End Sub
    Protected Overloads Sub AddBrokenRule(ByVal FieldName As String, ByVal ErrorMessage As String)
        MyBase.AddBrokenRule(FieldName, ErrorMessage)
    End Sub
    Protected Overloads Sub AddBrokenRuleByKey(ByVal Field As CustomerCreditCardsBOFieldNames, ByVal ErrorMessageKey As String)
        MyBase.AddBrokenRuleByKey(CType(Field, System.Enum), ErrorMessageKey)
    End Sub
    Protected Overloads Sub AddBrokenRuleByKey(ByVal FieldName As String, ByVal ErrorMessageKey As String)
        MyBase.AddBrokenRuleByKey(FieldName, ErrorMessageKey)
    End Sub

#Region "Field Access"
    Protected Shared _PrimaryKeyFields() As String = {"cc_pk"}

    Private Shared _AllFieldsList As New System.Collections.Generic.List(Of String)(8)

    Private Shared _FieldDbTypes As New System.Collections.Generic.Dictionary(Of String, System.Data.DbType)(8)

    Private Shared _FieldEnums As New MicroFour.StrataFrame.Business.BusinessLayerFieldEnumDictionary(9)

    Private Shared _FieldLengths As New System.Collections.Generic.Dictionary(Of String, Integer)(8)

    Private Shared _FieldNativeDbTypes As New System.Collections.Generic.Dictionary(Of String, Integer)(8)

    Private Shared _FieldPermissionKeys As New System.Collections.Generic.Dictionary(Of String, String)(8)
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
     Public Property cc_pk() As System.Int32
        Get
            Return CType(Me.CurrentRow("cc_pk"), System.Int32)
        End Get
        Set(ByVal Value As System.Int32)
            Me.CurrentRow("cc_pk") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Foreign Key")> _
     Public Property cc_cust_pk() As System.Int32
        Get
            Return CType(Me.CurrentRow("cc_cust_pk"), System.Int32)
        End Get
        Set(ByVal Value As System.Int32)
            Me.CurrentRow("cc_cust_pk") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Name On Card")> _
     Public Property cc_NameOnCard() As System.String
        Get
            Return CType(Me.CurrentRow("cc_NameOnCard"), System.String)
        End Get
        Set(ByVal value As System.String)
            Me.CurrentRow("cc_NameOnCard") = value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Credit Card Number")> _
    Public Property cc_CardNumber() As System.String
        Get
            Dim MyValue As String

            If CurrentRow.RowState = DataRowState.Deleted Then
                MyValue = CType(CurrentRow("cc_CardNumber", DataRowVersion.Original), String)
            Else
                MyValue = CType(CurrentRow("cc_CardNumber"), String)
            End If

            If MyValue.Length = 0 Then
                Return MyValue
            Else
                Return _3DES.Decrypt(MyValue)
            End If

        End Get
        Set(ByVal value As System.String)
            Me.CurrentRow("cc_CardNumber") = _3DES.Encrypt(value)
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Expiration Date")> _
     Public Property cc_Expiration() As System.DateTime
        Get
            Return CType(Me.CurrentRow("cc_Expiration"), System.DateTime)
        End Get
        Set(ByVal Value As System.DateTime)
            Me.CurrentRow("cc_Expiration") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Security Verification Code")> _
     Public Property cc_VerificationCode() As System.String
        Get
            Dim MyValue As String = CType(Me.CurrentRow("cc_VerificationCode"), System.String)

            If MyValue.Length = 0 Then
                Return MyValue
            Else
                Return _3DES.Decrypt(MyValue)
            End If
        End Get
        Set(ByVal value As System.String)
            ' An empty code stays empty, so the required field rule still sees it.
            Me.CurrentRow("cc_VerificationCode") = If(String.IsNullOrEmpty(value), "", _3DES.Encrypt(value))
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Time Stamp")> _
     Public Property cc_Created() As System.DateTime
        Get
            Return CType(Me.CurrentRow("cc_Created"), System.DateTime)
        End Get
        Set(ByVal Value As System.DateTime)
            Me.CurrentRow("cc_Created") = Value
        End Set
    End Property

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Row Version")> _
     Public Property cc_Version() As System.Int32
        Get
            Return CType(Me.CurrentRow("cc_Version"), System.Int32)
        End Get
        Set(ByVal Value As System.Int32)
            Me.CurrentRow("cc_Version") = Value
        End Set
    End Property
#End Region

    Public Overrides Function GetFieldEnumType() As System.Type
        Return GetType(CustomerCreditCardsBOFieldNames)
    End Function

    Protected Overrides Function CreateNewFieldSecurityEventArgs(ByVal Field As System.Enum, ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As MicroFour.StrataFrame.Security.PermissionInfo) As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgsBase
        Return New MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of CustomerCreditCardsBOFieldNames)(Field, CustomField, PermissionKey, Perm)
    End Function
    Public Event CheckFieldSecurity(ByVal sender As Object, ByVal e As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of CustomerCreditCardsBOFieldNames))
    Protected Overrides Sub OnCheckFieldSecurity(ByVal e As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgsBase)
        RaiseEvent CheckFieldSecurity(Me, CType(e, MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgs(Of CustomerCreditCardsBOFieldNames)))
    End Sub

    Shared Sub New()
        _PropertyDescriptors.Add("cc_pk", New Field_cc_pk_Descriptor())
        _PropertyDescriptors.Add("cc_cust_pk", New Field_cc_cust_pk_Descriptor())
        _PropertyDescriptors.Add("cc_NameOnCard", New Field_cc_NameOnCard_Descriptor())
        _PropertyDescriptors.Add("cc_Expiration", New Field_cc_Expiration_Descriptor())
        _PropertyDescriptors.Add("cc_VerificationCode", New Field_cc_VerificationCode_Descriptor())
        _PropertyDescriptors.Add("cc_Created", New Field_cc_Created_Descriptor())
        _PropertyDescriptors.Add("cc_Version", New Field_cc_Version_Descriptor())

        _AllFieldsList.Add("cc_pk")
        _AllFieldsList.Add("cc_cust_pk")
        _AllFieldsList.Add("cc_NameOnCard")
        _AllFieldsList.Add("cc_CardNumber")
        _AllFieldsList.Add("cc_Expiration")
        _AllFieldsList.Add("cc_VerificationCode")
        _AllFieldsList.Add("cc_Created")
        _AllFieldsList.Add("cc_Version")

        _FieldDbTypes.Add("cc_pk", System.Data.DbType.Int32)
        _FieldDbTypes.Add("cc_cust_pk", System.Data.DbType.Int32)
        _FieldDbTypes.Add("cc_NameOnCard", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cc_CardNumber", System.Data.DbType.String)
        _FieldDbTypes.Add("cc_Expiration", System.Data.DbType.DateTime)
        _FieldDbTypes.Add("cc_VerificationCode", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("cc_Created", System.Data.DbType.DateTime)
        _FieldDbTypes.Add("cc_Version", System.Data.DbType.Int32)

        _FieldEnums.Add("cc_pk", CustomerCreditCardsBOFieldNames.cc_pk)
        _FieldEnums.Add("cc_cust_pk", CustomerCreditCardsBOFieldNames.cc_cust_pk)
        _FieldEnums.Add("cc_NameOnCard", CustomerCreditCardsBOFieldNames.cc_NameOnCard)
        _FieldEnums.Add("cc_CardNumber", CustomerCreditCardsBOFieldNames.cc_CardNumber)
        _FieldEnums.Add("cc_Expiration", CustomerCreditCardsBOFieldNames.cc_Expiration)
        _FieldEnums.Add("cc_VerificationCode", CustomerCreditCardsBOFieldNames.cc_VerificationCode)
        _FieldEnums.Add("cc_Created", CustomerCreditCardsBOFieldNames.cc_Created)
        _FieldEnums.Add("cc_Version", CustomerCreditCardsBOFieldNames.cc_Version)
        _FieldEnums.Add("CUSTOM_FIELD", CustomerCreditCardsBOFieldNames.CUSTOM_FIELD)

        _FieldLengths.Add("cc_pk", 4)
        _FieldLengths.Add("cc_cust_pk", 4)
        _FieldLengths.Add("cc_NameOnCard", 50)
        _FieldLengths.Add("cc_CardNumber", -1)
        _FieldLengths.Add("cc_Expiration", 8)
        _FieldLengths.Add("cc_VerificationCode", -1)
        _FieldLengths.Add("cc_Created", 8)
        _FieldLengths.Add("cc_Version", 4)

        _FieldNativeDbTypes.Add("cc_pk", 8)
        _FieldNativeDbTypes.Add("cc_cust_pk", 8)
        _FieldNativeDbTypes.Add("cc_NameOnCard", 22)
        _FieldNativeDbTypes.Add("cc_CardNumber", 12)
        _FieldNativeDbTypes.Add("cc_Expiration", 4)
        _FieldNativeDbTypes.Add("cc_VerificationCode", 22)
        _FieldNativeDbTypes.Add("cc_Created", 4)
        _FieldNativeDbTypes.Add("cc_Version", 8)
    End Sub

    Public Enum CustomerCreditCardsBOFieldNames As Integer
        cc_pk = 0
        cc_cust_pk = 1
        cc_NameOnCard = 2
        cc_CardNumber = 3
        cc_Expiration = 4
        cc_VerificationCode = 5
        cc_Created = 6
        cc_Version = 7
        CUSTOM_FIELD = 8
    End Enum
#End Region

#Region "Custom Bindable Properties"

    Private Shared _AreCustomDescriptorsEvaluated As Boolean = False

    Private Shared _PropertyDescriptors As _
        New MicroFour.StrataFrame.Business.PropertyDescriptorDictionary(13)

    Private Shared _ComponentType As Type = GetType(CustomerCreditCardsBO)

    Private Class Field_cc_pk_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.Int32)
        Public Sub New()
            MyBase.New("cc_pk")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomerCreditCardsBO).cc_pk
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomerCreditCardsBO).cc_pk = CType(Value, System.Int32)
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

    Private Class Field_cc_cust_pk_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.Int32)
        Public Sub New()
            MyBase.New("cc_cust_pk")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomerCreditCardsBO).cc_cust_pk
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomerCreditCardsBO).cc_cust_pk = CType(Value, System.Int32)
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

    Private Class Field_cc_NameOnCard_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.String)
        Public Sub New()
            MyBase.New("cc_NameOnCard")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomerCreditCardsBO).cc_NameOnCard
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomerCreditCardsBO).cc_NameOnCard = CType(Value, System.String)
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

    Private Class Field_cc_Expiration_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.DateTime)
        Public Sub New()
            MyBase.New("cc_Expiration")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomerCreditCardsBO).cc_Expiration
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomerCreditCardsBO).cc_Expiration = CType(Value, System.DateTime)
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

    Private Class Field_cc_VerificationCode_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.String)
        Public Sub New()
            MyBase.New("cc_VerificationCode")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomerCreditCardsBO).cc_VerificationCode
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomerCreditCardsBO).cc_VerificationCode = CType(Value, System.String)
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

    Private Class Field_cc_Created_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.DateTime)
        Public Sub New()
            MyBase.New("cc_Created")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomerCreditCardsBO).cc_Created
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomerCreditCardsBO).cc_Created = CType(Value, System.DateTime)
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

    Private Class Field_cc_Version_Descriptor
        Inherits MicroFour.StrataFrame.Business.FieldPropertyDescriptor
        Private _PropertyType As Type = GetType(System.Int32)
        Public Sub New()
            MyBase.New("cc_Version")
        End Sub
        Public Overrides Function [GetValue](ByVal component As Object) As Object
            Return CType(component, CustomerCreditCardsBO).cc_Version
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, CustomerCreditCardsBO).cc_Version = CType(Value, System.Int32)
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
