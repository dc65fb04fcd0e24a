Imports MicroFour.StrataFrame.Business
Imports MicroFour.StrataFrame.UI.Windows.Forms
Imports System.Runtime.Serialization
Imports System.Data.SqlClient

''' <summary>
''' Business object for the dbo.Products table. Each typed property reads or writes one column of
''' CurrentRow. The shared constructor builds the per-field lookup tables once, and every instance
''' shares them. The overrides below supply the base class with the table name, key, schema and
''' field lists it needs to fill and save rows. The class is marked Serializable and has a matching
''' serialization constructor.
''' </summary>
<Serializable()> _
Public Class ProductsBO
    Inherits BusinessLayer

#Region " Component Declaration "

    ''' <summary>
    ''' Holds child components. Dispose releases them only when this field has been set.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A disposing value of True means an explicit Dispose call, so the managed components are
    ''' released. The base Dispose runs in every case, so base resources are freed even when
    ''' components is Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso short-circuits, so components.Dispose is never reached while the field is
        ' Nothing.
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub InitializeComponent()
        Dim cp_OrderItemsBO As MicroFour.StrataFrame.Business.BusinessParentRelationship = New MicroFour.StrataFrame.Business.BusinessParentRelationship()
        cp_OrderItemsBO.ForeignKeyField = New String() {"prod_pk"}
        cp_OrderItemsBO.ParentBusinessObjectType = "SampleCRMApplication.OrderItemsBO"
        cp_OrderItemsBO.ParentPrimaryKeyField = New String() {"orit_prod_pk"}
        Me.ParentRelationship = cp_OrderItemsBO
    End Sub

#End Region

#Region " Custom Code "

#Region " Custom Constructor "

    ''' <summary>
    ''' The order of the steps matters. The base is constructed first, then InitializeComponent
    ''' assigns ParentRelationship, and only then are the event handlers attached.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        ' This call is required by the BusinessLayer.
        InitializeComponent()

        ' Hook up custom event handlers at the module level.
        AddHandlers()
    End Sub

    ''' <summary>
    ''' Designer-style constructor. Adding Me to the container ties this object's disposal to the
    ''' container's Dispose. Passing Nothing fails with a NullReferenceException at the Add call,
    ''' before any initialization runs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyBase.New()

        ' Add this component to the parent container.
        Container.Add(Me)

        ' This call is required by the BusinessLayer.
        InitializeComponent()

        ' Hook up custom event handlers at the module level.
        AddHandlers()
    End Sub

    '------------------------------------------------------------------------------
    '
    ' Provide support for serialization of the object.
    '
    '------------------------------------------------------------------------------
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        ' Deserialization path. The base restores its state from info, but the parent relationship
        ' and the event handlers are set up in code rather than restored. They are rebuilt here,
        ' otherwise a deserialized copy would not run its rule or default handlers.
        MyBase.New(info, context)

        ' This call is required by the BusinessLayer.
        InitializeComponent()

        ' Hook up custom event handlers at the module level.
        AddHandlers()
    End Sub

    ''' <summary>
    ''' Each of the three constructors calls this exactly once. Calling it again would attach the
    ''' same handlers twice, so each event would run them twice.
    ''' </summary>
    Private Sub AddHandlers()

        ' Hook up individual event handlers for checking rules and setting defaults.
        ' This should allow specialized custom collections and sections of code to
        ' dictate which rules are required to be checked based on the specialized
        ' process required.
        AddHandler CheckRulesOnCurrentRow, AddressOf ProductsBO_CheckRulesOnCurrentRow
        ' The base raises SetDefaultValues and CheckRulesOnCurrentRow. Once attached here, the two
        ' private handlers below run whenever it does.
        AddHandler SetDefaultValues, AddressOf ProductsBO_SetDefaultValues

    End Sub

#End Region

#Region " Custom Retrieval Methods "

    ''' <summary>
    ''' Loads matching rows into the object's table through the base FillDataTable. SkuLike goes to
    ''' LIKE unchanged, so the caller supplies any wildcards. For example, "AB%" matches every SKU
    ''' that starts with AB, while "AB12" matches only that exact SKU. Rows whose prod_isactive is
    ''' not 1 are never returned, whatever the SKU.
    ''' </summary>
    Public Sub FillActiveProductBySku(ByVal SkuLike As String)
        Dim myComm As New SqlCommand
        myComm.CommandText() = "SELECT * FROM Products WHERE prod_sku LIKE @prod_sku AND prod_isactive = 1"
        ' VarChar lines up with the AnsiString DbType recorded for prod_SKU in the shared
        ' constructor, so the parameter and the column agree on a non-Unicode string.
        myComm.Parameters().Add(New SqlParameter("@prod_sku", SqlDbType.VarChar))
        ' The value is set after the parameter is added, looking it up by the same name used in
        ' the SQL text.
        myComm.Parameters().Item("@prod_sku").Value = SkuLike
        MyBase.FillDataTable(myComm)
    End Sub

    ''' <summary>
    ''' Runs a single-column query through the base ExecuteScalar and converts the first value it
    ''' returns to String. The key is an Int parameter rather than text built into the SQL.
    ''' </summary>
    Public Function GetProductName(ByVal ProductPK As Integer) As String
        Dim myComm As New SqlCommand
        myComm.CommandText() = "SELECT prod_name FROM products WHERE prod_pk = @prod_pk"
        myComm.Parameters().Add("@prod_pk", SqlDbType.Int)
        myComm.Parameters().Item("@prod_pk").Value = ProductPK

        ' CType converts the Object returned by the scalar call. A value that cannot convert to
        ' String throws here instead of being returned.
        Return CType(MyBase.ExecuteScalar(myComm), String)
    End Function

