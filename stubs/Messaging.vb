' The framework stand-in: a small working replacement for the application framework's messages.
Namespace MicroFour.StrataFrame.Messaging

    Public Enum MessageFunction
        OK = 0
        OKCancel = 1
        YesNoCancel = 2
        YesNo = 3
    End Enum

    Public Enum MessageFunctionType
        OK = 0
        Cancel = 1
        Yes = 2
        No = 3
    End Enum

    Public Enum MessagingIcon
        None = 0
        Information = 1
        Warning = 2
        Question = 3
        [Error] = 4
    End Enum

    Public Enum MessagingSounds
        None = 0
    End Enum

    Public Enum MessageKeyDataType
        Text
        Numeric
    End Enum

    ''' <summary>The localization settings, kept as set.</summary>
    Public NotInheritable Class Localization
        Public Shared Property MessageKeyType As MessageKeyDataType = MessageKeyDataType.Text
        Public Shared Property MessageLocaleID As Integer = Globalization.CultureInfo.CurrentUICulture.LCID

        Private Sub New()
        End Sub

        ''' <summary>The locale of the user's active language for the application.</summary>
        Public Shared Function GetActiveLanguage(ByVal ApplicationKey As String) As Integer
            Return Globalization.CultureInfo.CurrentUICulture.LCID
        End Function
    End Class

    ''' <summary>A modal message with the buttons that its function asks for.</summary>
    Public Class MessageForm
        Inherits Form

        Private _Answer As MessageFunctionType = MessageFunctionType.Cancel

        Private Sub New(ByVal Title As String, ByVal Message As String, ByVal Func As MessageFunction)
            Text = Title
            Name = "MessageForm"
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            MinimizeBox = False
            MaximizeBox = False
            ClientSize = New Size(380, 130)
            Controls.Add(New System.Windows.Forms.Label With {.Name = "lblMessage", .Text = Message, .Location = New Point(12, 12), .Size = New Size(356, 70)})
            Dim answers As MessageFunctionType()
            Select Case Func
                Case MessageFunction.YesNo : answers = {MessageFunctionType.Yes, MessageFunctionType.No}
                Case MessageFunction.YesNoCancel : answers = {MessageFunctionType.Yes, MessageFunctionType.No, MessageFunctionType.Cancel}
                Case MessageFunction.OKCancel : answers = {MessageFunctionType.OK, MessageFunctionType.Cancel}
                Case Else : answers = {MessageFunctionType.OK}
            End Select
            Dim left As Integer = 380 - answers.Length * 85
            For Each answer As MessageFunctionType In answers
                Dim a As MessageFunctionType = answer
                Dim b As New System.Windows.Forms.Button With {.Name = "cmd" & a.ToString(), .Text = a.ToString(), .Location = New Point(left, 95)}
                AddHandler b.Click, Sub()
                                        _Answer = a
                                        DialogResult = DialogResult.OK
                                    End Sub
                Controls.Add(b)
                left += 85
            Next
        End Sub

        Public Shared Function ShowMessage(ByVal Message As String) As MessageFunctionType
            Return ShowMessage(System.Windows.Forms.Application.ProductName, Message, "", MessageFunction.OK, MessagingIcon.Information, MessagingSounds.None, -1)
        End Function

        ''' <summary>Shows the message modally and returns the user's answer.</summary>
        Public Shared Function ShowMessage(ByVal Title As String, ByVal Message As String, ByVal Detail As String, ByVal Func As MessageFunction, ByVal Icon As MessagingIcon, ByVal Sound As MessagingSounds, ByVal MessageKey As Integer) As MessageFunctionType
            ' This stub ignores Icon, Sound and MessageKey: the form shows only the text and the
            ' buttons, with no icon and no sound, whereas the framework's message form shows the
            ' chosen icon and plays the chosen sound.
            Using f As New MessageForm(Title, If(String.IsNullOrEmpty(Detail), Message, Message & Environment.NewLine & Detail), Func)
                f.ShowDialog()
                Return f._Answer
            End Using
        End Function

    End Class

End Namespace
