Imports System.Diagnostics

''' <summary>
''' Covers start-up and the main window. The first test launches the built program as a separate
''' process and polls the X display tree through MainWindows until a window with the main title
''' appears. The second opens each form from its toolbar button inside the main window.
''' MainMenuTests, in the same file, clicks the Help, File and Database menu items and checks the
''' connection dialog. That includes the start-up path where the saved connection fails and the user
''' saves a working one.
''' </summary>
Public Class StartupTests

    ''' <summary>The built program starts and shows its main window.</summary>
    <Fact>
    Public Sub ProgramStartsToItsMainWindow()
        ' CodeBase is a file URI; LocalPath turns it into a path that mono can run, quoted in case
        ' it holds spaces.
        Dim exe As String = New Uri(GetType(AppMain).Assembly.CodeBase).LocalPath
        ' Windows with the same title that are already open are counted first, so only a new one
        ' counts as shown.
        Dim before As Integer = MainWindows()
        Using p As Process = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
            Try
                Dim shown As Boolean = False
                ' Polls every half second for up to 40 seconds and stops early if the process
                ' exits; an exit before any window appears leaves shown False and fails the
                ' assertion.
                Dim until As DateTime = DateTime.Now.AddSeconds(40)
                Do While Not shown AndAlso DateTime.Now < until AndAlso Not p.HasExited
                    Threading.Thread.Sleep(500)
                    shown = MainWindows() > before
                Loop
                Assert.True(shown, "the main window did not appear")
            Finally
                ' The program is killed in Finally, so neither a failed nor a passed run leaves
                ' its window behind.
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
    End Sub

    ''' <summary>How many windows of the display show the main window's title.</summary>
    Private Shared Function MainWindows() As Integer
        Using tree As Process = Process.Start(New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' xwininfo prints window names in double quotes, so the title is matched with its
            ' quotes.
            Return Text.RegularExpressions.Regex.Matches(tree.StandardOutput.ReadToEnd(), """Customer Relationship Management""").Count
        End Using
    End Function

    ''' <summary>Each toolbar button opens its form inside the main window, listed under Windows.</summary>
    <Fact>
    Public Sub ButtonsOpenTheirFormsInsideTheMainWindow()
        TestSupport.Connect()
        Using main As New CRMMain()
            main.Show()
            Assert.IsType(Of CustomerMaintenance)(OpenFromMain(Of CustomerMaintenance)(main, "cmdCustomers"))
            Assert.IsType(Of ProductMaintenance)(OpenFromMain(Of ProductMaintenance)(main, "cmdProducts"))
            Dim order As OrderEntry = OpenFromMain(Of OrderEntry)(main, "cmdOrders")
            ' OpenFromMain finds the form among the MDI children, and this also checks that the
            ' form's parent is the main window itself.
            Assert.Same(main, order.MdiParent)
            Assert.Equal(3, main.MdiChildren.Length)
            ' ToolStripMenuItem4 must be the menu strip's MDI window list item, where open
            ' children are listed.
            Assert.Same(main.Controls.OfType(Of MenuStrip).First().MdiWindowListItem, Member(Of ToolStripMenuItem)(main, "ToolStripMenuItem4"))
            ' Children are closed before main is disposed, so no form from this test stays open.
            For Each child As Form In main.MdiChildren
                child.Close()
            Next
        End Using
    End Sub

End Class

Public Class MainMenuTests

    ''' <summary>Help > About shows the title and header text; File > Exit closes the main window.</summary>
    <Fact>
    Public Sub AboutShowsTheTitleAndExitCloses()
        Using main As New CRMMain()
            main.Show()
            Dim seen As New List(Of String)()
            ' The OK answer is queued before the About click; seen collects the message's title
            ' and text, and Single requires that exactly one message appeared.
            Answer("OK", seen)
            Member(Of ToolStripMenuItem)(main, "ToolStripMenuItem10").PerformClick()
            Assert.Contains("Customer Relationship Management", seen.Single())
            Member(Of ToolStripMenuItem)(main, "ToolStripMenuItem9").PerformClick()
            ' Exit may either dispose the window or only hide it, and either result passes.
            Assert.True(main.IsDisposed OrElse Not main.Visible)
        End Using
    End Sub

    ''' <summary>Database Connection shows the connection dialog; cancelling it keeps the connections.</summary>
    <Fact>
    Public Sub DatabaseConnectionShowsTheDialog()
        TestSupport.Connect()
        Using main As New CRMMain()
            main.Show()
            Dim shown As Boolean = False
            WhenShown("ConnectionDialog", Sub(f)
                                              ' The dialog must show the current connection
                                              ' string, recognised by its "Server=" part.
                                              shown = Find(Of TextBox)(f, "txtConnection").Text.Contains("Server=")
                                              Find(Of Button)(f, "cmdCancel").PerformClick()
                                          End Sub)
            Member(Of ToolStripMenuItem)(main, "ToolStripMenuItem8").PerformClick()
            Assert.True(shown)
            ' A query still runs after cancelling, so the existing connection was kept.
            Assert.Equal(1L, Convert.ToInt64(Scalar("SELECT 1")))
        End Using
    End Sub

    ''' <summary>At start, a saved connection that won't open is asked for; the one the user saves is used.</summary>
    <Fact>
    Public Sub AWrongConnectionIsAskedForAtStart()
        Dim good As String = Environment.GetEnvironmentVariable("CRM_CONNECTIONS_FILE")
        Dim wrong As String = IO.Path.GetTempFileName()
        ' The first line of the good file, minus its first character, is the connection string;
        ' the wrong file is written in the same "|"-prefixed form.
        Dim cs As String = IO.File.ReadAllLines(good)(0).Substring(1)
        ' Port 1 gives a connection that cannot open, so start-up has to show the dialog.
        IO.File.WriteAllText(wrong, "|Server=127.0.0.1;Port=1;Database=none;User ID=root;Password=;")
        Environment.SetEnvironmentVariable("CRM_CONNECTIONS_FILE", wrong)
        Try
            WhenShown("ConnectionDialog", Sub(f)
                                              Find(Of TextBox)(f, "txtConnection").Text = cs
                                              Find(Of Button)(f, "cmdSave").PerformClick()
                                          End Sub)
            ' SetDataSources is private and static, so it is called through reflection, as the
            ' program does at start.
            GetType(AppMain).GetMethod("SetDataSources", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, Nothing)
            ' The file must now hold the connection string the user saved, with its "|" prefix.
            Assert.Equal("|" & cs, IO.File.ReadAllText(wrong).Trim())
            ' This runs through the business object on the newly set data source and expects
            ' Nothing for key -1.
            Assert.Null(New ProductsBO().GetProductName(-1))
        Finally
            ' The variable is restored and the temp file deleted even on failure, so later tests
            ' read the good file.
            Environment.SetEnvironmentVariable("CRM_CONNECTIONS_FILE", good)
            IO.File.Delete(wrong)
        End Try
    End Sub

End Class