#End Region

#End Region

#Region " Event Handlers "

#Region " Set Default Values "
    ''' <summary>
    ''' The body is empty, so this class assigns no defaults when the base raises SetDefaultValues.
    ''' Column assignments added here run on every such raise.
    ''' </summary>
    Private Sub ProductsBO_SetDefaultValues()

    End Sub

#End Region

#Region " Check Rules On Current Row "
    ''' <summary>
    ''' The body is empty, so no broken rules are recorded for the current row. Rule checks belong
    ''' here and would report failures through the AddBrokenRule overloads below.
    ''' </summary>
    Private Sub ProductsBO_CheckRulesOnCurrentRow(ByVal e As CheckRulesEventArgs)

    End Sub

#End Region

#End Region

#Region " Business Properties and Methods "


#Region " Build the Fields Collection "

    '------------------------------------------------------------------------------
    '
    ' Required Fields Collection
    '
    '------------------------------------------------------------------------------
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.Browsable(False)> _
    Public Overrides Property RequiredFields() As RequiredFieldsCollection
        Get
            ' Pure pass-through to the base. The override exists so that the Hidden and
            ' Browsable(False) attributes apply, which keeps the collection out of designer code
            ' and the property grid.
            Return MyBase.RequiredFields
        End Get
        Set(ByVal Value As RequiredFieldsCollection)
            MyBase.RequiredFields = Value
        End Set
    End Property

    '------------------------------------------------------------------------------
    '
    ' Parent Relationship Properties
    '
    '------------------------------------------------------------------------------
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.Browsable(False)> _
    Public Overrides Property ParentRelationship() As IBusinessParentRelationship
        Get
            ' Pass-through carrying the same designer attributes. InitializeComponent sets this
            ' during construction, linking prod_pk to the orit_prod_pk key of the OrderItemsBO
            ' type.
            Return MyBase.ParentRelationship
        End Get
        Set(ByVal Value As IBusinessParentRelationship)
            MyBase.ParentRelationship = Value
        End Set
    End Property

    '------------------------------------------------------------------------------
    '
    ' All the Security information for Field Level Security
    '
    '------------------------------------------------------------------------------
    Protected Overrides ReadOnly Property AllFieldNames() As String
        Get
            ' Lists all nine columns, bracketed and comma-separated, in the same order as
            ' CreateTableSchema. A column added to the table must be added here too, or
            ' field-level security will not cover it.
            Return "[prod_pk],[prod_SKU],[prod_Name],[prod_Desc],[prod_Price],[prod_Image],[prod_IsActive],[prod_Created],[prod_Version]"
        End Get

    End Property

    '------------------------------------------------------------------------------
    '
    ' Database base class information stored in the generated code to eliminate the
    ' need to pass this info to the base class.
    '
    '------------------------------------------------------------------------------
    Public Overrides ReadOnly Property Database() As String
        Get
            ' Name passed to the base to select the database entry, so callers never have to
            ' supply it.
            Return "StrataFrameSample"
        End Get
    End Property

    Public Overrides ReadOnly Property PrimaryKeyFields() As String()
        Get
            ' Returns the shared array itself, not a copy. Changing an element would change the
            ' key for every ProductsBO instance.
            Return _PrimaryKeyFields
        End Get
    End Property

    ''' <summary>
    ''' Single-column key. It is the same column that the parent relationship uses as its foreign
    ''' key field.
    ''' </summary>
    Private Shared _PrimaryKeyFields() As String = {"prod_pk"}

    Public Overrides ReadOnly Property TableName() As String
        Get
            ' Together with TableSchema this names dbo.Products, the same table that both custom
            ' queries read.
            Return "Products"
        End Get
    End Property

    Public Overrides ReadOnly Property TableSchema() As String
        Get
            ' Schema half of the qualified table name used by the base.
            Return "dbo"
        End Get
    End Property


    ''' <summary>
    ''' Supplies the column layout of the object's DataTable. In VB, Dim myColumns(8) sets the upper
    ''' bound, which gives nine slots indexed 0 to 8, one per column.
    ''' </summary>
    Protected Overrides Function CreateTableSchema() As System.Data.DataColumn()
        Dim myColumns(8) As DataColumn
        myColumns(0) = New DataColumn("prod_pk", GetType(System.Int32))
        myColumns(1) = New DataColumn("prod_SKU", GetType(System.String))
        myColumns(2) = New DataColumn("prod_Name", GetType(System.String))
        myColumns(3) = New DataColumn("prod_Desc", GetType(System.String))
        myColumns(4) = New DataColumn("prod_Price", GetType(System.Decimal))
        ' The column stores raw bytes. The prod_Image property converts between these bytes and a
        ' Bitmap, so the table and property types differ on purpose.
        myColumns(5) = New DataColumn("prod_Image", GetType(System.Byte()))
        myColumns(6) = New DataColumn("prod_IsActive", GetType(System.Boolean))
        myColumns(7) = New DataColumn("prod_Created", GetType(System.DateTime))
        ' The last slot. Adding a column means raising the bound above 8 and keeping the order in
        ' step with AllFieldNames and the shared lists.
        myColumns(8) = New DataColumn("prod_Version", GetType(System.Int32))
        Return myColumns
    End Function


