Imports MicroFour.StrataFrame.Messaging
Imports MicroFour.StrataFrame.UI
Imports MicroFour.StrataFrame.Data
Imports MicroFour.StrataFrame.Application

Public NotInheritable Class AppMain

    <STAThread()> _
    Public Shared Sub Main()
        System.Windows.Forms.Application.EnableVisualStyles()

        ' Every handler is attached before RunApplication, which raises these events; a handler
        ' attached after it would miss them.
        AddHandler StrataFrameApplication.ShowGateway, AddressOf ShowGateway
        AddHandler StrataFrameApplication.InitializingApplication, AddressOf InitApplication
        AddHandler StrataFrameApplication.SetDataSources, AddressOf SetDataSources
        AddHandler StrataFrameApplication.UnhandledExceptionFound, AddressOf UnhandledExceptionFound
        AddHandler StrataFrameApplication.ShowLoginAndInitializeForm, AddressOf ShowLoginAndInitMainForm

        ' RunApplication returns only when the application is finishing, and End then stops the
        ' process at once, so nothing placed after it would run.
        StrataFrameApplication.RunApplication()

        End
    End Sub

    Private Shared Sub SetDataSources()
        ConnectionManager.ApplicationKey = "StrataFrameSample"
        ConnectionManager.ApplicationDefaultTitle = "StrataFrame Sample Connection"
        ConnectionManager.ApplicationDefaultDescription = "This application connection is used by all StrataFrame samples."

        ' This must come before SetConnections so the required SQL Server connection is among
        ' those resolved, with the user prompted if it is missing or invalid.
        ConnectionManager.AddRequiredDataSourceItem("", "SQL Connection", DataSourceTypeOptions.SqlServer, "StrataFrameSample", "This connection is used by all StrataFrame samples.")

        'Finally, set the connection information for the application.  If your application defines more than
        'one connection, the application will be prompted to resolve any missing or invalid connections.
        ConnectionManager.SetConnections()

    End Sub

    'New to StrataFrame 2.0 final is the ability to initialize the StrataFrame UI after a client
    'login has been approved.  This method should only be used if you are looking up connection
    'information on a corperate server.
    Private Shared Sub ShowLoginAndInitMainForm(ByVal e As ShowLoginAndInitFormEventArgs)
    End Sub

    'New to StrataFrame 2.0 final is confirmation before showing the gateway form.
    'This allows the developer to let the user exit the application, after exiting
    'the main form, before showing the gateway.  If you wish for the gateway to 
    'show upon closing the main form, simply don't provide an event handler for 
    'confirm show gateway, or set e.ShowGatewayAfterMainFormClose to True in the event arguments
    'before exiting.
    Private Shared Sub ShowGateway(ByVal e As ShowGatewayEventArgs)
        e.ShowGatewayAfterMainFormClose = False
    End Sub

    Private Shared Sub InitApplication(ByVal e As MicroFour.StrataFrame.Application.InitializingApplicationEventArgs)
        'Add the main form of the application.
        e.Forms.Add(GetType(CRMMain))

        'Configure the LanguageManagement settings here or in a separate method:
        Localization.MessageKeyType = MessageKeyDataType.Numeric
        ' The locale is set together with the numeric key type above, so message lookups use both
        ' settings.
        Localization.MessageLocaleID = Localization.GetActiveLanguage("SampleCRMApplication")
    End Sub

    Private Shared Sub UnhandledExceptionFound(ByVal e As UnhandledExceptionFoundEventArgs)

    End Sub

End Class
