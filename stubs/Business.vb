' The framework stand-in: a small working replacement for the application framework's business layer.
' A business object is a table of rows with a current row, filled from the data source and saved
' back to it with parameterised commands.
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports MicroFour.StrataFrame.Data
Imports MySqlConnector

Namespace MicroFour.StrataFrame.Business

    Public Enum BusinessEditingState
        Idle
        Editing
        Adding
    End Enum

    Public Enum BusinessUndoType
        CurrentRowOnly
        AllRows
    End Enum

    Public Enum BusinessCloneDataType
        ''' <summary>Clears this object and copies the rows of the source's default view (deleted rows left out).</summary>
        ClearAndFillFromDefaultView
        ''' <summary>Clears this object and copies every row of the source's table, deleted ones too.</summary>
        ClearAndFillFromCompleteTable
        ''' <summary>Clears this object and copies the whole table, the rows keeping their state.</summary>
        DeepCloneWithDatastore
        ''' <summary>Adds the rows of the source's default view to the rows this object already has.</summary>
        AppendFromDefaultView
    End Enum

    Public Enum BusinessNavigatedPosition
        First
        Prior
        [Next]
        Last
        ''' <summary>The current row was set by a fill, a seek, an add, an undo or a delete.</summary>
        Absolute
        ''' <summary>The current row was moved without a navigation of the user's (not raised by the stand-in).</summary>
        Moved
    End Enum

    Public Class CheckRulesEventArgs
        Inherits EventArgs
    End Class

    Public Class NavigatedEventArgs
        Inherits EventArgs
        Public ReadOnly NavigatedPosition As BusinessNavigatedPosition
        Public Sub New(ByVal Position As BusinessNavigatedPosition)
            NavigatedPosition = Position
        End Sub
    End Class

    Public Class EditingStateChangedEventArgs
        Inherits EventArgs
        Public ReadOnly EditingState As BusinessEditingState
        Public Sub New(ByVal State As BusinessEditingState)
            EditingState = State
        End Sub
    End Class

    Public Class RequiredField
        Public Property FieldName As String
        Public Property FieldType As SqlDbType
    End Class

    Public Class RequiredFieldsCollection
        Inherits List(Of RequiredField)
    End Class

    Public Interface IBusinessParentRelationship
        Property ForeignKeyField As String()
        Property ParentBusinessObjectType As String
        Property ParentPrimaryKeyField As String()
    End Interface

    Public Class BusinessParentRelationship
        Implements IBusinessParentRelationship
        Public Property ForeignKeyField As String() Implements IBusinessParentRelationship.ForeignKeyField
        Public Property ParentBusinessObjectType As String Implements IBusinessParentRelationship.ParentBusinessObjectType
        Public Property ParentPrimaryKeyField As String() Implements IBusinessParentRelationship.ParentPrimaryKeyField
    End Class

    Public Class BusinessLayerFieldEnumDictionary
        Inherits Dictionary(Of String, System.Enum)
        Public Sub New(ByVal capacity As Integer)
            MyBase.New(capacity)
        End Sub
    End Class

    Public Class PropertyDescriptorDictionary
        Inherits Dictionary(Of String, PropertyDescriptor)
        Public Sub New(ByVal capacity As Integer)
            MyBase.New(capacity)
        End Sub
    End Class

    Public MustInherit Class FieldPropertyDescriptor
        Inherits PropertyDescriptor
        Public Sub New(ByVal name As String)
            MyBase.New(name, New Attribute() {})
        End Sub
        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return False
            End Get
        End Property
        Public Overrides Function CanResetValue(ByVal component As Object) As Boolean
            Return False
        End Function
        Public Overrides Sub ResetValue(ByVal component As Object)
        End Sub
        Public Overrides Function ShouldSerializeValue(ByVal component As Object) As Boolean
            Return False
        End Function
    End Class

    ''' <summary>Describes a property of a business object that is read through reflection.</summary>
    Public Class ReflectionPropertyDescriptor
        Inherits FieldPropertyDescriptor
        Private ReadOnly _Property As Reflection.PropertyInfo
        Private ReadOnly _ComponentType As Type
        Public Sub New(ByVal name As String, ByVal componentType As Type)
            MyBase.New(name)
            _ComponentType = componentType
            _Property = componentType.GetProperty(name)
        End Sub
        Public Overrides Function GetValue(ByVal component As Object) As Object
            Return _Property.GetValue(component, Nothing)
        End Function
        Public Overrides Sub SetValue(ByVal component As Object, ByVal value As Object)
            If _Property.CanWrite Then _Property.SetValue(component, value, Nothing)
        End Sub
        Public Overrides ReadOnly Property PropertyType As Type
            Get
                Return _Property.PropertyType
            End Get
        End Property
        Public Overrides ReadOnly Property ComponentType As Type
            Get
                Return _ComponentType
            End Get
        End Property
    End Class

    Public MustInherit Class CheckFieldSecurityEventArgsBase
        Inherits EventArgs
        Public ReadOnly CustomField As String
        Public ReadOnly PermissionKey As String
        Public ReadOnly Permission As MicroFour.StrataFrame.Security.PermissionInfo
        Protected Sub New(ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As MicroFour.StrataFrame.Security.PermissionInfo)
            Me.CustomField = CustomField
            Me.PermissionKey = PermissionKey
            Permission = Perm
        End Sub
    End Class

    Public Class CheckFieldSecurityEventArgs(Of T)
        Inherits CheckFieldSecurityEventArgsBase
        Public ReadOnly Field As System.Enum
        Public Sub New(ByVal Field As System.Enum, ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As MicroFour.StrataFrame.Security.PermissionInfo)
            MyBase.New(CustomField, PermissionKey, Perm)
            Me.Field = Field
        End Sub
    End Class

    ''' <summary>
    ''' The business object: a table of rows (from the overridden table definition) with a current
    ''' row, filled from and saved to the data source.
    ''' </summary>
    <Serializable()>
    Public Class BusinessLayerBase
        Inherits Component

        Public Event CheckRulesOnCurrentRow(ByVal e As CheckRulesEventArgs)
        Public Event SetDefaultValues()
        Public Event Navigated(ByVal e As NavigatedEventArgs)
        Public Event EditingStateChanged(ByVal e As EditingStateChangedEventArgs)
        ''' <summary>Raised when the current row or one of its values changed, so bound controls show it.</summary>
        Friend Event CurrentDataChanged As EventHandler

        Private _Table As DataTable
        Private _Index As Integer = -1
        Private _EditingState As BusinessEditingState = BusinessEditingState.Idle
        Private _NextTemporaryKey As Integer = -1
        Private _ParentBusinessObject As BusinessLayerBase
        Private _ParentContainer As ContainerControl
        Private _RequiredFields As New RequiredFieldsCollection
        Private _ParentRelationship As IBusinessParentRelationship
        Private ReadOnly _Children As New List(Of BusinessLayerBase)
        Private ReadOnly _BrokenRules As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private _EditStart As DataRow
        Private _EditStartValues As Object()
        Private _Formatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter

        Public Sub New()
            MyBase.New()
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New()
        End Sub