#End Region


#Region " Add BrokenRule Overloads "
    ''' <summary>
    ''' Typed overload. Rule code can pass a ProductsBOFieldNames member instead of a string, so a
    ''' misspelled field fails at compile time.
    ''' </summary>
    Protected Overloads Sub AddBrokenRule(ByVal Field As ProductsBOFieldNames, ByVal ErrorMessage As String)
        MyBase.AddBrokenRule(Field, ErrorMessage)
    End Sub

    ''' <summary>
    ''' String overload for names with no enum member. Both overloads simply forward their arguments
    ''' to the base unchanged.
    ''' </summary>
    Protected Overloads Sub AddBrokenRule(ByVal FieldName As String, ByVal ErrorMessage As String)
        MyBase.AddBrokenRule(FieldName, ErrorMessage)
    End Sub
#End Region

#Region " Add BrokenRuleByKey Overloads "
    ''' <summary>
    ''' Enum-typed form of the by-key variant. The second argument goes to the base untouched.
    ''' </summary>
    Protected Overloads Sub AddBrokenRuleByKey(ByVal Field As ProductsBOFieldNames, ByVal ErrorMessageKey As String)
        MyBase.AddBrokenRuleByKey(Field, ErrorMessageKey)
    End Sub

    ''' <summary>
    ''' String-named form of the by-key variant, also forwarded unchanged.
    ''' </summary>
    Protected Overloads Sub AddBrokenRuleByKey(ByVal FieldName As String, ByVal ErrorMessageKey As String)
        MyBase.AddBrokenRuleByKey(FieldName, ErrorMessageKey)
    End Sub
#End Region


