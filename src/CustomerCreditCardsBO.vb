Partial Public Class CustomerCreditCardsBO

#Region " Constructors "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandlers()
    End Sub

    ''' <summary>
    ''' Registers the object with the supplied container before InitializeComponent runs; like the
    ''' other two constructors, it ends with AddHandlers so that rule checks and defaults are wired
    ''' however the object is created.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyBase.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)

        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandlers()
    End Sub

    ''' <summary>
    ''' Restores base state from the serialization data, then attaches the same handlers as the
    ''' public constructors.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandlers()
    End Sub
#End Region

#Region "Rule Checking Event Handlers"
    ''' <summary>
    ''' Called once per constructor; calling it again would subscribe each handler twice, so each
    ''' would run twice per event.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler CheckRulesOnCurrentRow, AddressOf CustomerCreditCardsBO_CheckRulesOnCurrentRow
        AddHandler SetDefaultValues, AddressOf CustomerCreditCardsBO_SetDefaultValues
    End Sub
    ''' <summary>
    ''' The event argument is not read; a failure is reported through AddBrokenRule, keyed to the
    ''' card number field.
    ''' </summary>
    Private Sub CustomerCreditCardsBO_CheckRulesOnCurrentRow(ByVal e As MicroFour.StrataFrame.Business.CheckRulesEventArgs)
        If Not MicroFour.StrataFrame.Tools.Common.ValidateCreditCardNumber(Me.cc_CardNumber) Then
            AddBrokenRule(CustomerCreditCardsBOFieldNames.cc_CardNumber, "The credit card number provided is not valid.")
        End If
    End Sub
    ''' <summary>
    ''' Expiration defaults to the moment of creation; the two fields read the clock separately, so
    ''' they may differ slightly.
    ''' </summary>
    Private Sub CustomerCreditCardsBO_SetDefaultValues()
        Me.cc_Expiration = DateTime.Now
        Me.cc_Created = DateTime.Now
    End Sub
#End Region

#Region "Field Access"

    <MicroFour.StrataFrame.UI.Windows.Forms.BusinessFieldDisplayInEditor(), System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Description("Masked Credit Card Number")> _
     Public ReadOnly Property cc_MaskedCardNumber() As String
        Get
            Dim _CardNumber As String = Me.cc_CardNumber
            ' Numbers of four or fewer characters have nothing to hide beyond the last four, so
            ' they come back unmasked.
            If _CardNumber.Length <= 4 Then
                Return _CardNumber
            End If
            ' Keeps the last four characters and left-pads them with "x" to the original length;
            ' for example, "123456789" becomes "xxxxx6789".
            Return _CardNumber.Substring(_CardNumber.Length - 4).PadLeft(_CardNumber.Length, "x"c)
        End Get
    End Property

#End Region

#Region "Custom Bindable Properties"
    ''' <summary>
    ''' Exposes the masked number and the raw number as bindable properties by name, so each string
    ''' must match its property name exactly.
    ''' </summary>
    Protected Overrides Function GetCustomBindablePropertyDescriptors() As MicroFour.StrataFrame.Business.FieldPropertyDescriptor()
        Dim theList As New List(Of MicroFour.StrataFrame.Business.FieldPropertyDescriptor)()
        theList.Add(New MicroFour.StrataFrame.Business.ReflectionPropertyDescriptor("cc_MaskedCardNumber", Me.GetType()))
        theList.Add(New MicroFour.StrataFrame.Business.ReflectionPropertyDescriptor("cc_CardNumber", Me.GetType()))
        Return theList.ToArray()
    End Function
#End Region

#Region "Card Number Encryption"

    Private _3DES As New MicroFour.StrataFrame.Security.Encryption.TripleDESWrapper

#End Region

End Class
