' The framework stand-in: a small working replacement for the application framework's list view, which
' fills itself from a business object that the settings name.
Imports MicroFour.StrataFrame.Business

Namespace MicroFour.StrataFrame.UI

    Public Enum ListViewColumnPopulationType
        ''' <summary>String.Format of the column's FormatString over the display field values.</summary>
        FormattedString
        UseValueFormat
        ''' <summary>The FormatString text itself; the RowPopulating event may replace it.</summary>
        UseFormatOnly
        Custom
        PopulatedThroughEvent
        CustomFromEvent
        ImageKey
    End Enum

    Public Enum PopulateOnLoadOptions
        None
        No
        DoNotPopulate
    End Enum

    Public Class ListViewPopulationColumn
        Public Property FormatString As String = ""
        Public Property PopulationType As ListViewColumnPopulationType

        ''' <summary>The column's text for a row with these display field values.</summary>
        Friend Function Format(ByVal Values As Object()) As String
            If PopulationType = ListViewColumnPopulationType.FormattedString OrElse PopulationType = ListViewColumnPopulationType.UseValueFormat Then
                Return String.Format(FormatString, Values)
            End If
            Return FormatString
        End Function
    End Class

    Public Class ListViewPopulationSettings
        Public Property BusinessObjectType As String = ""
        Public ReadOnly Property DisplayFieldNames As New List(Of String)
        Public ReadOnly Property FormatColumns As New List(Of ListViewPopulationColumn)
        Public Property FormatString As String = ""
        ''' <summary>"Method;ParameterType,ParameterType": the method called on a new business object to fill it.</summary>
        Public Property MethodToExecute As String = ""
        Public Property ValueMember As String = ""
    End Class

    Public Class ListPopulatingParameter
        Public Property Value As Object
        Public ReadOnly Property ParameterType As String
        Friend Sub New(ByVal TypeName As String)
            ParameterType = TypeName
        End Sub
    End Class

    Public Class ListPopulatingEventArgs
        Inherits EventArgs
        Public ReadOnly Parameters As New List(Of ListPopulatingParameter)
    End Class

End Namespace

Namespace MicroFour.StrataFrame.UI.Windows.Forms

    Public Class RowValue
        Public Property DisplayValue As String
        Friend Sub New(ByVal DisplayValue As String)
            Me.DisplayValue = DisplayValue
        End Sub
    End Class

    Public Class RowValueCollection
        Inherits List(Of RowValue)
        Public Function ItemByColumnIndex(ByVal Index As Integer) As RowValue
            Return Me(Index)
        End Function
    End Class

    Public Class RowPopulatingEventArgs
        Inherits EventArgs
        Public ReadOnly Property BusinessObject As BusinessLayerBase
        Public ReadOnly Property Values As New RowValueCollection
        Public Property ImageIndex As Integer = -1
        Public Property ImageKey As String = ""
        Public Property RowTag As Object
        ''' <summary>The row of the object's current row: each column's text over the display field values.</summary>
        Friend Sub New(ByVal BO As BusinessLayerBase, ByVal Tag As Object, ByVal FieldNames As IEnumerable(Of String), ByVal Columns As IEnumerable(Of MicroFour.StrataFrame.UI.ListViewPopulationColumn))
            BusinessObject = BO
            RowTag = Tag
            Dim fieldValues As Object() = FieldNames.Select(Function(f) MicroFour.StrataFrame.UI.GetField(BO, f)).ToArray()
            For Each column As MicroFour.StrataFrame.UI.ListViewPopulationColumn In Columns
                Values.Add(New RowValue(column.Format(fieldValues)))
            Next
        End Sub

        ''' <summary>Makes a list item of the row: the first value is its text, the rest its sub-items.</summary>
        Friend Function ToListViewItem() As ListViewItem
            Dim item As New ListViewItem(Values(0).DisplayValue)
            For i As Integer = 1 To Values.Count - 1
                item.SubItems.Add(Values(i).DisplayValue)
            Next
            If ImageKey <> "" Then item.ImageKey = ImageKey Else item.ImageIndex = ImageIndex
            item.Tag = RowTag
            Return item
        End Function
    End Class

    ''' <summary>A list view whose Requery fills one item a row of a business object.</summary>
    Public Class ListView
        Inherits System.Windows.Forms.ListView

        Public Event ListPopulating(ByVal e As MicroFour.StrataFrame.UI.ListPopulatingEventArgs)
        Public Event RowPopulating(ByVal e As RowPopulatingEventArgs)
        Public Event AfterRequery()

        Public Property ParentContainer As ContainerControl
        Public Property PopulateOnFormLoad As MicroFour.StrataFrame.UI.PopulateOnLoadOptions
        Public Property PopulationDataSourceSettings As New MicroFour.StrataFrame.UI.ListViewPopulationSettings

        ''' <summary>
        ''' Makes a business object of the settings' type, fills it with the method they name (its
        ''' arguments from ListPopulating) and shows one item a row, none of them selected.
        ''' </summary>
        Public Sub Requery()
            Dim settings As MicroFour.StrataFrame.UI.ListViewPopulationSettings = PopulationDataSourceSettings
            Dim bo As BusinessLayerBase = CType(Activator.CreateInstance(MicroFour.StrataFrame.UI.FindType(settings.BusinessObjectType)), BusinessLayerBase)
            Dim parts As String() = settings.MethodToExecute.Split(";"c)
            Dim args As New MicroFour.StrataFrame.UI.ListPopulatingEventArgs()
            If parts.Length > 1 Then
                For Each typeName As String In parts(1).Split(","c)
                    args.Parameters.Add(New MicroFour.StrataFrame.UI.ListPopulatingParameter(typeName.Trim()))
                Next
            End If
            RaiseEvent ListPopulating(args)
            Dim method As Reflection.MethodInfo = bo.GetType().GetMethods().First(Function(m) m.Name = parts(0).Trim() AndAlso m.GetParameters().Length = args.Parameters.Count)
            method.Invoke(bo, args.Parameters.Select(Function(p) p.Value).ToArray())

            Dim hadSelection As Boolean = SelectedItems.Count > 0
            BeginUpdate()
            Items.Clear()
            If bo.MoveFirst() Then
                Do
                    Dim tag As Object = If(settings.ValueMember <> "", MicroFour.StrataFrame.UI.GetField(bo, settings.ValueMember), Nothing)
                    Dim e As New RowPopulatingEventArgs(bo, tag, settings.DisplayFieldNames, settings.FormatColumns)
                    RaiseEvent RowPopulating(e)
                    Items.Add(e.ToListViewItem())
                Loop While bo.MoveNext()
            End If
            EndUpdate()
            ' Clearing the items drops the selection without an event here, so it is raised.
            If hadSelection Then OnSelectedIndexChanged(EventArgs.Empty)
            RaiseEvent AfterRequery()
        End Sub

    End Class

End Namespace