#Region "Table definition (overridden by each business object)"
        Protected Overridable ReadOnly Property AllFieldNames As String
            Get
                Return ""
            End Get
        End Property
        Public Overridable ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property
        Public Overridable ReadOnly Property PrimaryKeyFields As String()
            Get
                Return New String() {}
            End Get
        End Property
        Public Overridable ReadOnly Property TableName As String
            Get
                Return ""
            End Get
        End Property
        Public Overridable ReadOnly Property TableSchema As String
            Get
                Return ""
            End Get
        End Property
        Protected Overridable Function CreateTableSchema() As DataColumn()
            Return New DataColumn() {}
        End Function
        Public Overridable ReadOnly Property AllFieldsList As List(Of String)
            Get
                Return New List(Of String)
            End Get
        End Property
        Public Overridable ReadOnly Property FieldDbTypes As Dictionary(Of String, DbType)
            Get
                Return New Dictionary(Of String, DbType)
            End Get
        End Property
        Public Overridable ReadOnly Property FieldEnums As BusinessLayerFieldEnumDictionary
            Get
                Return New BusinessLayerFieldEnumDictionary(0)
            End Get
        End Property
        Public Overridable ReadOnly Property FieldLengths As Dictionary(Of String, Integer)
            Get
                Return New Dictionary(Of String, Integer)
            End Get
        End Property
        Public Overridable ReadOnly Property FieldNativeDbTypes As Dictionary(Of String, Integer)
            Get
                Return New Dictionary(Of String, Integer)
            End Get
        End Property
        Public Overridable ReadOnly Property FieldPermissionKeys As Dictionary(Of String, String)
            Get
                Return New Dictionary(Of String, String)
            End Get
        End Property
        Public Overridable Function GetFieldEnumType() As Type
            Return Nothing
        End Function
        Protected Overridable Function CreateNewFieldSecurityEventArgs(ByVal Field As System.Enum, ByVal CustomField As String, ByVal PermissionKey As String, ByVal Perm As MicroFour.StrataFrame.Security.PermissionInfo) As CheckFieldSecurityEventArgsBase
            Return Nothing
        End Function
        Protected Overridable Sub OnCheckFieldSecurity(ByVal e As CheckFieldSecurityEventArgsBase)
        End Sub
        Protected Overridable ReadOnly Property AreCustomDescriptorsEvaluated As Boolean
            Get
                Return True
            End Get
        End Property
        Protected Overridable ReadOnly Property PropertyDescriptors As PropertyDescriptorDictionary
            Get
                Return New PropertyDescriptorDictionary(0)
            End Get
        End Property
        Protected Overridable Function GetCustomBindablePropertyDescriptors() As FieldPropertyDescriptor()
            Return New FieldPropertyDescriptor() {}
        End Function
        Public Overridable Property RequiredFields As RequiredFieldsCollection
            Get
                Return _RequiredFields
            End Get
            Set(ByVal value As RequiredFieldsCollection)
                _RequiredFields = value
            End Set
        End Property
        Public Overridable Property ParentRelationship As IBusinessParentRelationship
            Get
                Return _ParentRelationship
            End Get
            Set(ByVal value As IBusinessParentRelationship)
                _ParentRelationship = value
            End Set
        End Property
