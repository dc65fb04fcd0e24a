Partial Public Class OrderItemsBO

#Region " Constructors "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandlers()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyBase.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)

        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandlers()
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandlers()
    End Sub
#End Region

#Region "Rule Checking Event Handlers"
    Private Sub AddHandlers()
        AddHandler SetDefaultValues, AddressOf OrderItemsBO_SetDefaultValues
    End Sub
    ''' <summary>
    ''' A new line starts at a quantity of 1, the same as the quantity box in OrderItemEntry; the
    ''' order key comes from the parent business object and the product is chosen in the dialog.
    ''' </summary>
    Private Sub OrderItemsBO_SetDefaultValues()
        Me.orit_Quantity = 1
    End Sub
#End Region

End Class
