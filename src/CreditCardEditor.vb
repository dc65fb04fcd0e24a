Imports MicroFour.StrataFrame.Tools
Imports MicroFour.StrataFrame.Business
'-------------------------------------------------------------------------------
Partial Public Class CreditCardEditor


#Region " Constructor"

    ''' <summary>
    ''' Constructor
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region " Private Methods"

    ''' <summary>
    ''' Cancel button click event
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Save button click event
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Save has no DialogResult of its own, so leaving DialogResult unset when the rules fail
        ' keeps the dialog open for correction; only passing rules close it with OK.
        If CustomerCreditCards.CheckRulesOnRow(True) Then
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Card number textchanged event
    ''' </summary>
    Private Sub txtCardNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCardNumber.TextChanged

        ' This runs on every keystroke, so partial numbers are classified too; the label shows the
        ' returned type name in parentheses.
        Me.lblType.Text = "(" & Common.GetCreditCardType(txtCardNumber.Text).ToString & ")"

    End Sub

#End Region

End Class
'-------------------------------------------------------------------------------
