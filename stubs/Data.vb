' The framework stand-in: a small working replacement for the application framework's data layer.
' SQL Server can't run here, so the SqlServer data source is served by MariaDB through MySqlConnector;
' the text and parameters of the commands that the program builds are handed on unchanged.
Imports System.IO
Imports MySqlConnector

Namespace MicroFour.StrataFrame.Data

    Public Enum DataSourceTypeOptions
        SqlServer
    End Enum

    Public Enum SaveUndoResult
        Success
        FailedValidation
        Failed
    End Enum

    ''' <summary>One connection that the application requires.</summary>
    Public Class RequiredDataSourceItem
        Public DataSourceKey As String
        Public Title As String
        Public DataSourceType As DataSourceTypeOptions
        Public Database As String
        Public Description As String
    End Class

    ''' <summary>
    ''' Keeps the application's saved connections in a file, one "key|connection string" a line. The
    ''' file is named by the setting CRM_CONNECTIONS_FILE, else it lies in the user's application data.
    ''' </summary>
    Public NotInheritable Class ConnectionManager

        Public Shared Property ApplicationKey As String = ""
        Public Shared Property ApplicationDefaultTitle As String = ""
        Public Shared Property ApplicationDefaultDescription As String = ""

        Friend Shared ReadOnly RequiredItems As New List(Of RequiredDataSourceItem)
        Friend Shared ReadOnly ActiveConnections As New Dictionary(Of String, String)

        Private Sub New()
        End Sub

        Public Shared Sub AddRequiredDataSourceItem(ByVal DataSourceKey As String, ByVal Title As String, ByVal DataSourceType As DataSourceTypeOptions, ByVal Database As String, ByVal Description As String)
            RequiredItems.RemoveAll(Function(i) i.DataSourceKey = DataSourceKey)
            RequiredItems.Add(New RequiredDataSourceItem With {.DataSourceKey = DataSourceKey, .Title = Title, .DataSourceType = DataSourceType, .Database = Database, .Description = Description})
        End Sub

        Friend Shared ReadOnly Property ConnectionsFile As String
            Get
                Dim setting As String = Environment.GetEnvironmentVariable("CRM_CONNECTIONS_FILE")
                If Not String.IsNullOrEmpty(setting) Then Return setting
                Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), ApplicationKey, "Connections.txt")
            End Get
        End Property

        Friend Shared Function LoadSaved() As Dictionary(Of String, String)
            Dim saved As New Dictionary(Of String, String)
            If File.Exists(ConnectionsFile) Then
                For Each line As String In File.ReadAllLines(ConnectionsFile)
                    Dim bar As Integer = line.IndexOf("|"c)
                    If bar >= 0 Then saved(line.Substring(0, bar)) = line.Substring(bar + 1).Trim()
                Next
            End If
            Return saved
        End Function

        Friend Shared Sub SaveAll(ByVal saved As Dictionary(Of String, String))
            Dim folder As String = Path.GetDirectoryName(ConnectionsFile)
            If folder <> "" Then Directory.CreateDirectory(folder)
            File.WriteAllLines(ConnectionsFile, saved.Select(Function(p) p.Key & "|" & p.Value).ToArray())
        End Sub

        Friend Shared Function CanOpen(ByVal connectionString As String) As Boolean
            Try
                Using conn As New MySqlConnection(connectionString)
                    conn.Open()
                End Using
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Opens each required connection that is saved; one that is missing or won't open is asked
        ''' of the user in the connection dialog.
        ''' </summary>
        Public Shared Sub SetConnections()
            Dim saved As Dictionary(Of String, String) = LoadSaved()
            ActiveConnections.Clear()
            For Each item As RequiredDataSourceItem In RequiredItems
                Dim cs As String = Nothing
                Do While Not saved.TryGetValue(item.DataSourceKey, cs) OrElse Not CanOpen(cs)
                    If Not ShowAvailableConnectionStrings() Then Exit Do
                    saved = LoadSaved()
                Loop
                If cs IsNot Nothing Then ActiveConnections(item.DataSourceKey) = cs
            Next
        End Sub

        ''' <summary>Shows the connection dialog; True when the user saved a change.</summary>
        Public Shared Function ShowAvailableConnectionStrings() As Boolean
            Using dlg As New ConnectionDialog(LoadSaved())
                If dlg.ShowDialog() <> DialogResult.OK Then Return False
                Dim before As Dictionary(Of String, String) = LoadSaved()
                Dim changed As Boolean = dlg.Connections.Any(Function(p) Not before.ContainsKey(p.Key) OrElse before(p.Key) <> p.Value)
                If changed Then SaveAll(dlg.Connections)
                Return changed
            End Using
        End Function

    End Class

    ''' <summary>The connection dialog: one connection string for each required data source.</summary>
    Friend Class ConnectionDialog
        Inherits Form

        Friend ReadOnly Connections As Dictionary(Of String, String)
        Private ReadOnly _Boxes As New Dictionary(Of String, TextBox)

        Public Sub New(ByVal saved As Dictionary(Of String, String))
            Connections = New Dictionary(Of String, String)(saved)
            Text = If(ConnectionManager.ApplicationDefaultTitle <> "", ConnectionManager.ApplicationDefaultTitle, "Database Connection")
            Name = "ConnectionDialog"
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            Dim top As Integer = 10
            Dim intro As New System.Windows.Forms.Label With {.Text = ConnectionManager.ApplicationDefaultDescription, .Location = New Point(10, top), .Size = New Size(560, 30)}
            Controls.Add(intro)
            top += 35
            For Each item As RequiredDataSourceItem In ConnectionManager.RequiredItems
                Controls.Add(New System.Windows.Forms.Label With {.Text = item.Title & " (" & item.Description & ")", .Location = New Point(10, top), .Size = New Size(560, 18)})
                Dim box As New TextBox With {.Name = "txtConnection" & item.DataSourceKey, .Location = New Point(10, top + 20), .Size = New Size(560, 20)}
                Dim cs As String = Nothing
                box.Text = If(saved.TryGetValue(item.DataSourceKey, cs), cs, "Server=127.0.0.1;Port=3307;Database=" & item.Database & ";User ID=root;Password=;")
                _Boxes(item.DataSourceKey) = box
                Controls.Add(box)
                top += 50
            Next
            Dim ok As New System.Windows.Forms.Button With {.Text = "&Save", .Name = "cmdSave", .Location = New Point(410, top), .DialogResult = DialogResult.OK}
            Dim cancel As New System.Windows.Forms.Button With {.Text = "&Cancel", .Name = "cmdCancel", .Location = New Point(495, top), .DialogResult = DialogResult.Cancel}
            Controls.Add(ok)
            Controls.Add(cancel)
            AcceptButton = ok
            CancelButton = cancel
            ClientSize = New Size(580, top + 35)
        End Sub

        Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
            If DialogResult = DialogResult.OK Then
                For Each p In _Boxes
                    Connections(p.Key) = p.Value.Text.Trim()
                Next
            End If
            MyBase.OnFormClosing(e)
        End Sub

    End Class

    ''' <summary>Runs the program's commands on the MariaDB server that serves the data source.</summary>
    Friend NotInheritable Class DataLayer

        Private Sub New()
        End Sub

        Friend Shared Function OpenConnection(ByVal DataSourceKey As String) As MySqlConnection
            Dim cs As String = Nothing
            If Not ConnectionManager.ActiveConnections.TryGetValue(DataSourceKey, cs) Then
                Throw New InvalidOperationException("No connection is set for the data source '" & DataSourceKey & "'.")
            End If
            Dim conn As New MySqlConnection(cs)
            conn.Open()
            Return conn
        End Function

        ''' <summary>Copies the text and parameters of a command onto a MariaDB command.</summary>
        Friend Shared Function Translate(ByVal source As IDbCommand, ByVal conn As MySqlConnection) As MySqlCommand
            Dim cmd As New MySqlCommand(source.CommandText, conn)
            ' Only each parameter's name and value are copied onto the MariaDB command, with
            ' Nothing sent as DBNull. Its direction, type and size are dropped, so an output
            ' parameter gets no value back. The framework's SQL Server data source, by contrast,
            ' runs the program's own command with its parameters unchanged.
            For Each p As IDataParameter In source.Parameters
                cmd.Parameters.AddWithValue(p.ParameterName, If(p.Value, DBNull.Value))
            Next
            Return cmd
        End Function

        Friend Shared Function FillTable(ByVal DataSourceKey As String, ByVal source As IDbCommand) As DataTable
            Using conn As MySqlConnection = OpenConnection(DataSourceKey), cmd As MySqlCommand = Translate(source, conn), reader As MySqlDataReader = cmd.ExecuteReader()
                Dim table As New DataTable()
                table.Load(reader)
                Return table
            End Using
        End Function

        Friend Shared Function ExecuteScalar(ByVal DataSourceKey As String, ByVal source As IDbCommand) As Object
            Using conn As MySqlConnection = OpenConnection(DataSourceKey), cmd As MySqlCommand = Translate(source, conn)
                Return cmd.ExecuteScalar()
            End Using
        End Function

    End Class

End Namespace