#Region " Field Name Constants "

    'NOTE: This enum cannot be named "FieldNames" because it will collide with the base FieldNames collection

    ''' <summary>
    ''' An enumeration of field names used when specifying field type parameters. 
    ''' This makes field level methods and handlers strongly typed and thus elminates problems with refactoring, field drift and simple 
    ''' spelling mistakes.
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum ProductsBOFieldNames
        ''' <summary>
        ''' Primary key
        ''' </summary>
        ''' <remarks></remarks>
        prod_pk

        ''' <summary>
        ''' Product SKU
        ''' </summary>
        ''' <remarks></remarks>
        prod_SKU

        ''' <summary>
        ''' Product Name
        ''' </summary>
        ''' <remarks></remarks>
        prod_Name

        ''' <summary>
        ''' Product Description
        ''' </summary>
        ''' <remarks></remarks>
        prod_Desc

        ''' <summary>
        ''' Product Price
        ''' </summary>
        ''' <remarks></remarks>
        prod_Price

        ''' <summary>
        ''' Product Image
        ''' </summary>
        ''' <remarks></remarks>
        prod_Image

        ''' <summary>
        ''' Product Active
        ''' </summary>
        ''' <remarks></remarks>
        prod_IsActive

        ''' <summary>
        ''' Time Stamp
        ''' </summary>
        ''' <remarks></remarks>
        prod_Created

        ''' <summary>
        ''' Row Version
        ''' </summary>
        ''' <remarks></remarks>
        prod_Version

        ''' <summary>
        ''' The only member with no matching column. It is absent from the schema, the descriptors,
        ''' the type maps and the lengths, but it is registered in _FieldEnums. That is why that
        ''' dictionary is sized 10 while the other collections are sized 9.
        ''' </summary>
        CUSTOM_FIELD
    End Enum

#End Region


#Region " Field Level Property Getters / Setters "

    '------------------------------------------------------------------------------
    '
    ' Standard Property Getter / Setters
    '
    '------------------------------------------------------------------------------
    <System.ComponentModel.Description("Primary key"), _
    BusinessFieldDisplayInEditor(), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.Browsable(False)> _
    Public Property prod_pk() As Integer
        Get
            ' CurrentRow returns Object, and the value is converted implicitly to Integer on
            ' return. A column holding DBNull cannot convert, so reading this property then
            ' throws.
            Return CurrentRow("prod_pk")
        End Get
        Set(ByVal Value As Integer)
            ' Writing through the DataRow indexer changes that row's RowState from Unchanged to
            ' Modified. The base relies on that state to know the row needs saving.
            CurrentRow("prod_pk") = Value
        End Set
    End Property


    '------------------------------------------------------------------------------
    '
    ' Standard Property Getter / Setters
    '
    '------------------------------------------------------------------------------
    <System.ComponentModel.Description("Product SKU"), _
    BusinessFieldDisplayInEditor(), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.Browsable(False)> _
    Public Property prod_SKU() As String
        Get
            ' Same implicit conversion as the other getters. The recorded length of 20 and the
            ' AnsiString type are metadata in the shared constructor, not checks made here.
            Return CurrentRow("prod_SKU")
        End Get
        Set(ByVal Value As String)
            CurrentRow("prod_SKU") = Value
        End Set
    End Property


    '------------------------------------------------------------------------------
    '
    ' Standard Property Getter / Setters
    '
    '------------------------------------------------------------------------------
    <System.ComponentModel.Description("Product Name"), _
    BusinessFieldDisplayInEditor(), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.Browsable(False)> _
    Public Property prod_Name() As String
        Get
            ' Recorded as a Unicode String with length 200, unlike the AnsiString SKU.
            Return CurrentRow("prod_Name")
        End Get
        Set(ByVal Value As String)
            CurrentRow("prod_Name") = Value
        End Set
    End Property


    '------------------------------------------------------------------------------
    '
    ' Standard Property Getter / Setters
    '
    '------------------------------------------------------------------------------
    <System.ComponentModel.Description("Product Description"), _
    BusinessFieldDisplayInEditor(), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.Browsable(False)> _
    Public Property prod_Desc() As String
        Get
            ' Same pattern as prod_Name, with a recorded length of 2000.
            Return CurrentRow("prod_Desc")
        End Get
        Set(ByVal Value As String)
            CurrentRow("prod_Desc") = Value
        End Set
    End Property


    '------------------------------------------------------------------------------
    '
    ' Standard Property Getter / Setters
    '
    '------------------------------------------------------------------------------
    <System.ComponentModel.Description("Product Price"), _
    BusinessFieldDisplayInEditor(), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.Browsable(False)> _
    Public Property prod_Price() As Decimal
        Get
            ' Decimal on the .NET side; the shared constructor records it as DbType.Currency.
            Return CurrentRow("prod_Price")
        End Get
        Set(ByVal Value As Decimal)
            CurrentRow("prod_Price") = Value
        End Set
    End Property


    '------------------------------------------------------------------------------
    '
    ' Standard Property Getter / Setters
    '
    '------------------------------------------------------------------------------
    <System.ComponentModel.Description("Product Image"), _
    BusinessFieldDisplayInEditor(), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.Browsable(False)> _
    Public Property prod_Image() As System.Drawing.Bitmap
        Get
            ' The column's bytes are turned back into an object by deserializing a MemoryStream
            ' over them. The stored form is therefore a serialized Bitmap object, not an image
            ' file.
            Try
                Return CType(BinaryFormatter.Deserialize(New System.IO.MemoryStream(CType(CurrentRow("prod_Image"), Byte()))), System.Drawing.Bitmap)
            Catch
                Return Nothing
            End Try
        End Get
        Set(ByVal Value As System.Drawing.Bitmap)
            ' Serializes the whole Bitmap into memory. The resulting bytes can only be read back
            ' through the matching Deserialize in the getter.
            Dim myStream As New System.IO.MemoryStream()
            BinaryFormatter.Serialize(myStream, Value)
            ' ToArray copies just the bytes written, up to the stream's length. The column
            ' therefore gets an array sized exactly to the serialized Bitmap.
            CurrentRow("prod_Image") = myStream.ToArray()
        End Set
    End Property


    '------------------------------------------------------------------------------
    '
    ' Standard Property Getter / Setters
    '
    '------------------------------------------------------------------------------
    <System.ComponentModel.Description("Product Active"), _
    BusinessFieldDisplayInEditor(), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.Browsable(False)> _
    Public Property prod_IsActive() As Boolean
        Get
            ' This is the flag that FillActiveProductBySku filters on with prod_isactive = 1.
            Return CurrentRow("prod_IsActive")
        End Get
        Set(ByVal Value As Boolean)
            CurrentRow("prod_IsActive") = Value
        End Set
    End Property


    '------------------------------------------------------------------------------
    '
    ' Standard Property Getter / Setters
    '
    '------------------------------------------------------------------------------
    <System.ComponentModel.Description("Time Stamp"), _
    BusinessFieldDisplayInEditor(), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.Browsable(False)> _
    Public Property prod_Created() As Date
        Get
            ' VB Date is System.DateTime, matching the column type declared in CreateTableSchema.
            Return CurrentRow("prod_Created")
        End Get
        Set(ByVal Value As Date)
            CurrentRow("prod_Created") = Value
        End Set
    End Property


    '------------------------------------------------------------------------------
    '
    ' Standard Property Getter / Setters
    '
    '------------------------------------------------------------------------------
    <System.ComponentModel.Description("Row Version"), _
    BusinessFieldDisplayInEditor(), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.Browsable(False)> _
    Public Property prod_Version() As Integer
        Get
            ' Int32 like the key. The shared constructor records the same length (4) and the same
            ' native type entry for both.
            Return CurrentRow("prod_Version")
        End Get
        Set(ByVal Value As Integer)
            CurrentRow("prod_Version") = Value
        End Set
    End Property

    '------------------------------------------------------------------------------
    '
    ' Standard public method overrides that return type
    '
    '------------------------------------------------------------------------------
    Public Overrides Function GetFieldEnumType() As System.Type
        ' Tells the base which enum names the fields. Its members pair with the string keys in
        ' _FieldEnums.
        Return GetType(ProductsBOFieldNames)
    End Function

#End Region


#Region " Check Field Security Event "

    '------------------------------------------------------------------------------
    '
    ' Create a strongly-typed Field Validation EventArgs
    '
    '------------------------------------------------------------------------------
    Protected Overrides Function CreateNewFieldSecurityEventArgs(ByVal Field As System.Enum, ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As MicroFour.StrataFrame.Security.PermissionInfo) As MicroFour.StrataFrame.Business.CheckFieldSecurityEventArgsBase
        ' Must build the generic argument type typed by ProductsBOFieldNames. OnCheckFieldSecurity
        ' casts the base argument back to exactly that type. If any other type were returned, that
        ' cast would throw InvalidCastException.
        Return New CheckFieldSecurityEventArgs(Of ProductsBOFieldNames)(Field, CustomField, PermissionKey, Perm)
    End Function

    '------------------------------------------------------------------------------
    '
    ' Create the delegate used to call the event.
    '
    '------------------------------------------------------------------------------
    Public Delegate Sub CheckFieldSecurityEventHandler(ByVal sender As Object, ByVal e As CheckFieldSecurityEventArgs(Of ProductsBOFieldNames))

    '------------------------------------------------------------------------------
    '
    ' Create the instance of the event to be consumed by others
    ' that will use the strongly typed CheckFieldSecurityEventArgs(Of ProductsBOFieldNames)
    ' event object.
    '
    '------------------------------------------------------------------------------
    Public Shadows Event CheckFieldSecurity As CheckFieldSecurityEventHandler

    '------------------------------------------------------------------------------
    '
    ' Raise the event.
    '
    '------------------------------------------------------------------------------
    Protected Overrides Sub OnCheckFieldSecurity(ByVal e As CheckFieldSecurityEventArgsBase)
        ' Because the event is declared Shadows, this line raises only the strongly typed
        ' CheckFieldSecurity declared in this class. Handlers attached to the base event through a
        ' base-typed reference are not called here. When there are no handlers, RaiseEvent does
        ' nothing.
        RaiseEvent CheckFieldSecurity(Me, CType(e, CheckFieldSecurityEventArgs(Of ProductsBOFieldNames)))
    End Sub


#End Region


#Region " Populate the BusinessLayer Collections "

    ''' <summary>
    ''' Runs once, before the first use of ProductsBO, so every instance shares the tables built
    ''' here. Dictionary.Add throws ArgumentException on a duplicate key. A column listed twice
    ''' would therefore fail the type initializer and leave the class unusable.
    ''' </summary>
    Shared Sub New()
        ' Create the FieldPropertyDescriptor Collection
        _PropertyDescriptors = New MicroFour.StrataFrame.Business.PropertyDescriptorDictionary(14)
        ' Maps each column name to a nested descriptor that reads and writes the typed property.
        ' The key must equal the name the descriptor passes to its base constructor.
        _PropertyDescriptors.Add("prod_pk", New Field_prod_pk_Descriptor())
        _PropertyDescriptors.Add("prod_SKU", New Field_prod_SKU_Descriptor())
        _PropertyDescriptors.Add("prod_Name", New Field_prod_Name_Descriptor())
        _PropertyDescriptors.Add("prod_Desc", New Field_prod_Desc_Descriptor())
        _PropertyDescriptors.Add("prod_Price", New Field_prod_Price_Descriptor())
        _PropertyDescriptors.Add("prod_Image", New Field_prod_Image_Descriptor())
        _PropertyDescriptors.Add("prod_IsActive", New Field_prod_IsActive_Descriptor())
        _PropertyDescriptors.Add("prod_Created", New Field_prod_Created_Descriptor())
        _PropertyDescriptors.Add("prod_Version", New Field_prod_Version_Descriptor())

        ' Instantiate new field list.
        _AllFieldsList = New System.Collections.Generic.List(Of String)(9)

        ' Add fields to the field list
        _AllFieldsList.Add("prod_pk")
        ' The list keeps insertion order, which follows the same column order as CreateTableSchema
        ' and AllFieldNames.
        _AllFieldsList.Add("prod_SKU")
        _AllFieldsList.Add("prod_Name")
        _AllFieldsList.Add("prod_Desc")
        _AllFieldsList.Add("prod_Price")
        _AllFieldsList.Add("prod_Image")
        _AllFieldsList.Add("prod_IsActive")
        _AllFieldsList.Add("prod_Created")
        _AllFieldsList.Add("prod_Version")

        ' Instantiate new field list.
        _FieldDbTypes = New System.Collections.Generic.Dictionary(Of String, System.Data.DbType)(9)

        ' Add fields to the field list
        _FieldDbTypes.Add("prod_pk", System.Data.DbType.Int32)
        ' The SKU is the only AnsiString entry, matching the VarChar parameter in
        ' FillActiveProductBySku. The other text fields are String.
        _FieldDbTypes.Add("prod_SKU", System.Data.DbType.AnsiString)
        _FieldDbTypes.Add("prod_Name", System.Data.DbType.String)
        _FieldDbTypes.Add("prod_Desc", System.Data.DbType.String)
        ' The .NET property is Decimal, recorded here as Currency for the database side.
        _FieldDbTypes.Add("prod_Price", System.Data.DbType.Currency)
        _FieldDbTypes.Add("prod_Image", System.Data.DbType.Binary)
        _FieldDbTypes.Add("prod_IsActive", System.Data.DbType.Boolean)
        _FieldDbTypes.Add("prod_Created", System.Data.DbType.DateTime)
        _FieldDbTypes.Add("prod_Version", System.Data.DbType.Int32)

        ' Instantiate the field enums collection
        _FieldEnums = New BusinessLayerFieldEnumDictionary(10)

        ' Add the enums to the field enums collection
        _FieldEnums.Add("prod_pk", ProductsBO.ProductsBOFieldNames.prod_pk)
        ' Each entry pairs a column name with its enum member. This lets the base turn a field
        ' name into the typed enum that the security and rule overloads accept.
        _FieldEnums.Add("prod_SKU", ProductsBO.ProductsBOFieldNames.prod_SKU)
        _FieldEnums.Add("prod_Name", ProductsBO.ProductsBOFieldNames.prod_Name)
        _FieldEnums.Add("prod_Desc", ProductsBO.ProductsBOFieldNames.prod_Desc)
        _FieldEnums.Add("prod_Price", ProductsBO.ProductsBOFieldNames.prod_Price)
        _FieldEnums.Add("prod_Image", ProductsBO.ProductsBOFieldNames.prod_Image)
        _FieldEnums.Add("prod_IsActive", ProductsBO.ProductsBOFieldNames.prod_IsActive)
        _FieldEnums.Add("prod_Created", ProductsBO.ProductsBOFieldNames.prod_Created)
        _FieldEnums.Add("prod_Version", ProductsBO.ProductsBOFieldNames.prod_Version)
        ' Registered only here, so the custom name can still resolve to an enum member even though
        ' it has no column or descriptor.
        _FieldEnums.Add("CUSTOM_FIELD", ProductsBO.ProductsBOFieldNames.CUSTOM_FIELD)


        ' Instantiate new field list.
        _FieldLengths = New System.Collections.Generic.Dictionary(Of String, Integer)(9)

        ' Add fields to the field list
        _FieldLengths.Add("prod_pk", 4)
        ' Lengths are recorded per column as metadata for the base. Nothing in this class checks
        ' values against them.
        _FieldLengths.Add("prod_SKU", 20)
        _FieldLengths.Add("prod_Name", 200)
        _FieldLengths.Add("prod_Desc", 2000)
        _FieldLengths.Add("prod_Price", 8)
        _FieldLengths.Add("prod_Image", -1)
        _FieldLengths.Add("prod_IsActive", 1)
        _FieldLengths.Add("prod_Created", 8)
        _FieldLengths.Add("prod_Version", 4)


        ' Instantiate new field list.
        _FieldNativeDbTypes = New System.Collections.Generic.Dictionary(Of String, Integer)(9)

        ' Add fields to the field list
        _FieldNativeDbTypes.Add("prod_pk", 8)
        ' One integer per column for the native database type. The values are consumed by the
        ' base, not by this class.
        _FieldNativeDbTypes.Add("prod_SKU", 22)
        _FieldNativeDbTypes.Add("prod_Name", 12)
        _FieldNativeDbTypes.Add("prod_Desc", 12)
        _FieldNativeDbTypes.Add("prod_Price", 9)
        _FieldNativeDbTypes.Add("prod_Image", 21)
        _FieldNativeDbTypes.Add("prod_IsActive", 2)
        _FieldNativeDbTypes.Add("prod_Created", 4)
        _FieldNativeDbTypes.Add("prod_Version", 8)

        ' Created empty with no keys added, so no field has a permission key assigned by this
        ' class.
        _FieldPermissionKeys = New System.Collections.Generic.Dictionary(Of String, String)(9)
    End Sub