#End Region

#Region "Properties"
        Public Property DataSourceKey As String = ""

        Public Property SynchronizingObject As ISynchronizeInvoke

        Protected ReadOnly Property BinaryFormatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Get
                Return _Formatter
            End Get
        End Property

        Public Property ParentContainer As ContainerControl
            Get
                Return _ParentContainer
            End Get
            Set(ByVal value As ContainerControl)
                _ParentContainer = value
                Dim form = TryCast(value, MicroFour.StrataFrame.UI.Windows.Forms.StandardForm)
                If form IsNot Nothing Then form.RegisterBusinessObject(Me)
            End Set
        End Property

        ''' <summary>The parent whose key a new row takes and whose new key is handed on to this object's rows.</summary>
        Public Property ParentBusinessObject As BusinessLayerBase
            Get
                Return _ParentBusinessObject
            End Get
            Set(ByVal value As BusinessLayerBase)
                If _ParentBusinessObject IsNot Nothing Then _ParentBusinessObject._Children.Remove(Me)
                _ParentBusinessObject = value
                If value IsNot Nothing Then value._Children.Add(Me)
            End Set
        End Property

        Public ReadOnly Property CurrentDataTable As DataTable
            Get
                If _Table Is Nothing Then
                    _Table = New DataTable(TableName)
                    _Table.Columns.AddRange(CreateTableSchema())
                    AddHandler _Table.ColumnChanged, AddressOf Table_ColumnChanged
                End If
                Return _Table
            End Get
        End Property

        ''' <summary>The rows that are not deleted, in their order.</summary>
        Private ReadOnly Property VisibleRows As List(Of DataRow)
            Get
                Return CurrentDataTable.Rows.Cast(Of DataRow).Where(Function(r) r.RowState <> DataRowState.Deleted).ToList()
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return VisibleRows.Count
            End Get
        End Property

        Public ReadOnly Property CurrentRowIndex As Integer
            Get
                Return _Index
            End Get
        End Property

        Public ReadOnly Property CurrentRow As DataRow
            Get
                Dim rows As List(Of DataRow) = VisibleRows
                If _Index < 0 OrElse _Index >= rows.Count Then
                    Throw New InvalidOperationException("The business object " & TableName & " has no current row.")
                End If
                Return rows(_Index)
            End Get
        End Property

        Public ReadOnly Property EditingState As BusinessEditingState
            Get
                Return _EditingState
            End Get
        End Property

        Public ReadOnly Property IsDirty As Boolean
            Get
                Return CurrentDataTable.GetChanges() IsNot Nothing
            End Get
        End Property

        Public ReadOnly Property BrokenRules As Dictionary(Of String, String)
            Get
                Return _BrokenRules
            End Get
        End Property

        Private ReadOnly Property PrimaryKey As String
            Get
                Return PrimaryKeyFields(0)
            End Get
        End Property
