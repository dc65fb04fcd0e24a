' Serves as the application's MDI parent window. Toolbar buttons open customer, product and order
' forms as child windows through one shared launcher. Menu items pick database connections again,
' close the window, or show the header text in a message box.
Imports MicroFour.StrataFrame.Data

Public Class CRMMain


    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        ' Connections are reapplied only when the connection list dialog returns True; otherwise
        ' the current connections stay as they are.
        If ConnectionManager.ShowAvailableConnectionStrings = True Then
            'get the new connection strings
            ConnectionManager.SetConnections()
        End If
    End Sub

    '' ---------------------------------------------------------------------------
    '' <summary>
    ''     Launches the specified form.
    '' </summary>
    '' 
    '' <param name="FormType">Type of the form - this is a type of a form
    '' inheriting from Form
    '''</param>
    '' ---------------------------------------------------------------------------
    Private Sub LaunchForm(ByVal FormType As Type)
        ' The type must derive from Form and have a public parameterless constructor, or
        ' CreateInstance or the cast throws.
        Dim F As Form = CType(Activator.CreateInstance(FormType), Form)
        ' Setting MdiParent before Show opens the form inside this window. Each call builds a new
        ' instance, so repeated clicks open duplicates.
        F.MdiParent = Me
        F.Show()
    End Sub

    Private Sub cmdCustomers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCustomers.Click
        LaunchForm(GetType(CustomerMaintenance))
    End Sub

    Private Sub cmdProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProducts.Click
        LaunchForm(GetType(ProductMaintenance))
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        ' Reuses the header's title and detail text as the message, so editing the header changes
        ' this box too.
        MicroFour.StrataFrame.Messaging.MessageForm.ShowMessage(Me.GradientFormHeader1.Title, Me.GradientFormHeader1.DetailText, "", MicroFour.StrataFrame.Messaging.MessageFunction.OK, MicroFour.StrataFrame.Messaging.MessagingIcon.Information, MicroFour.StrataFrame.Messaging.MessagingSounds.None, -1)
    End Sub

    Private Sub cmdOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOrders.Click
        LaunchForm(GetType(OrderEntry))
    End Sub
End Class