#Region " Fields Collection Property "

    '------------------------------------------------------------------------------
    '
    ' Create the lists, dictionaries and collections
    '
    '------------------------------------------------------------------------------
    Private Shared _AllFieldsList As System.Collections.Generic.List(Of String)

    ''' <summary>
    ''' Returns the shared list itself. Any change made through it affects every instance.
    ''' </summary>
    Public Overrides ReadOnly Property AllFieldsList() As System.Collections.Generic.List(Of String)
        Get
            Return _AllFieldsList
        End Get
    End Property
    Private Shared _FieldDbTypes As System.Collections.Generic.Dictionary(Of String, System.Data.DbType)

    ''' <summary>
    ''' Shared dictionary of DbTypes filled in the shared constructor.
    ''' </summary>
    Public Overrides ReadOnly Property FieldDbTypes() As System.Collections.Generic.Dictionary(Of String, System.Data.DbType)
        Get
            Return _FieldDbTypes
        End Get
    End Property
    Private Shared _FieldEnums As BusinessLayerFieldEnumDictionary

    ''' <summary>
    ''' Shared name-to-enum map, including CUSTOM_FIELD.
    ''' </summary>
    Public Overrides ReadOnly Property FieldEnums() As BusinessLayerFieldEnumDictionary
        Get
            Return _FieldEnums
        End Get
    End Property
    Private Shared _FieldLengths As System.Collections.Generic.Dictionary(Of String, Integer)

    ''' <summary>
    ''' Shared map of recorded lengths.
    ''' </summary>
    Public Overrides ReadOnly Property FieldLengths() As System.Collections.Generic.Dictionary(Of String, Integer)
        Get
            Return _FieldLengths
        End Get
    End Property
    Private Shared _FieldNativeDbTypes As System.Collections.Generic.Dictionary(Of String, Integer)

    ''' <summary>
    ''' Shared map of native type numbers.
    ''' </summary>
    Public Overrides ReadOnly Property FieldNativeDbTypes() As System.Collections.Generic.Dictionary(Of String, Integer)
        Get
            Return _FieldNativeDbTypes
        End Get
    End Property
    Private Shared _FieldPermissionKeys As System.Collections.Generic.Dictionary(Of String, String)

    ''' <summary>
    ''' Shared and empty unless other code adds keys to it.
    ''' </summary>
    Public Overrides ReadOnly Property FieldPermissionKeys() As System.Collections.Generic.Dictionary(Of String, String)
        Get
            Return _FieldPermissionKeys
        End Get
    End Property