#End Region

#Region "Events and state"
        Private Sub Table_ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
            RaiseEvent CurrentDataChanged(Me, EventArgs.Empty)
        End Sub

        Protected Sub OnNavigated(ByVal Position As BusinessNavigatedPosition)
            RaiseEvent Navigated(New NavigatedEventArgs(Position))
            RaiseEvent CurrentDataChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub SetEditingState(ByVal State As BusinessEditingState)
            If _EditingState <> State Then
                _EditingState = State
                RaiseEvent EditingStateChanged(New EditingStateChangedEventArgs(State))
                RaiseEvent CurrentDataChanged(Me, EventArgs.Empty)
            End If
        End Sub

        ''' <summary>Goes back to Idle when no changes are left.</summary>
        Private Sub SettleEditingState()
            If Not IsDirty Then SetEditingState(BusinessEditingState.Idle)
        End Sub

        Private Sub SetIndex(ByVal Index As Integer, ByVal Position As BusinessNavigatedPosition)
            _Index = Math.Min(Index, Count - 1)
            OnNavigated(Position)
        End Sub
#End Region

#Region "Filling"
        ''' <summary>Replaces the rows with those of a table read from the data source.</summary>
        Private Sub LoadRows(ByVal source As DataTable)
            Dim table As DataTable = CurrentDataTable
            table.Clear()
            table.AcceptChanges()
            For Each src As DataRow In source.Rows
                Dim row As DataRow = table.NewRow()
                For Each col As DataColumn In table.Columns
                    Dim srcCol As DataColumn = source.Columns.Cast(Of DataColumn).FirstOrDefault(Function(c) String.Equals(c.ColumnName, col.ColumnName, StringComparison.OrdinalIgnoreCase))
                    If srcCol IsNot Nothing AndAlso Not IsDBNull(src(srcCol)) Then
                        row(col) = If(col.DataType.IsInstanceOfType(src(srcCol)), src(srcCol), Convert.ChangeType(src(srcCol), col.DataType))
                    Else
                        row(col) = DefaultValue(col.DataType)
                    End If
                Next
                table.Rows.Add(row)
            Next
            table.AcceptChanges()
            _BrokenRules.Clear()
            SetEditingState(BusinessEditingState.Idle)
            SetIndex(If(table.Rows.Count > 0, 0, -1), BusinessNavigatedPosition.Absolute)
        End Sub

        Protected Sub FillDataTable(ByVal Command As IDbCommand)
            LoadRows(DataLayer.FillTable(DataSourceKey, Command))
        End Sub

        Friend Sub FillFromCommand(ByVal Command As IDbCommand)
            FillDataTable(Command)
        End Sub

        Protected Function ExecuteScalar(ByVal Command As IDbCommand) As Object
            Return DataLayer.ExecuteScalar(DataSourceKey, Command)
        End Function

        ''' <summary>Fills with the rows whose field is any of the keys.</summary>
        Private Sub FillWhereIn(ByVal Field As String, ByVal Keys As IEnumerable(Of Object))
            Dim cmd As New MySqlCommand()
            Dim names As New List(Of String)
            For Each key As Object In Keys
                names.Add("@k" & names.Count)
                cmd.Parameters.AddWithValue(names.Last(), key)
            Next
            If names.Count = 0 Then names.Add("NULL")
            cmd.CommandText = "SELECT * FROM `" & TableName & "` WHERE `" & Field & "` IN (" & String.Join(", ", names) & ")"
            FillDataTable(cmd)
        End Sub

        Private Shared Function Flatten(ByVal Keys As Object()) As IEnumerable(Of Object)
            If Keys.Length = 1 AndAlso TypeOf Keys(0) Is Array Then Return CType(Keys(0), Array).Cast(Of Object)()
            Return Keys
        End Function

        Public Sub FillByPrimaryKey(ByVal ParamArray Keys As Object())
            FillWhereIn(PrimaryKey, Flatten(Keys))
        End Sub

        ''' <summary>Fills with the rows whose parent key (through ParentRelationship) is one key or any of an array of keys.</summary>
        Public Sub FillByParentPrimaryKey(ByVal ParamArray Keys As Object())
            FillWhereIn(ParentRelationship.ForeignKeyField(0), Flatten(Keys))
        End Sub

        Public Sub Clear()
            LoadRows(CurrentDataTable.Clone())
        End Sub

        ''' <summary>Copies the rows of another business object; copied rows keep their state.</summary>
        Public Sub CopyDataFrom(ByVal Source As BusinessLayerBase, ByVal CloneType As BusinessCloneDataType)
            Dim table As DataTable = CurrentDataTable
            Dim rows As IEnumerable(Of DataRow)
            If CloneType = BusinessCloneDataType.ClearAndFillFromDefaultView OrElse CloneType = BusinessCloneDataType.AppendFromDefaultView Then
                rows = Source.VisibleRows
            Else
                rows = Source.CurrentDataTable.Rows.Cast(Of DataRow).ToList()
            End If
            If CloneType <> BusinessCloneDataType.AppendFromDefaultView Then
                table.Clear()
                table.AcceptChanges()
            End If
            For Each row As DataRow In rows
                table.ImportRow(row)
            Next
            _NextTemporaryKey = Math.Min(_NextTemporaryKey, Source._NextTemporaryKey)
            If CloneType = BusinessCloneDataType.AppendFromDefaultView Then
                SetIndex(Count - 1, BusinessNavigatedPosition.Absolute)
            Else
                _EditingState = Source._EditingState
                SetIndex(If(Count > 0, 0, -1), BusinessNavigatedPosition.Absolute)
            End If
        End Sub
#End Region

#Region "Navigation"
        Public Function MoveFirst() As Boolean
            If Count = 0 Then Return False
            SetIndex(0, BusinessNavigatedPosition.First)
            Return True
        End Function

        Public Function MovePrevious() As Boolean
            If _Index <= 0 Then Return False
            SetIndex(_Index - 1, BusinessNavigatedPosition.Prior)
            Return True
        End Function

        Public Function MoveNext() As Boolean
            If _Index + 1 >= Count Then Return False
            SetIndex(_Index + 1, BusinessNavigatedPosition.Next)
            Return True
        End Function

        Public Function MoveLast() As Boolean
            If Count = 0 Then Return False
            SetIndex(Count - 1, BusinessNavigatedPosition.Last)
            Return True
        End Function

        ''' <summary>Makes the row with this primary key current; True when it was found.</summary>
        Public Function SeekToPrimaryKey(ByVal ParamArray Keys As Object()) As Boolean
            Dim key As Object = Flatten(Keys).First()
            Dim rows As List(Of DataRow) = VisibleRows
            For i As Integer = 0 To rows.Count - 1
                If Object.Equals(Convert.ToString(rows(i)(PrimaryKey)), Convert.ToString(key)) Then
                    SetIndex(i, BusinessNavigatedPosition.Absolute)
                    Return True
                End If
            Next
            Return False
        End Function
