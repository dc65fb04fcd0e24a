' The framework stand-in: a small working replacement for the application framework's maintenance
' tool strip and child form dialog.
Imports System.ComponentModel
Imports System.Reflection
Imports MicroFour.StrataFrame.Business
Imports MicroFour.StrataFrame.Data
Imports MicroFour.StrataFrame.Messaging

Namespace MicroFour.StrataFrame.UI.Windows.Forms

    ''' <summary>New, Edit, Save, Undo, Delete, Browse and navigation on the form's primary business object.</summary>
    Public Class MaintenanceFormToolStrip
        Inherits ToolStrip

        Private _ParentContainer As ContainerControl
        Private _Attached As BusinessLayerBase
        Private ReadOnly _Buttons As New Dictionary(Of String, ToolStripButton)

        Public Property BrowseDialog As BrowseDialog
        Public Property ShowBrowseBeforeNew As Boolean

        Public Sub New()
            MyBase.New(New ToolStripItem() {})
            For Each caption As String In New String() {"New", "Edit", "Save", "Undo", "Delete", "-", "Browse", "-", "First", "Prior", "Next", "Last"}
                If caption = "-" Then
                    Items.Add(New ToolStripSeparator())
                Else
                    Dim b As New ToolStripButton(caption) With {.Name = "tsb" & caption}
                    Dim action As String = caption
                    AddHandler b.Click, Sub() OnButton(action)
                    _Buttons(caption) = b
                    Items.Add(b)
                End If
            Next
        End Sub

        Public Property ParentContainer As ContainerControl
            Get
                Return _ParentContainer
            End Get
            Set(ByVal value As ContainerControl)
                If TypeOf _ParentContainer Is Form Then RemoveHandler CType(_ParentContainer, Form).Load, AddressOf Form_Load
                _ParentContainer = value
                If TypeOf value Is Form Then AddHandler CType(value, Form).Load, AddressOf Form_Load
            End Set
        End Property

        Private ReadOnly Property Form As StandardForm
            Get
                Return TryCast(_ParentContainer, StandardForm)
            End Get
        End Property

        Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs)
            If _Attached IsNot Nothing Then
                RemoveHandler _Attached.EditingStateChanged, AddressOf BO_EditingStateChanged
                RemoveHandler _Attached.Navigated, AddressOf BO_Navigated
            End If
            _Attached = Form.PrimaryBusinessObject
            AddHandler _Attached.EditingStateChanged, AddressOf BO_EditingStateChanged
            AddHandler _Attached.Navigated, AddressOf BO_Navigated
            UpdateButtons()
        End Sub

        Private Sub BO_EditingStateChanged(ByVal e As EditingStateChangedEventArgs)
            UpdateButtons()
        End Sub

        Private Sub BO_Navigated(ByVal e As NavigatedEventArgs)
            UpdateButtons()
        End Sub

        Private Sub UpdateButtons()
            Dim bo As BusinessLayerBase = _Attached
            Dim idle As Boolean = bo.EditingState = BusinessEditingState.Idle
            _Buttons("New").Enabled = idle
            _Buttons("Edit").Enabled = idle AndAlso bo.Count > 0
            _Buttons("Delete").Enabled = idle AndAlso bo.Count > 0
            _Buttons("Save").Enabled = Not idle
            _Buttons("Undo").Enabled = Not idle
            _Buttons("Browse").Enabled = idle AndAlso BrowseDialog IsNot Nothing
            _Buttons("First").Enabled = idle AndAlso bo.CurrentRowIndex > 0
            _Buttons("Prior").Enabled = idle AndAlso bo.CurrentRowIndex > 0
            _Buttons("Next").Enabled = idle AndAlso bo.CurrentRowIndex < bo.Count - 1
            _Buttons("Last").Enabled = idle AndAlso bo.CurrentRowIndex < bo.Count - 1
        End Sub

        Private Sub OnButton(ByVal Action As String)
            Dim bo As BusinessLayerBase = Form.PrimaryBusinessObject
            Select Case Action
                Case "New"
                    ' The browse is offered first: a record chosen there is loaded instead of a new one.
                    If ShowBrowseBeforeNew AndAlso BrowseDialog IsNot Nothing AndAlso BrowseDialog.ShowDialog() = DialogResult.OK Then Return
                    bo.Add()
                Case "Edit" : bo.Edit()
                Case "Save"
                    If Form.Save() <> SaveUndoResult.Success Then
                        Dim broken As IEnumerable(Of String) = Form.BusinessObjects.SelectMany(Function(b) b.BrokenRules.Select(Function(r) r.Key & ": " & r.Value))
                        MessageForm.ShowMessage("The changes could not be saved." & Environment.NewLine & String.Join(Environment.NewLine, broken))
                    End If
                Case "Undo" : Form.Undo()
                Case "Delete"
                    If Not Form.AutoShowDeleteConfirmation OrElse MessageForm.ShowMessage("Delete", "Are you sure you want to delete this record?", "", MessageFunction.YesNo, MessagingIcon.Question, MessagingSounds.None, -1) = MessageFunctionType.Yes Then
                        bo.DeleteCurrentRow()
                    End If
                Case "Browse" : BrowseDialog.ShowDialog()
                Case "First" : bo.MoveFirst()
                Case "Prior" : bo.MovePrevious()
                Case "Next" : bo.MoveNext()
                Case "Last" : bo.MoveLast()
            End Select
            UpdateButtons()
        End Sub

    End Class

    ''' <summary>Names a member of the parent form ("Form.Member") and the child form's member that takes it.</summary>
    Public Class BusinessObjectTranslationItem
        Public Property SourceBusinessObject As String = ""
        Public Property DestinationBusinessObject As String = ""
    End Class

    ''' <summary>
    ''' Shows a child form modally on the parent's business objects: each translation puts a parent
    ''' business object into the child's member before the child loads, and the child's controls and
    ''' browse dialogs that used the replaced object use the parent's.
    ''' </summary>
    Public Class ChildFormDialog
        Inherits Component

        Public Property ChildForm As String = ""
        Public Property ParentForm As Form
        Public ReadOnly Property BusinessObjectTranslations As New List(Of BusinessObjectTranslationItem)

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance

        Private Shared Function GetMember(ByVal Target As Object, ByVal Name As String) As Object
            Dim prop As PropertyInfo = Target.GetType().GetProperty(Name, Flags)
            If prop IsNot Nothing Then Return prop.GetValue(Target, Nothing)
            Return Target.GetType().GetField(Name, Flags).GetValue(Target)
        End Function

        Private Shared Sub SetMember(ByVal Target As Object, ByVal Name As String, ByVal Value As Object)
            Dim prop As PropertyInfo = Target.GetType().GetProperty(Name, Flags)
            If prop IsNot Nothing Then prop.SetValue(Target, Value, Nothing) Else Target.GetType().GetField(Name, Flags).SetValue(Target, Value)
        End Sub

        ''' <summary>Points every control and component of the child that used one business object at another.</summary>
        Private Shared Sub Rebind(ByVal Child As Object, ByVal OldBO As BusinessLayerBase, ByVal NewBO As BusinessLayerBase)
            For Each field As FieldInfo In Child.GetType().GetFields(Flags)
                Dim member As Object = field.GetValue(Child)
                If member Is Nothing OrElse member Is NewBO Then Continue For
                For Each name As String In New String() {"BusinessObject", "BusinessObjectToPopulate", "PrimaryBusinessObject"}
                    Dim prop As PropertyInfo = member.GetType().GetProperty(name)
                    If prop IsNot Nothing AndAlso prop.CanWrite AndAlso prop.GetValue(member, Nothing) Is OldBO Then prop.SetValue(member, NewBO, Nothing)
                Next
            Next
            Dim form As StandardForm = TryCast(Child, StandardForm)
            If form IsNot Nothing AndAlso form.PrimaryBusinessObject Is OldBO Then form.PrimaryBusinessObject = NewBO
        End Sub

        Public Function ShowDialog(ByVal ParamArray Arguments As Object()) As DialogResult
            Dim child As Form = CType(Activator.CreateInstance(MicroFour.StrataFrame.UI.FindType(ChildForm), Arguments), Form)
            Using child
                For Each item As BusinessObjectTranslationItem In BusinessObjectTranslations
                    Dim source As String = item.SourceBusinessObject.Substring(item.SourceBusinessObject.IndexOf("."c) + 1)
                    Dim destination As String = item.DestinationBusinessObject.Substring(item.DestinationBusinessObject.IndexOf("."c) + 1)
                    Dim parentBO As BusinessLayerBase = CType(GetMember(ParentForm, source), BusinessLayerBase)
                    Dim oldBO As BusinessLayerBase = CType(GetMember(child, destination), BusinessLayerBase)
                    SetMember(child, destination, parentBO)
                    Rebind(child, oldBO, parentBO)
                Next
                Return child.ShowDialog(ParentForm)
            End Using
        End Function

    End Class

End Namespace
