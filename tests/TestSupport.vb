Imports System.Reflection
Imports MicroFour.StrataFrame.Data
Imports MySqlConnector

''' <summary>Helpers for driving the program's forms and reading the test database.</summary>
Public Module TestSupport

    Private _Connected As Boolean

    ''' <summary>Sets the data sources as the program does at start (AppMain), once.</summary>
    Public Sub Connect()
        If _Connected Then Return
        GetType(AppMain).GetMethod("SetDataSources", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, Nothing)
        _Connected = True
    End Sub

    Public Function Scalar(ByVal sql As String, ByVal ParamArray args As Object()) As Object
        Connect()
        Dim cs As String = IO.File.ReadAllLines(Environment.GetEnvironmentVariable("CRM_CONNECTIONS_FILE"))(0).Substring(1)
        Using conn As New MySqlConnection(cs), cmd As New MySqlCommand(sql, conn)
            conn.Open()
            For i As Integer = 0 To args.Length - 1
                cmd.Parameters.AddWithValue("@" & i, args(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>A name no other test uses, so tests don't see each other's rows.</summary>
    Public Function Unique(ByVal prefix As String) As String
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>
    ''' Runs an action on the next modal form of the type that opens (found among the open forms by a
    ''' timer), while the code that opens it runs.
    ''' </summary>
    Public Sub WhenShown(ByVal formName As String, ByVal action As Action(Of Form))
        WhenShown(Function(f) f.Name = formName, action)
    End Sub

    Public Sub WhenShown(ByVal match As Func(Of Form, Boolean), ByVal action As Action(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        Dim seen As Form = Nothing
        AddHandler timer.Tick, Sub()
                                   Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso match(x))
                                   ' The form is taken on the tick after it is seen, once its dialog loop runs.
                                   If f Is Nothing OrElse f IsNot seen Then
                                       seen = f
                                       Return
                                   End If
                                   timer.Stop()
                                   timer.Dispose()
                                   action(f)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Answers the next message with the button of that answer (Yes, No, OK, Cancel).</summary>
    Public Sub Answer(ByVal answer As String, Optional ByVal seen As List(Of String) = Nothing)
        WhenShown("MessageForm", Sub(f)
                                     If seen IsNot Nothing Then seen.Add(f.Text & vbLf & Find(Of Label)(f, "lblMessage").Text)
                                     Find(Of Button)(f, "cmd" & answer).PerformClick()
                                 End Sub)
    End Sub

    Public Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Public Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        Return CType(parent.Controls.Find(name, True).First(), T)
    End Function

    ''' <summary>A private field of a form (its designer's controls and components).</summary>
    Public Function Member(Of T)(ByVal owner As Object, ByVal name As String) As T
        Dim p As PropertyInfo = owner.GetType().GetProperty(name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance)
        Return CType(p.GetValue(owner, Nothing), T)
    End Function

    Public Sub Click(ByVal owner As Object, ByVal name As String)
        Dim c As Object = Member(Of Object)(owner, name)
        If TypeOf c Is ToolStripItem Then CType(c, ToolStripItem).PerformClick() Else CType(c, Button).PerformClick()
    End Sub

    ''' <summary>Clicks a button of the form's maintenance tool strip by its text.</summary>
    Public Sub Tool(ByVal form As Form, ByVal text As String)
        Dim strip As ToolStrip = form.Controls.Find("MaintenanceFormToolStrip1", True).Cast(Of ToolStrip).First()
        Dim item As ToolStripItem = strip.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = text)
        Assert.True(item.Enabled, text & " is not enabled")
        item.PerformClick()
    End Sub

    ''' <summary>Fills the browse dialog's search fields (by position) and chooses the row whose text holds the given text.</summary>
    Public Sub Browse(ByVal searches As String(), ByVal choose As String)
        WhenShown("BrowseDialog", Sub(f)
                                      For i As Integer = 0 To searches.Length - 1
                                          If searches(i) IsNot Nothing Then Find(Of Control)(f, "Search" & i).Text = searches(i)
                                      Next
                                      Find(Of Button)(f, "cmdSearch").PerformClick()
                                      Dim list As ListView = Find(Of ListView)(f, "lstResults")
                                      Dim row As ListViewItem = list.Items.Cast(Of ListViewItem).FirstOrDefault(Function(r) r.SubItems.Cast(Of ListViewItem.ListViewSubItem).Any(Function(s) s.Text.Contains(choose)))
                                      If row Is Nothing Then
                                          Find(Of Button)(f, "cmdCancel").PerformClick()
                                      Else
                                          row.Selected = True
                                          Find(Of Button)(f, "cmdOK").PerformClick()
                                      End If
                                  End Sub)
    End Sub

    ''' <summary>Opens a form of the main window the way its toolbar button does.</summary>
    Public Function OpenFromMain(Of T As Form)(ByVal main As Form, ByVal button As String) As T
        Click(main, button)
        Return main.MdiChildren.OfType(Of T)().Last()
    End Function

End Module
