' The framework stand-in: a small working replacement for the application framework's browse dialog:
' search fields, a parameterised search, the results and an information panel beside them.
Imports System.ComponentModel
Imports MicroFour.StrataFrame.Business
Imports MySqlConnector

Namespace MicroFour.StrataFrame.UI

    Public Enum BrowseDialogLayoutType
        None
        SearchFields
        BrowseResults
        InformationPanel
        Resultset
        Criteria
        BasicSearch
        EmptyPanel
        Institutional
    End Enum

    ''' <summary>How a search field compares its value.</summary>
    Public Enum BrowseDialogAllSearchTypes
        ''' <summary>Text that the field begins with.</summary>
        Text
        DropDownList
        Equals
        Contains
        GreaterThan
        LessThan
        IsGreaterThan
        IsLessThan
    End Enum

End Namespace

Namespace MicroFour.StrataFrame.UI.Windows.Forms

    Public Class BrowseColumnItem
        Inherits MicroFour.StrataFrame.UI.ListViewPopulationColumn
        Public Property ColumnHeaderText As String = ""
        Public Property ColumnHeaderWidth As Integer = 100
        Public Property ColumnTextAlignment As HorizontalAlignment
        Public Property DefaultSort As SortOrder
        Public Property RegExPattern As String = ""
        Public Property RegExReplacementValue As String = ""
    End Class

    Public Class BrowseResultsPopulationSettings
        Public ReadOnly Property BrowseColumns As New List(Of BrowseColumnItem)
        Public ReadOnly Property DisplayFieldNames As New List(Of String)
    End Class

    ''' <summary>
    ''' This stub's dialog reads only FormSize and AllowFormResize from these settings. The panel
    ''' contents, show flags and splitter distances are kept but ignored, so the search fields
    ''' always sit on top, the results fill the rest and any information panel is docked on the
    ''' right. The framework's browse dialog, by contrast, arranges its panels by these settings.
    ''' </summary>
    Public Class BrowseDialogLayoutSettings
        Public Property AllowFormResize As Boolean = True
        Public Property BottomPanelContents As MicroFour.StrataFrame.UI.BrowseDialogLayoutType
        Public Property FormSize As Size = New Size(736, 564)
        Public Property LeftSplitterDistance As Integer
        Public Property ShowBottomPanel As Boolean
        Public Property ShowSidePanel As Boolean
        Public Property SidePanelContents As MicroFour.StrataFrame.UI.BrowseDialogLayoutType
        Public Property SideSplitterDistance As Integer
        Public Property TopPanelContents As MicroFour.StrataFrame.UI.BrowseDialogLayoutType
    End Class

    Public Class SearchFieldItem
        Public Property AllowAdvanced As Boolean
        Public Property DefaultSearchStyle As MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes
        Public Property EnumType As String = ""
        Public Property FieldLabelText As String = ""
        Public Property FieldMask As String = ""
        Public Property FieldName As String = ""
        Public Property InitialValue As String = ""
        Public Property Visible As Boolean = True
    End Class

    Public Class BrowseDialogRowChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property BusinessObject As BusinessLayerBase
        Friend Sub New(ByVal BO As BusinessLayerBase)
            BusinessObject = BO
        End Sub
    End Class

    ''' <summary>The panel beside the browse results; RowChanged fires for the selected row.</summary>
    Public Class BrowseDialogInformationPanel
        Inherits UserControl
        Public Event RowChanged(ByVal e As BrowseDialogRowChangedEventArgs)
        Friend Sub OnRowChanged(ByVal BO As BusinessLayerBase)
            RaiseEvent RowChanged(New BrowseDialogRowChangedEventArgs(BO))
        End Sub
    End Class

    ''' <summary>
    ''' Shows search fields for a business object's table, searches it with parameters (blank fields
    ''' left out), lists the results and, on OK, fills BusinessObjectToPopulate with them, current on
    ''' the chosen row.
    ''' </summary>
    Public Class BrowseDialog
        Inherits Component

        Public Event RowPopulating(ByVal e As RowPopulatingEventArgs)

        Public Property BusinessObjectType As String = ""
        Public Property BusinessObjectToPopulate As BusinessLayerBase
        Public Property BrowseResultsLayout As New BrowseResultsPopulationSettings
        Public Property FormLayout As New BrowseDialogLayoutSettings
        Public Property BrowseResultsImageList As ImageList
        Public Property HeaderTitle As String = ""
        Public Property HeaderDetailText As String = ""
        Public Property HeaderImage As Image
        Public Property InformationPanel As String = ""
        Public ReadOnly Property SearchFields As New List(Of SearchFieldItem)

        Private Shared ReadOnly Comparisons As String() = {"Begins with", "Equals", "Contains", "Greater than", "Less than"}

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        Private Shared Function ComparisonOf(ByVal Style As MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes) As Integer
            Select Case Style
                Case MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.Text : Return 0
                Case MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.Contains : Return 2
                Case MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.GreaterThan, MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.IsGreaterThan : Return 3
                Case MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.LessThan, MicroFour.StrataFrame.UI.BrowseDialogAllSearchTypes.IsLessThan : Return 4
                Case Else : Return 1
            End Select
        End Function

        Public Function ShowDialog() As DialogResult
            Using form As New BrowseForm(Me)
                Return form.ShowDialog()
            End Using
        End Function

        ''' <summary>The dialog's window, made anew for each showing.</summary>
        Private Class BrowseForm
            Inherits Form

            Private ReadOnly _Owner As BrowseDialog
            Private ReadOnly _Inputs As New List(Of Control)
            Private ReadOnly _Compares As New List(Of System.Windows.Forms.ComboBox)
            Private ReadOnly _Results As New System.Windows.Forms.ListView With {.Name = "lstResults", .View = View.Details, .FullRowSelect = True, .MultiSelect = False, .HideSelection = False}
            Private ReadOnly _Panel As BrowseDialogInformationPanel
            Private _Found As BusinessLayerBase

            Public Sub New(ByVal Owner As BrowseDialog)
                _Owner = Owner
                Name = "BrowseDialog"
                Text = Owner.HeaderTitle
                StartPosition = FormStartPosition.CenterScreen
                Size = Owner.FormLayout.FormSize
                If Not Owner.FormLayout.AllowFormResize Then FormBorderStyle = FormBorderStyle.FixedDialog
                Dim header As New GradientFormHeader With {.Title = Owner.HeaderTitle, .DetailText = Owner.HeaderDetailText, .HeaderImage = Owner.HeaderImage}

                Dim searchPanel As New Panel With {.Dock = DockStyle.Top, .Height = 40 + Owner.SearchFields.Count * 26}
                Dim top As Integer = 8
                For Each field As SearchFieldItem In Owner.SearchFields
                    searchPanel.Controls.Add(New System.Windows.Forms.Label With {.Text = field.FieldLabelText, .Location = New Point(8, top + 3), .Size = New Size(110, 20), .Visible = field.Visible})
                    Dim compare As New System.Windows.Forms.ComboBox With {.Name = "Compare" & _Inputs.Count, .DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(120, top), .Size = New Size(100, 21), .Visible = field.Visible}
                    compare.Items.AddRange(Comparisons)
                    compare.SelectedIndex = ComparisonOf(field.DefaultSearchStyle)
                    compare.Enabled = field.AllowAdvanced
                    Dim input As Control
                    If field.EnumType <> "" Then
                        Dim list As New System.Windows.Forms.ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
                        list.Items.Add("")
                        For Each v As Object In [Enum].GetValues(MicroFour.StrataFrame.UI.FindType(field.EnumType))
                            list.Items.Add(v)
                        Next
                        list.SelectedIndex = 0
                        compare.SelectedIndex = 1
                        input = list
                    Else
                        input = New TextBox With {.Text = field.InitialValue}
                    End If
                    input.Name = "Search" & _Inputs.Count
                    input.Location = New Point(226, top)
                    input.Size = New Size(200, 21)
                    input.Visible = field.Visible
                    searchPanel.Controls.Add(compare)
                    searchPanel.Controls.Add(input)
                    _Compares.Add(compare)
                    _Inputs.Add(input)
                    top += 26
                Next
                Dim cmdSearch As New System.Windows.Forms.Button With {.Name = "cmdSearch", .Text = "&Search", .Location = New Point(432, top - 26)}
                AddHandler cmdSearch.Click, Sub() Search()
                searchPanel.Controls.Add(cmdSearch)
                AcceptButton = cmdSearch

                Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
                Dim cmdOK As New System.Windows.Forms.Button With {.Name = "cmdOK", .Text = "OK"}
                Dim cmdCancel As New System.Windows.Forms.Button With {.Name = "cmdCancel", .Text = "Cancel", .DialogResult = DialogResult.Cancel}
                AddHandler cmdOK.Click, Sub() Choose()
                buttons.Controls.Add(cmdCancel)
                buttons.Controls.Add(cmdOK)
                CancelButton = cmdCancel

                For Each column As BrowseColumnItem In Owner.BrowseResultsLayout.BrowseColumns
                    _Results.Columns.Add(column.ColumnHeaderText, column.ColumnHeaderWidth, column.ColumnTextAlignment)
                Next
                _Results.SmallImageList = Owner.BrowseResultsImageList
                _Results.Dock = DockStyle.Fill
                AddHandler _Results.SelectedIndexChanged, Sub() RowSelected()
                AddHandler _Results.DoubleClick, Sub() Choose()

                Controls.Add(_Results)
                If Owner.InformationPanel <> "" Then
                    _Panel = CType(Activator.CreateInstance(MicroFour.StrataFrame.UI.FindType(Owner.InformationPanel)), BrowseDialogInformationPanel)
                    _Panel.Dock = DockStyle.Right
                    Controls.Add(_Panel)
                End If
                Controls.Add(searchPanel)
                Controls.Add(buttons)
                Controls.Add(header)
            End Sub

            ''' <summary>Searches the table with the filled search fields, each a parameter.</summary>
            Friend Sub Search()
                _Found = CType(Activator.CreateInstance(MicroFour.StrataFrame.UI.FindType(_Owner.BusinessObjectType)), BusinessLayerBase)
                Dim columns As DataColumnCollection = _Found.CurrentDataTable.Columns
                Dim cmd As New MySqlCommand()
                Dim where As New List(Of String)
                For i As Integer = 0 To _Owner.SearchFields.Count - 1
                    Dim field As SearchFieldItem = _Owner.SearchFields(i)
                    Dim value As Object = If(TypeOf _Inputs(i) Is System.Windows.Forms.ComboBox, CType(_Inputs(i), System.Windows.Forms.ComboBox).SelectedItem, _Inputs(i).Text)
                    If value Is Nothing OrElse value.ToString().Trim() = "" OrElse Not columns.Contains(field.FieldName) Then Continue For
                    If TypeOf value Is [Enum] Then value = Convert.ToInt64(value) Else value = value.ToString().Trim()
                    Dim name As String = "@s" & i
                    Select Case _Compares(i).SelectedIndex
                        Case 0
                            where.Add("`" & field.FieldName & "` LIKE " & name)
                            value = value.ToString() & "%"
                        Case 2
                            where.Add("`" & field.FieldName & "` LIKE " & name)
                            value = "%" & value.ToString() & "%"
                        Case 3 : where.Add("`" & field.FieldName & "` > " & name)
                        Case 4 : where.Add("`" & field.FieldName & "` < " & name)
                        Case Else : where.Add("`" & field.FieldName & "` = " & name)
                    End Select
                    cmd.Parameters.AddWithValue(name, value)
                Next
                cmd.CommandText = "SELECT * FROM `" & _Found.TableName & "`" & If(where.Count > 0, " WHERE " & String.Join(" AND ", where), "")
                _Found.FillFromCommand(cmd)
                ShowResults()
            End Sub

            ''' <summary>Lists the found rows by the results layout, sorted by the columns that ask for it.</summary>
            Private Sub ShowResults()
                Dim layout As BrowseResultsPopulationSettings = _Owner.BrowseResultsLayout
                Dim rows As New List(Of ListViewItem)
                If _Found.MoveFirst() Then
                    Do
                        Dim e As New RowPopulatingEventArgs(_Found, _Found.CurrentRow.Item(_Found.PrimaryKeyFields(0)), layout.DisplayFieldNames, layout.BrowseColumns)
                        _Owner.OnRowPopulating(e)
                        rows.Add(e.ToListViewItem())
                    Loop While _Found.MoveNext()
                End If
                For i As Integer = layout.BrowseColumns.Count - 1 To 0 Step -1
                    Dim index As Integer = i
                    Select Case layout.BrowseColumns(i).DefaultSort
                        Case SortOrder.Ascending : rows = rows.OrderBy(Function(r) r.SubItems(index).Text, StringComparer.CurrentCultureIgnoreCase).ToList()
                        Case SortOrder.Descending : rows = rows.OrderByDescending(Function(r) r.SubItems(index).Text, StringComparer.CurrentCultureIgnoreCase).ToList()
                    End Select
                Next
                _Results.Items.Clear()
                _Results.Items.AddRange(rows.ToArray())
                If rows.Count > 0 Then rows(0).Selected = True
            End Sub

            Private Sub RowSelected()
                If _Panel Is Nothing OrElse _Results.SelectedItems.Count = 0 Then Return
                _Found.SeekToPrimaryKey(_Results.SelectedItems(0).Tag)
                _Panel.OnRowChanged(_Found)
            End Sub

            ''' <summary>Fills BusinessObjectToPopulate with the results, current on the chosen row.</summary>
            Private Sub Choose()
                If _Found Is Nothing OrElse _Results.SelectedItems.Count = 0 Then Return
                Dim target As BusinessLayerBase = _Owner.BusinessObjectToPopulate
                target.CopyDataFrom(_Found, BusinessCloneDataType.ClearAndFillFromDefaultView)
                target.SeekToPrimaryKey(_Results.SelectedItems(0).Tag)
                DialogResult = DialogResult.OK
            End Sub
        End Class

        Friend Sub OnRowPopulating(ByVal e As RowPopulatingEventArgs)
            RaiseEvent RowPopulating(e)
        End Sub

    End Class

End Namespace