#End Region

#Region " Field Descriptors "

    ''' <summary>
    ''' Each descriptor adapts one typed property for data binding. GetValue and SetValue cast the
    ''' component to ProductsBO, so a component of any other type throws InvalidCastException.
    ''' </summary>
    Private Class Field_prod_pk_Descriptor
        Inherits FieldPropertyDescriptor

        Sub New()
            ' This name must match the key used in _PropertyDescriptors and the column name in
            ' CurrentRow.
            MyBase.New("prod_pk")
        End Sub

        ''' <summary>
        ''' Goes through the prod_pk property, so it inherits that getter's DBNull behaviour.
        ''' </summary>
        Public Overrides Function GetValue(ByVal component As Object) As Object
            Return CType(component, ProductsBO).prod_pk
        End Function

        ''' <summary>
        ''' Value is converted implicitly to Integer. For example, a boxed 5 and the string "5" both
        ''' end up as 5, while a non-numeric string throws.
        ''' </summary>
        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, ProductsBO).prod_pk = Value
        End Sub

        ''' <summary>
        ''' Reported type for binding. It must agree with the property's own type.
        ''' </summary>
        Private _PropertyType As Type = GetType(System.Int32)
        Public Overrides ReadOnly Property PropertyType() As Type
            Get
                Return _PropertyType
            End Get
        End Property

        ''' <summary>
        ''' Returns the outer class's shared type, so every descriptor reports ProductsBO as its
        ''' component.
        ''' </summary>
        Public Overrides ReadOnly Property ComponentType() As Type
            Get
                Return _ComponentType
            End Get
        End Property

    End Class
    Private Class Field_prod_SKU_Descriptor
        Inherits FieldPropertyDescriptor

        Sub New()
            MyBase.New("prod_SKU")
        End Sub

        ''' <summary>
        ''' Reads through prod_SKU, so DBNull handling matches that property.
        ''' </summary>
        Public Overrides Function GetValue(ByVal component As Object) As Object
            Return CType(component, ProductsBO).prod_SKU
        End Function

        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            ' Any value convertible to String is accepted and written to the row.
            CType(component, ProductsBO).prod_SKU = Value
        End Sub

        Private _PropertyType As Type = GetType(System.String)
        Public Overrides ReadOnly Property PropertyType() As Type
            Get
                Return _PropertyType
            End Get
        End Property

        Public Overrides ReadOnly Property ComponentType() As Type
            Get
                Return _ComponentType
            End Get
        End Property

    End Class
    Private Class Field_prod_Name_Descriptor
        Inherits FieldPropertyDescriptor

        Sub New()
            MyBase.New("prod_Name")
        End Sub

        ''' <summary>
        ''' Same pattern, for the Unicode name column.
        ''' </summary>
        Public Overrides Function GetValue(ByVal component As Object) As Object
            Return CType(component, ProductsBO).prod_Name
        End Function

        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, ProductsBO).prod_Name = Value
        End Sub

        Private _PropertyType As Type = GetType(System.String)
        Public Overrides ReadOnly Property PropertyType() As Type
            Get
                Return _PropertyType
            End Get
        End Property

        Public Overrides ReadOnly Property ComponentType() As Type
            Get
                Return _ComponentType
            End Get
        End Property

    End Class
    Private Class Field_prod_Desc_Descriptor
        Inherits FieldPropertyDescriptor

        Sub New()
            MyBase.New("prod_Desc")
        End Sub

        ''' <summary>
        ''' Same pattern, for the description column.
        ''' </summary>
        Public Overrides Function GetValue(ByVal component As Object) As Object
            Return CType(component, ProductsBO).prod_Desc
        End Function

        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            CType(component, ProductsBO).prod_Desc = Value
        End Sub

        Private _PropertyType As Type = GetType(System.String)
        Public Overrides ReadOnly Property PropertyType() As Type
            Get
                Return _PropertyType
            End Get
        End Property

        Public Overrides ReadOnly Property ComponentType() As Type
            Get
                Return _ComponentType
            End Get
        End Property

    End Class
    Private Class Field_prod_Price_Descriptor
        Inherits FieldPropertyDescriptor

        Sub New()
            MyBase.New("prod_Price")
        End Sub

        ''' <summary>
        ''' Returns the Decimal value boxed as Object.
        ''' </summary>
        Public Overrides Function GetValue(ByVal component As Object) As Object
            Return CType(component, ProductsBO).prod_Price
        End Function

        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            ' Implicit conversion to Decimal. For example, a boxed Integer 12 becomes 12D before
            ' it is stored.
            CType(component, ProductsBO).prod_Price = Value
        End Sub

        Private _PropertyType As Type = GetType(System.Decimal)
        Public Overrides ReadOnly Property PropertyType() As Type
            Get
                Return _PropertyType
            End Get
        End Property

        Public Overrides ReadOnly Property ComponentType() As Type
            Get
                Return _ComponentType
            End Get
        End Property

    End Class
    ''' <summary>
    ''' Exposes the Bitmap view of the byte column. Bound controls therefore see an image, not
    ''' bytes.
    ''' </summary>
    Private Class Field_prod_Image_Descriptor
        Inherits FieldPropertyDescriptor

        Sub New()
            MyBase.New("prod_Image")
        End Sub

        Public Overrides Function GetValue(ByVal component As Object) As Object
            ' Never throws from deserialization, because the prod_Image getter returns Nothing on
            ' any failure.
            Return CType(component, ProductsBO).prod_Image
        End Function

        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            ' Unlike the other descriptors, this one converts explicitly. Nothing passes through
            ' as Nothing, and a value that is not a Bitmap throws InvalidCastException before the
            ' setter runs.
            CType(component, ProductsBO).prod_Image = CType(Value, System.Drawing.Bitmap)
        End Sub

        ''' <summary>
        ''' Bitmap, not Byte(), so designers and bindings treat the field as an image.
        ''' </summary>
        Private _PropertyType As Type = GetType(System.Drawing.Bitmap)
        Public Overrides ReadOnly Property PropertyType() As Type
            Get
                Return _PropertyType
            End Get
        End Property

        Public Overrides ReadOnly Property ComponentType() As Type
            Get
                Return _ComponentType
            End Get
        End Property

    End Class
    Private Class Field_prod_IsActive_Descriptor
        Inherits FieldPropertyDescriptor

        Sub New()
            MyBase.New("prod_IsActive")
        End Sub

        ''' <summary>
        ''' Returns the Boolean boxed as Object.
        ''' </summary>
        Public Overrides Function GetValue(ByVal component As Object) As Object
            Return CType(component, ProductsBO).prod_IsActive
        End Function

        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            ' Implicit conversion to Boolean. For example, a boxed Integer 0 becomes False and 1
            ' becomes True.
            CType(component, ProductsBO).prod_IsActive = Value
        End Sub

        Private _PropertyType As Type = GetType(System.Boolean)
        Public Overrides ReadOnly Property PropertyType() As Type
            Get
                Return _PropertyType
            End Get
        End Property

        Public Overrides ReadOnly Property ComponentType() As Type
            Get
                Return _ComponentType
            End Get
        End Property

    End Class
    Private Class Field_prod_Created_Descriptor
        Inherits FieldPropertyDescriptor

        Sub New()
            MyBase.New("prod_Created")
        End Sub

        Public Overrides Function GetValue(ByVal component As Object) As Object
            ' Returns the DateTime boxed as Object.
            Return CType(component, ProductsBO).prod_Created
        End Function

        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            ' Implicit conversion to Date. A string such as a parsable date text converts; an
            ' unparsable one throws.
            CType(component, ProductsBO).prod_Created = Value
        End Sub

        Private _PropertyType As Type = GetType(System.DateTime)
        Public Overrides ReadOnly Property PropertyType() As Type
            Get
                Return _PropertyType
            End Get
        End Property

        Public Overrides ReadOnly Property ComponentType() As Type
            Get
                Return _ComponentType
            End Get
        End Property

    End Class
    Private Class Field_prod_Version_Descriptor
        Inherits FieldPropertyDescriptor

        Sub New()
            MyBase.New("prod_Version")
        End Sub

        Public Overrides Function GetValue(ByVal component As Object) As Object
            ' Same pattern as prod_pk, for the version column.
            Return CType(component, ProductsBO).prod_Version
        End Function

        Public Overrides Sub SetValue(ByVal component As Object, ByVal Value As Object)
            ' Converted to Integer the same way as prod_pk.
            CType(component, ProductsBO).prod_Version = Value
        End Sub

        Private _PropertyType As Type = GetType(System.Int32)
        Public Overrides ReadOnly Property PropertyType() As Type
            Get
                Return _PropertyType
            End Get
        End Property

        Public Overrides ReadOnly Property ComponentType() As Type
            Get
                Return _ComponentType
            End Get
        End Property

    End Class