#End Region

#Region "Editing"
        Private Shared Function DefaultValue(ByVal t As Type) As Object
            If t Is GetType(String) Then Return ""
            If t Is GetType(DateTime) Then Return DateTime.Now
            If t Is GetType(Byte()) Then Return New Byte() {}
            If t Is GetType(Boolean) Then Return False
            Return Convert.ChangeType(0, t)
        End Function

        ''' <summary>
        ''' Adds a row with a default for every field, a temporary primary key unique in this object
        ''' and the parent's key, then raises SetDefaultValues.
        ''' </summary>
        Public Sub Add()
            Dim table As DataTable = CurrentDataTable
            Dim row As DataRow = table.NewRow()
            For Each col As DataColumn In table.Columns
                row(col) = DefaultValue(col.DataType)
            Next
            _EditStart = Nothing
            row(PrimaryKey) = _NextTemporaryKey
            _NextTemporaryKey -= 1
            If _ParentBusinessObject IsNot Nothing AndAlso ParentRelationship IsNot Nothing AndAlso _ParentBusinessObject.Count > 0 Then
                row(ParentRelationship.ForeignKeyField(0)) = _ParentBusinessObject.CurrentRow(ParentRelationship.ParentPrimaryKeyField(0))
            End If
            table.Rows.Add(row)
            _Index = Count - 1
            RaiseEvent SetDefaultValues()
            SetEditingState(BusinessEditingState.Adding)
            OnNavigated(BusinessNavigatedPosition.Absolute)
        End Sub

        ''' <summary>Edits the current row; Undo of the current row goes back to its values at this point.</summary>
        Public Sub Edit()
            If Count = 0 Then Return
            _EditStart = CurrentRow
            _EditStartValues = CurrentRow.ItemArray
            If _EditingState = BusinessEditingState.Idle Then SetEditingState(BusinessEditingState.Editing)
        End Sub

        Public Sub Undo(ByVal UndoType As BusinessUndoType)
            If UndoType = BusinessUndoType.CurrentRowOnly Then
                If Count > 0 AndAlso CurrentRow Is _EditStart Then
                    CurrentRow.ItemArray = _EditStartValues
                ElseIf Count > 0 Then
                    CurrentRow.RejectChanges()
                End If
            Else
                CurrentDataTable.RejectChanges()
            End If
            _BrokenRules.Clear()
            _Index = Math.Min(_Index, Count - 1)
            If UndoType = BusinessUndoType.AllRows Then SetEditingState(BusinessEditingState.Idle) Else SettleEditingState()
            SetIndex(Math.Max(0, Math.Min(_Index, Count - 1)), BusinessNavigatedPosition.Absolute)
            If Count = 0 Then SetIndex(-1, BusinessNavigatedPosition.Absolute)
        End Sub

        ''' <summary>Deletes the current row from the data source at once.</summary>
        Public Function DeleteCurrentRow() As Integer
            Return DeleteCurrentRow(False)
        End Function

        ''' <summary>
        ''' Deletes the current row; with OnlyMarkAsDeleted the row is only marked, and Save deletes it.
        ''' Returns the number of rows deleted.
        ''' </summary>
        Public Function DeleteCurrentRow(ByVal OnlyMarkAsDeleted As Boolean) As Integer
            If Count = 0 Then Return 0
            Dim row As DataRow = CurrentRow
            If Not OnlyMarkAsDeleted AndAlso row.RowState <> DataRowState.Added Then
                Using conn As MySqlConnection = DataLayer.OpenConnection(DataSourceKey), cmd As New MySqlCommand("DELETE FROM `" & TableName & "` WHERE `" & PrimaryKey & "` = @pk", conn)
                    cmd.Parameters.AddWithValue("@pk", row(PrimaryKey))
                    cmd.ExecuteNonQuery()
                End Using
                row.Delete()
                row.AcceptChanges()
            Else
                row.Delete()
            End If
            If OnlyMarkAsDeleted AndAlso _EditingState = BusinessEditingState.Idle Then SetEditingState(BusinessEditingState.Editing)
            If Not OnlyMarkAsDeleted Then SettleEditingState()
            SetIndex(Math.Max(0, Math.Min(_Index, Count - 1)), BusinessNavigatedPosition.Absolute)
            If Count = 0 Then SetIndex(-1, BusinessNavigatedPosition.Absolute)
            Return 1
        End Function
