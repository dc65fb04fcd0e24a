' The framework stand-in: a small working replacement for the application framework's Windows Forms
' parts: the standard form, the bound controls and the plain themed controls.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports MicroFour.StrataFrame.Business
Imports MicroFour.StrataFrame.Data
Imports MicroFour.StrataFrame.Messaging

Namespace MicroFour.StrataFrame.UI

    ''' <summary>
    ''' Each bound control wraps a FieldBinding and passes it delegates that show a value, read the
    ''' control's value back and set read-only or enabled, so all traffic with the business object
    ''' goes through that one class. The binding refreshes the control when the object's current
    ''' data changes, writes the control's value into the current row on the object's CommitEdits
    ''' event or the control's own change event, and uses a busy flag to block re-entry so a refresh
    ''' does not write back. StandardForm keeps the registered business objects whose
    ''' ParentContainer it is, orders each parent before its children, and saves, undoes or prompts
    ''' on closing in that order. The title styling properties of the themed group box are only
    ''' stored and never drawn, while the header paints its own gradient band and the detail window
    ''' lays its rows out in fixed 18-pixel steps.
    ''' </summary>
    Public Enum ThemedGroupBoxTitleType
        Heading
        Gradient
        BarHeading
    End Enum

    Public Enum ListPopulationType
        None
        Enumeration
    End Enum

    Friend Module TypeFinder
        ''' <summary>Finds a type by its full name in the loaded assemblies.</summary>
        Friend Function FindType(ByVal Name As String) As Type
            For Each asm As Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies()
                Dim t As Type = asm.GetType(Name, False, True)
                If t IsNot Nothing Then Return t
            Next
            Throw New TypeLoadException("The type " & Name & " was not found.")
        End Function

        ''' <summary>Reads a business object's property, matched without regard to case.</summary>
        Friend Function GetField(ByVal BO As BusinessLayerBase, ByVal Field As String) As Object
            Return BO.GetType().GetProperty(Field, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(BO, Nothing)
        End Function
    End Module

End Namespace

Namespace MicroFour.StrataFrame.UI.Windows.Forms

    <AttributeUsage(AttributeTargets.Property)>
    Public Class BusinessFieldDisplayInEditorAttribute
        Inherits Attribute
    End Class

    ''' <summary>
    ''' Ties one control to a field of a business object: shows the current row, writes the user's
    ''' edits back, follows navigation and fills, is read-only while the object is idle, and shows
    ''' the field's broken rule.
    ''' </summary>
    Friend Class FieldBinding
        Private ReadOnly _Control As Control
        Private ReadOnly _Show As Action(Of Object)
        Private ReadOnly _Read As Func(Of Object)
        Private ReadOnly _SetReadOnly As Action(Of Boolean)
        Private _BO As BusinessLayerBase
        Private _Busy As Boolean
        Private _Errors As ErrorProvider
        Friend Field As String = ""
        Friend Format As String = ""
        Friend IgnoreReadOnly As Boolean

        Friend Sub New(ByVal Control As Control, ByVal Show As Action(Of Object), ByVal Read As Func(Of Object), ByVal SetReadOnly As Action(Of Boolean))
            _Control = Control
            _Show = Show
            _Read = Read
            _SetReadOnly = SetReadOnly
        End Sub

        Friend Property BusinessObject As BusinessLayerBase
            Get
                Return _BO
            End Get
            Set(ByVal value As BusinessLayerBase)
                If _BO IsNot Nothing Then
                    RemoveHandler _BO.CurrentDataChanged, AddressOf BO_Changed
                    RemoveHandler _BO.CommitEdits, AddressOf BO_CommitEdits
                    RemoveHandler _BO.BrokenRulesChanged, AddressOf BO_BrokenRules
                End If
                _BO = value
                If _BO IsNot Nothing Then
                    AddHandler _BO.CurrentDataChanged, AddressOf BO_Changed
                    AddHandler _BO.CommitEdits, AddressOf BO_CommitEdits
                    AddHandler _BO.BrokenRulesChanged, AddressOf BO_BrokenRules
                End If
                Refresh()
            End Set
        End Property

        Private ReadOnly Property IsBound As Boolean
            Get
                Return _BO IsNot Nothing AndAlso Not String.IsNullOrEmpty(Field)
            End Get
        End Property

        Private Sub BO_Changed(ByVal sender As Object, ByVal e As EventArgs)
            Refresh()
        End Sub

        Private Sub BO_CommitEdits(ByVal sender As Object, ByVal e As EventArgs)
            Commit()
        End Sub

        Private Sub BO_BrokenRules(ByVal sender As Object, ByVal e As EventArgs)
            If Not IsBound Then Return
            Dim message As String = ""
            _BO.BrokenRules.TryGetValue(Field, message)
            If _Errors Is Nothing AndAlso message <> "" Then _Errors = New ErrorProvider()
            If _Errors IsNot Nothing Then _Errors.SetError(_Control, message)
        End Sub

        ''' <summary>Shows the field of the current row (or the default when there is none).</summary>
        Friend Sub Refresh()
            If Not IsBound OrElse _Busy Then Return
            _Busy = True
            Try
                Dim value As Object = Nothing
                If _BO.Count > 0 AndAlso _BO.CurrentRowIndex >= 0 Then value = GetField(_BO, Field)
                If value IsNot Nothing AndAlso Format <> "" Then value = String.Format("{0:" & Format & "}", value)
                _Show(value)
                If Not IgnoreReadOnly Then _SetReadOnly(_BO.EditingState = BusinessEditingState.Idle OrElse _BO.Count = 0)
            Finally
                _Busy = False
            End Try
        End Sub

        ''' <summary>Writes the control's value into the current row while the object is edited.</summary>
        Friend Sub Commit()
            If Not IsBound OrElse _Busy OrElse _Read Is Nothing OrElse _BO.EditingState = BusinessEditingState.Idle OrElse _BO.Count = 0 Then Return
            Dim prop As Reflection.PropertyInfo = _BO.GetType().GetProperty(Field, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
            If Not prop.CanWrite Then Return
            _Busy = True
            Try
                Dim value As Object = _Read()
                If value IsNot Nothing AndAlso Not prop.PropertyType.IsInstanceOfType(value) Then value = Convert.ChangeType(value, prop.PropertyType)
                If Not Object.Equals(prop.GetValue(_BO, Nothing), value) Then prop.SetValue(_BO, value, Nothing)
            Finally
                _Busy = False
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' The standard form: keeps the business objects whose ParentContainer it is, saves and undoes
    ''' them together, focuses a control on add and asks before losing changes.
    ''' </summary>
    Public Class StandardForm
        Inherits Form

        Private ReadOnly _Registered As New List(Of BusinessLayerBase)
        Private _Primary As BusinessLayerBase

        Public Property FocusControlOnAdd As Control
        Public Property AutoShowSaveChangesMessage As Boolean = True
        Public Property AutoShowDeleteConfirmation As Boolean = True
        Public Property RegistryRepositoryKey As String = ""

        Public Property PrimaryBusinessObject As BusinessLayerBase
            Get
                Return _Primary
            End Get
            Set(ByVal value As BusinessLayerBase)
                If _Primary IsNot Nothing Then RemoveHandler _Primary.EditingStateChanged, AddressOf Primary_EditingStateChanged
                _Primary = value
                If _Primary IsNot Nothing Then AddHandler _Primary.EditingStateChanged, AddressOf Primary_EditingStateChanged
            End Set
        End Property

        Friend Sub RegisterBusinessObject(ByVal BO As BusinessLayerBase)
            If Not _Registered.Contains(BO) Then _Registered.Add(BO)
        End Sub

        ''' <summary>The business objects of this form, each parent before its children.</summary>
        Public ReadOnly Property BusinessObjects As List(Of BusinessLayerBase)
            Get
                Dim own As List(Of BusinessLayerBase) = _Registered.Where(Function(b) b.ParentContainer Is Me).ToList()
                Dim ordered As New List(Of BusinessLayerBase)
                Do While ordered.Count < own.Count
                    For Each bo As BusinessLayerBase In own
                        If Not ordered.Contains(bo) AndAlso (bo.ParentBusinessObject Is Nothing OrElse Not own.Contains(bo.ParentBusinessObject) OrElse ordered.Contains(bo.ParentBusinessObject)) Then ordered.Add(bo)
                    Next
                Loop
                Return ordered
            End Get
        End Property

        Private Sub Primary_EditingStateChanged(ByVal e As EditingStateChangedEventArgs)
            If e.EditingState = BusinessEditingState.Adding AndAlso FocusControlOnAdd IsNot Nothing Then FocusControlOnAdd.Focus()
        End Sub

        ''' <summary>Saves every business object of the form that has changes or is being edited, parent before child.</summary>
        Public Function Save() As SaveUndoResult
            For Each bo As BusinessLayerBase In BusinessObjects
                If bo.IsDirty OrElse bo.EditingState <> BusinessEditingState.Idle Then
                    Dim result As SaveUndoResult = bo.Save()
                    If result <> SaveUndoResult.Success Then Return result
                End If
            Next
            Return SaveUndoResult.Success
        End Function

        ''' <summary>Undoes the changes of every business object of the form.</summary>
        Public Function Undo() As SaveUndoResult
            For Each bo As BusinessLayerBase In BusinessObjects
                bo.Undo(BusinessUndoType.AllRows)
            Next
            Return SaveUndoResult.Success
        End Function

        Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
            If AutoShowSaveChangesMessage AndAlso BusinessObjects.Any(Function(b) b.IsDirty) Then
                Select Case MessageForm.ShowMessage("Save Changes", "Do you want to save the changes?", "", MessageFunction.YesNoCancel, MessagingIcon.Question, MessagingSounds.None, -1)
                    Case MessageFunctionType.Yes
                        If Save() <> SaveUndoResult.Success Then e.Cancel = True
                    Case MessageFunctionType.No
                        Undo()
                    Case Else
                        e.Cancel = True
                End Select
            End If
            MyBase.OnFormClosing(e)
        End Sub
    End Class

    Public Class Textbox
        Inherits System.Windows.Forms.TextBox
        Private ReadOnly _Binding As FieldBinding
        Public Sub New()
            _Binding = New FieldBinding(Me, Sub(v) Text = Convert.ToString(v), Function() Text, Sub(r) [ReadOnly] = r)
        End Sub
        Public Property BindingEditable As Boolean = True
        Public Property BusinessObjectEvaluated As Boolean
        Public Property ParentContainer As ContainerControl
        Public Property IgnoreManageReadOnlyState As Boolean
            Get
                Return _Binding.IgnoreReadOnly
            End Get
            Set(ByVal value As Boolean)
                _Binding.IgnoreReadOnly = value
            End Set
        End Property
        Public Property BindingField As String
            Get
                Return _Binding.Field
            End Get
            Set(ByVal value As String)
                _Binding.Field = value
                _Binding.Refresh()
            End Set
        End Property
        Public Property BindingFormat As String
            Get
                Return _Binding.Format
            End Get
            Set(ByVal value As String)
                _Binding.Format = value
            End Set
        End Property
        Public Property BusinessObject As BusinessLayerBase
            Get
                Return _Binding.BusinessObject
            End Get
            Set(ByVal value As BusinessLayerBase)
                _Binding.BusinessObject = value
            End Set
        End Property
        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            If BindingEditable AndAlso _Binding IsNot Nothing Then _Binding.Commit()
            MyBase.OnTextChanged(e)
        End Sub
    End Class

    Public Class Label
        Inherits System.Windows.Forms.Label
        Private ReadOnly _Binding As FieldBinding
        Public Sub New()
            _Binding = New FieldBinding(Me, Sub(v) Text = Convert.ToString(v), Nothing, Sub(r)
                                                                                         End Sub)
        End Sub
        Public Property ParentContainer As ContainerControl
        Public Property IgnoreManageReadOnlyState As Boolean
        Public Property BindingField As String
            Get
                Return _Binding.Field
            End Get
            Set(ByVal value As String)
                _Binding.Field = value
                _Binding.Refresh()
            End Set
        End Property
        Public Property BindingFormat As String
            Get
                Return _Binding.Format
            End Get
            Set(ByVal value As String)
                _Binding.Format = value
                _Binding.Refresh()
            End Set
        End Property
        Public Property BusinessObject As BusinessLayerBase
            Get
                Return _Binding.BusinessObject
            End Get
            Set(ByVal value As BusinessLayerBase)
                _Binding.BusinessObject = value
            End Set
        End Property
    End Class

    ''' <summary>A bound drop-down; with PopulationType Enumeration it lists the enum named by PopulationEnumName.</summary>
    Public Class ComboBox
        Inherits System.Windows.Forms.ComboBox
        Private ReadOnly _Binding As FieldBinding
        Private _EnumName As String = ""
        Private _PopulationType As MicroFour.StrataFrame.UI.ListPopulationType
        Public Sub New()
            _Binding = New FieldBinding(Me, AddressOf ShowValue, AddressOf ReadValue, Sub(r) Enabled = Not r)
        End Sub
        Public Property BusinessObjectEvaluated As Boolean
        Public Property ParentContainer As ContainerControl
        Public Property IgnoreManageReadOnlyState As Boolean
            Get
                Return _Binding.IgnoreReadOnly
            End Get
            Set(ByVal value As Boolean)
                _Binding.IgnoreReadOnly = value
            End Set
        End Property
        Public Property PopulationEnumName As String
            Get
                Return _EnumName
            End Get
            Set(ByVal value As String)
                _EnumName = value
                Populate()
            End Set
        End Property
        Public Property PopulationType As MicroFour.StrataFrame.UI.ListPopulationType
            Get
                Return _PopulationType
            End Get
            Set(ByVal value As MicroFour.StrataFrame.UI.ListPopulationType)
                _PopulationType = value
                Populate()
            End Set
        End Property
        Private Sub Populate()
            If _PopulationType <> MicroFour.StrataFrame.UI.ListPopulationType.Enumeration OrElse String.IsNullOrEmpty(_EnumName) Then Return
            Items.Clear()
            For Each v As Object In [Enum].GetValues(MicroFour.StrataFrame.UI.FindType(_EnumName))
                Items.Add(v)
            Next
            _Binding.Refresh()
        End Sub
        Private Sub ShowValue(ByVal value As Object)
            SelectedIndex = -1
            If value Is Nothing Then Return
            For i As Integer = 0 To Items.Count - 1
                If Convert.ToInt64(Items(i)) = Convert.ToInt64(value) Then SelectedIndex = i
            Next
        End Sub
        Private Function ReadValue() As Object
            If SelectedItem Is Nothing Then Return 0
            Return Convert.ToInt64(SelectedItem)
        End Function
        Public Property BindingField As String
            Get
                Return _Binding.Field
            End Get
            Set(ByVal value As String)
                _Binding.Field = value
                _Binding.Refresh()
            End Set
        End Property
        Public Property BusinessObject As BusinessLayerBase
            Get
                Return _Binding.BusinessObject
            End Get
            Set(ByVal value As BusinessLayerBase)
                _Binding.BusinessObject = value
            End Set
        End Property
        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            If _Binding IsNot Nothing Then _Binding.Commit()
            MyBase.OnSelectedIndexChanged(e)
        End Sub
    End Class

    Public Class NumericUpDown
        Inherits System.Windows.Forms.NumericUpDown
        Private ReadOnly _Binding As FieldBinding
        Public Sub New()
            _Binding = New FieldBinding(Me, Sub(v) Value = Math.Min(Maximum, Math.Max(Minimum, If(v Is Nothing, Minimum, Convert.ToDecimal(v)))), Function() Value, Sub(r) Enabled = Not r)
        End Sub
        Public Property BusinessObjectEvaluated As Boolean
        Public Property ParentContainer As ContainerControl
        Public Property BindingField As String
            Get
                Return _Binding.Field
            End Get
            Set(ByVal value As String)
                _Binding.Field = value
                _Binding.Refresh()
            End Set
        End Property
        Public Property BusinessObject As BusinessLayerBase
            Get
                Return _Binding.BusinessObject
            End Get
            Set(ByVal value As BusinessLayerBase)
                _Binding.BusinessObject = value
            End Set
        End Property
        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            If _Binding IsNot Nothing Then _Binding.Commit()
            MyBase.OnValueChanged(e)
        End Sub
    End Class

    Public Class CheckBox
        Inherits System.Windows.Forms.CheckBox
        Private ReadOnly _Binding As FieldBinding
        Public Sub New()
            _Binding = New FieldBinding(Me, Sub(v) Checked = (v IsNot Nothing AndAlso CBool(v)), Function() Checked, Sub(r) Enabled = Not r)
        End Sub
        Public Property BusinessObjectEvaluated As Boolean
        Public Property ParentContainer As ContainerControl
        Public Property BindingField As String
            Get
                Return _Binding.Field
            End Get
            Set(ByVal value As String)
                _Binding.Field = value
                _Binding.Refresh()
            End Set
        End Property
        Public Property BusinessObject As BusinessLayerBase
            Get
                Return _Binding.BusinessObject
            End Get
            Set(ByVal value As BusinessLayerBase)
                _Binding.BusinessObject = value
            End Set
        End Property
        Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
            If _Binding IsNot Nothing Then _Binding.Commit()
            MyBase.OnCheckedChanged(e)
        End Sub
    End Class

    Public Class DateTimePicker
        Inherits System.Windows.Forms.DateTimePicker
        Private ReadOnly _Binding As FieldBinding
        Public Sub New()
            _Binding = New FieldBinding(Me, Sub(v)
                                                If v IsNot Nothing Then Value = If(CDate(v) < MinDate, MinDate, If(CDate(v) > MaxDate, MaxDate, CDate(v)))
                                            End Sub, Function() Value, Sub(r) Enabled = Not r)
        End Sub
        Public Property BusinessObjectEvaluated As Boolean
        Public Property ParentContainer As ContainerControl
        Public Property BindingField As String
            Get
                Return _Binding.Field
            End Get
            Set(ByVal value As String)
                _Binding.Field = value
                _Binding.Refresh()
            End Set
        End Property
        Public Property BusinessObject As BusinessLayerBase
            Get
                Return _Binding.BusinessObject
            End Get
            Set(ByVal value As BusinessLayerBase)
                _Binding.BusinessObject = value
            End Set
        End Property
        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            If _Binding IsNot Nothing Then _Binding.Commit()
            MyBase.OnValueChanged(e)
        End Sub
    End Class

    Public Class Button
        Inherits System.Windows.Forms.Button
        Public Property ParentContainer As ContainerControl
    End Class

    Public Class PictureBox
        Inherits System.Windows.Forms.PictureBox
    End Class

    Public Class GroupBox
        Inherits System.Windows.Forms.GroupBox
        Public Property ParentContainer As ContainerControl
        Public Property IgnoreManageReadOnlyState As Boolean
    End Class

    ''' <summary>A group box whose title is its text.</summary>
    Public Class ThemedGroupBox
        Inherits System.Windows.Forms.GroupBox
        Public Property ParentContainer As ContainerControl
        Public Property TitleStyle As MicroFour.StrataFrame.UI.ThemedGroupBoxTitleType
        Public Property TitleHeadingGradientBegin As Color
        Public Property TitleHeadingGradientDirection As LinearGradientMode
        Public Property TitleTextColor As Color
        Public Property TitleFont As Font
        Public Property Title As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property
    End Class

    ''' <summary>A header band with an image, a bold title and a line of detail text.</summary>
    Public Class GradientFormHeader
        Inherits System.Windows.Forms.Control
        Private _Title As String = ""
        Private _DetailText As String = ""
        Private _HeaderImage As Image
        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
            Size = New Size(400, 60)
            Dock = DockStyle.Top
        End Sub
        Public Sub New(ByVal Container As IContainer)
            Me.New()
            Container.Add(Me)
        End Sub
        Public Property ParentContainer As ContainerControl
        Public Property PropertyToLocalize As String = ""
        Public Property Title As String
            Get
                Return _Title
            End Get
            Set(ByVal value As String)
                _Title = value
                Invalidate()
            End Set
        End Property
        Public Property DetailText As String
            Get
                Return _DetailText
            End Get
            Set(ByVal value As String)
                _DetailText = value
                Invalidate()
            End Set
        End Property
        Public Property HeaderImage As Image
            Get
                Return _HeaderImage
            End Get
            Set(ByVal value As Image)
                _HeaderImage = value
                Invalidate()
            End Set
        End Property
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Using brush As New LinearGradientBrush(ClientRectangle, SystemColors.ActiveCaption, SystemColors.Window, LinearGradientMode.Horizontal)
                e.Graphics.FillRectangle(brush, ClientRectangle)
            End Using
            Dim left As Integer = 10
            If _HeaderImage IsNot Nothing Then
                e.Graphics.DrawImage(_HeaderImage, 10, (Height - _HeaderImage.Height) \ 2)
                left += _HeaderImage.Width + 10
            End If
            Using titleFont As New Font(Font.FontFamily, 12, FontStyle.Bold)
                e.Graphics.DrawString(_Title, titleFont, SystemBrushes.ControlText, left, 8)
            End Using
            e.Graphics.DrawString(_DetailText, Font, SystemBrushes.ControlText, left, 32)
        End Sub
    End Class

    ''' <summary>One row of a detail window; setting Value updates the shown value.</summary>
    Public Class DetailWindowItem
        Friend ValueLabel As New System.Windows.Forms.Label With {.AutoSize = True}
        Friend DescriptionLabel As New System.Windows.Forms.Label With {.AutoSize = True}
        Public Property Name As String = ""
        Public Property Description As String
            Get
                Return DescriptionLabel.Text
            End Get
            Set(ByVal value As String)
                DescriptionLabel.Text = value
            End Set
        End Property
        Public Property Value As String
            Get
                Return ValueLabel.Text
            End Get
            Set(ByVal value As String)
                ValueLabel.Text = value
            End Set
        End Property
        Public Property ValueBold As Boolean
            Get
                Return ValueLabel.Font.Bold
            End Get
            Set(ByVal value As Boolean)
                ValueLabel.Font = New Font(ValueLabel.Font, If(value, FontStyle.Bold, FontStyle.Regular))
            End Set
        End Property
        Public Property ValueColor As Color
            Get
                Return ValueLabel.ForeColor
            End Get
            Set(ByVal value As Color)
                ValueLabel.ForeColor = value
            End Set
        End Property
    End Class

    Public Class DetailWindowItemCollection
        Inherits List(Of DetailWindowItem)
        Private ReadOnly _Owner As ThemedDetailWindow
        Friend Sub New(ByVal Owner As ThemedDetailWindow)
            _Owner = Owner
        End Sub
        Default Public Overloads ReadOnly Property Item(ByVal Name As String) As DetailWindowItem
            Get
                Return Me.First(Function(i) i.Name = Name)
            End Get
        End Property
        Public Overloads Sub AddRange(ByVal Items As IEnumerable(Of DetailWindowItem))
            MyBase.AddRange(Items)
            _Owner.LayOutItems()
        End Sub
    End Class

    ''' <summary>Rows of a description and a value.</summary>
    Public Class ThemedDetailWindow
        Inherits System.Windows.Forms.Panel
        Private ReadOnly _Items As DetailWindowItemCollection
        Private _DescriptionColumnWidth As Integer = 100
        Public Sub New()
            _Items = New DetailWindowItemCollection(Me)
        End Sub
        Public Property ParentContainer As ContainerControl
        Public ReadOnly Property Items As DetailWindowItemCollection
            Get
                Return _Items
            End Get
        End Property
        Public Property DescriptionColumnWidth As Integer
            Get
                Return _DescriptionColumnWidth
            End Get
            Set(ByVal value As Integer)
                _DescriptionColumnWidth = value
                LayOutItems()
            End Set
        End Property
        Friend Sub LayOutItems()
            Controls.Clear()
            For i As Integer = 0 To _Items.Count - 1
                _Items(i).DescriptionLabel.Location = New Point(4, 4 + i * 18)
                _Items(i).ValueLabel.Location = New Point(4 + _DescriptionColumnWidth, 4 + i * 18)
                Controls.Add(_Items(i).DescriptionLabel)
                Controls.Add(_Items(i).ValueLabel)
            Next
        End Sub
    End Class

End Namespace