#End Region

#End Region

#Region " Custom Property Descriptor Handling "

#Region " Evaluate Custom Descriptor Flag "

    ''' <summary>
    ''' Shared across all instances. It starts False each time the application loads the class.
    ''' </summary>
    Private Shared _AreCustomDescriptorsEvaluated As Boolean = False
    Protected Overrides ReadOnly Property AreCustomDescriptorsEvaluated() As Boolean
        Get
            ' Flag the Evaluated Boolean as true on each call 
            ' after returning the previous value.
            Dim Return_Value As Boolean = _AreCustomDescriptorsEvaluated
            ' The flag flips during the read, so the first read anywhere returns False and every
            ' later read returns True. For example, the first instance asks and gets False, and
            ' any instance asking afterwards gets True.
            _AreCustomDescriptorsEvaluated = True
            Return Return_Value
        End Get
    End Property

#End Region

#Region " Type of Class "

    ''' <summary>
    ''' Read by each descriptor's ComponentType, so all of them report ProductsBO.
    ''' </summary>
    Private Shared _ComponentType As Type = GetType(ProductsBO)

#End Region

    ''' <summary>
    ''' Exposes the shared descriptor dictionary that the shared constructor fills with nine
    ''' entries.
    ''' </summary>
    Protected Overrides ReadOnly Property PropertyDescriptors() As MicroFour.StrataFrame.Business.PropertyDescriptorDictionary
        Get
            ' The same dictionary instance is returned to every caller and every instance.
            Return _PropertyDescriptors
        End Get
    End Property
    Private Shared _PropertyDescriptors As MicroFour.StrataFrame.Business.PropertyDescriptorDictionary


#End Region

#End Region

End Class