#End Region

#Region "Rules"
        Protected Sub AddBrokenRule(ByVal Field As System.Enum, ByVal ErrorMessage As String)
            AddBrokenRule(Field.ToString(), ErrorMessage)
        End Sub

        Protected Sub AddBrokenRule(ByVal FieldName As String, ByVal ErrorMessage As String)
            _BrokenRules(FieldName) = ErrorMessage
        End Sub

        ''' <summary>
        ''' In this stub the ByKey overloads here and below store the message key itself as the
        ''' broken rule's text. In StrataFrame, the ByKey overloads look the key up in the
        ''' localization messages and store the translated text.
        ''' </summary>
        Protected Sub AddBrokenRuleByKey(ByVal Field As System.Enum, ByVal ErrorMessageKey As String)
            AddBrokenRule(Field.ToString(), ErrorMessageKey)
        End Sub

        Protected Sub AddBrokenRuleByKey(ByVal FieldName As String, ByVal ErrorMessageKey As String)
            AddBrokenRule(FieldName, ErrorMessageKey)
        End Sub

        Public Function CheckRulesOnRow() As Boolean
            Return CheckRulesOnRow(True)
        End Function

        ''' <summary>
        ''' Takes the bound controls' edits, checks the required fields and raises
        ''' CheckRulesOnCurrentRow; broken rules are shown at the bound controls when asked.
        ''' </summary>
        Public Function CheckRulesOnRow(ByVal ShowBrokenRules As Boolean) As Boolean
            If Count > 0 Then RaiseEvent CommitEdits(Me, EventArgs.Empty)
            Dim passed As Boolean = CheckRulesOnIndexedRow()
            If ShowBrokenRules Then RaiseEvent BrokenRulesChanged(Me, EventArgs.Empty)
            Return passed
        End Function

        ''' <summary>Checks the rules of the row at the current index, without the bound controls.</summary>
        Private Function CheckRulesOnIndexedRow() As Boolean
            _BrokenRules.Clear()
            If Count = 0 Then Return True
            For Each req As RequiredField In RequiredFields
                Dim value As Object = CurrentRow(req.FieldName)
                If IsDBNull(value) OrElse (TypeOf value Is String AndAlso CStr(value).Trim() = "") Then
                    AddBrokenRule(req.FieldName, "This field is required.")
                End If
            Next
            RaiseEvent CheckRulesOnCurrentRow(New CheckRulesEventArgs())
            Return _BrokenRules.Count = 0
        End Function

        ''' <summary>Asks the bound controls to write their edits into the current row.</summary>
        Friend Event CommitEdits As EventHandler
        ''' <summary>Asks the bound controls to show the broken rules.</summary>
        Friend Event BrokenRulesChanged As EventHandler
