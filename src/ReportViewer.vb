' The customer report. The original report and its report renderer are not rebuilt here: this
' form is a plain stand-in for the report and shows the customer that CustomersDataSource1 was
' filled with as plain text in a read-only box.

''' <summary>
''' The data source that the customer report reads: it holds the CustomersBO that the caller fills
''' (CustomerMaintenance fills it by primary key before showing the form).
''' </summary>
Public Class CustomersDataSource
    Inherits System.ComponentModel.Component

    Private ReadOnly _BusinessObject As New CustomersBO()

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyBase.New()
        Container.Add(Me)
    End Sub

    ''' <summary>
    ''' The customers shown by the report.
    ''' </summary>
    Public ReadOnly Property BusinessObject() As CustomersBO
        Get
            Return _BusinessObject
        End Get
    End Property

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            _BusinessObject.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class

''' <summary>
''' Shows the customers of CustomersDataSource1 (normally the one customer that
''' CustomerMaintenance filled it with): name, company, address, email and phones.
''' </summary>
Public Class ReportViewer
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The report's data; fill its BusinessObject before the form is shown.
    ''' </summary>
    Public CustomersDataSource1 As CustomersDataSource

    Private txtReport As System.Windows.Forms.TextBox
    Private pnlButtons As System.Windows.Forms.Panel
    Private WithEvents cmdClose As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CustomersDataSource1 = New CustomersDataSource(Me.components)
        Me.txtReport = New System.Windows.Forms.TextBox()
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtReport
        '
        Me.txtReport.BackColor = System.Drawing.SystemColors.Window
        Me.txtReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtReport.Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 10.0!)
        Me.txtReport.Multiline = True
        Me.txtReport.Name = "txtReport"
        Me.txtReport.ReadOnly = True
        Me.txtReport.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtReport.TabIndex = 0
        Me.txtReport.WordWrap = False
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdClose.Location = New System.Drawing.Point(417, 8)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 0
        Me.cmdClose.Text = "&Close"
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.cmdClose)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(504, 40)
        Me.pnlButtons.TabIndex = 1
        '
        'ReportViewer
        '
        Me.AcceptButton = Me.cmdClose
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(504, 361)
        Me.Controls.Add(Me.txtReport)
        Me.Controls.Add(Me.pnlButtons)
        Me.MinimizeBox = False
        Me.Name = "ReportViewer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Customer Report"
        Me.pnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub ReportViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.txtReport.Text = BuildReportText(Me.CustomersDataSource1.BusinessObject)
        Me.txtReport.SelectionStart = 0
        Me.txtReport.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' The report's text: one block per customer in the business object, or a note when it holds
    ''' none. The business object is left on its last row.
    ''' </summary>
    Public Shared Function BuildReportText(ByVal Customers As CustomersBO) As String
        Dim Report As New System.Text.StringBuilder()
        Report.AppendLine("Customer Report")
        Report.AppendLine(New String("="c, 60))

        If Customers Is Nothing OrElse Customers.Count = 0 Then
            Report.AppendLine()
            Report.AppendLine("No customer was found.")
            Return Report.ToString()
        End If

        If Customers.MoveFirst() Then
            Do
                Report.AppendLine()
                AppendField(Report, "Customer ID", Customers.cust_pk.ToString())
                AppendField(Report, "Name", Customers.cust_FullName)
                AppendField(Report, "Company", Customers.cust_Company)
                AppendField(Report, "Address", Customers.cust_FullAddress)
                AppendField(Report, "Email", Customers.cust_Email)
                AppendField(Report, "Day Phone", PhoneText(Customers.cust_PhoneDay, Customers.cust_PhoneDayType))
                AppendField(Report, "Night Phone", PhoneText(Customers.cust_PhoneNight, Customers.cust_PhoneNightType))
                Report.AppendLine(New String("-"c, 60))
            Loop While Customers.MoveNext()
        End If

        Return Report.ToString()
    End Function

    ''' <summary>
    ''' Appends "Caption:" and the value; a value of several lines is indented under the first.
    ''' </summary>
    Private Shared Sub AppendField(ByVal Report As System.Text.StringBuilder, ByVal Caption As String, ByVal Value As String)
        Dim Lines() As String = If(Value, "").Split(New String() {ControlChars.CrLf}, StringSplitOptions.None)
        Report.Append((Caption & ":").PadRight(14))
        Report.AppendLine(Lines(0))
        For i As Integer = 1 To Lines.Length - 1
            Report.Append(New String(" "c, 14))
            Report.AppendLine(Lines(i))
        Next
    End Sub

    ''' <summary>
    ''' A phone number followed by its type name, e.g. "555-0100 (Work)"; blank when there is no number.
    ''' </summary>
    Private Shared Function PhoneText(ByVal Number As String, ByVal Kind As Integer) As String
        If Number Is Nothing OrElse Number.Trim().Length = 0 Then
            Return ""
        End If
        If [Enum].IsDefined(GetType(PhoneType), Kind) Then
            Return Number.Trim() & " (" & CType(Kind, PhoneType).ToString() & ")"
        End If
        Return Number.Trim()
    End Function

End Class