#End Region

#Region "Saving"
        Private Function ValueColumns() As IEnumerable(Of DataColumn)
            Return CurrentDataTable.Columns.Cast(Of DataColumn).Where(Function(c) Not String.Equals(c.ColumnName, PrimaryKey, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>
        ''' Checks the rules of each changed row, then writes inserts, updates and deletes with
        ''' parameters; a new row's real key replaces its temporary one, in the children too.
        ''' </summary>
        Public Function Save() As SaveUndoResult
            Dim table As DataTable = CurrentDataTable
            Dim keep As Integer = _Index
            Dim rows As List(Of DataRow) = VisibleRows
            If Count > 0 Then RaiseEvent CommitEdits(Me, EventArgs.Empty)
            For i As Integer = 0 To rows.Count - 1
                If rows(i).RowState = DataRowState.Added OrElse rows(i).RowState = DataRowState.Modified Then
                    _Index = i
                    If Not CheckRulesOnIndexedRow() Then
                        ' The bound controls show the row whose rules are broken, without a navigation.
                        RaiseEvent CurrentDataChanged(Me, EventArgs.Empty)
                        RaiseEvent BrokenRulesChanged(Me, EventArgs.Empty)
                        Return SaveUndoResult.FailedValidation
                    End If
                End If
            Next
            _Index = keep
            Using conn As MySqlConnection = DataLayer.OpenConnection(DataSourceKey)
                For Each row As DataRow In table.Rows.Cast(Of DataRow).ToList()
                    Select Case row.RowState
                        Case DataRowState.Added
                            Dim cols = ValueColumns().ToList()
                            Using cmd As New MySqlCommand("INSERT INTO `" & TableName & "` (" & String.Join(", ", cols.Select(Function(c) "`" & c.ColumnName & "`")) & ") VALUES (" & String.Join(", ", cols.Select(Function(c, n) "@p" & n)) & ")", conn)
                                For n As Integer = 0 To cols.Count - 1
                                    cmd.Parameters.AddWithValue("@p" & n, row(cols(n)))
                                Next
                                cmd.ExecuteNonQuery()
                                Dim oldKey As Object = row(PrimaryKey)
                                row(PrimaryKey) = CInt(cmd.LastInsertedId)
                                For Each child As BusinessLayerBase In _Children
                                    child.ReplaceParentKey(oldKey, row(PrimaryKey))
                                Next
                            End Using
                        Case DataRowState.Modified
                            Dim cols = ValueColumns().ToList()
                            Using cmd As New MySqlCommand("UPDATE `" & TableName & "` SET " & String.Join(", ", cols.Select(Function(c, n) "`" & c.ColumnName & "` = @p" & n)) & " WHERE `" & PrimaryKey & "` = @pk", conn)
                                For n As Integer = 0 To cols.Count - 1
                                    cmd.Parameters.AddWithValue("@p" & n, row(cols(n)))
                                Next
                                cmd.Parameters.AddWithValue("@pk", row(PrimaryKey))
                                cmd.ExecuteNonQuery()
                            End Using
                        Case DataRowState.Deleted
                            Using cmd As New MySqlCommand("DELETE FROM `" & TableName & "` WHERE `" & PrimaryKey & "` = @pk", conn)
                                cmd.Parameters.AddWithValue("@pk", row(PrimaryKey, DataRowVersion.Original))
                                cmd.ExecuteNonQuery()
                            End Using
                    End Select
                Next
            End Using
            table.AcceptChanges()
            SetEditingState(BusinessEditingState.Idle)
            RaiseEvent CurrentDataChanged(Me, EventArgs.Empty)
            Return SaveUndoResult.Success
        End Function

        ''' <summary>Hands a parent's new key on to the rows that held its temporary key.</summary>
        Private Sub ReplaceParentKey(ByVal OldKey As Object, ByVal NewKey As Object)
            If ParentRelationship Is Nothing Then Return
            Dim field As String = ParentRelationship.ForeignKeyField(0)
            For Each row As DataRow In CurrentDataTable.Rows
                If row.RowState <> DataRowState.Deleted AndAlso Object.Equals(row(field), OldKey) Then row(field) = NewKey
            Next
        End Sub
#End Region

    End Class

    <Serializable()>
    Public Class BusinessLayer
        Inherits BusinessLayerBase

        Public Sub New()
            MyBase.New()
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

End Namespace
