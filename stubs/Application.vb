' The framework stand-in: a small working replacement for the application framework's application runner.
Namespace MicroFour.StrataFrame.Application

    Public Class InitializingApplicationEventArgs
        Inherits EventArgs
        ''' <summary>The form types of the application; the first is the main form.</summary>
        Public ReadOnly Forms As New List(Of Type)
    End Class

    Public Class ShowLoginAndInitFormEventArgs
        Inherits EventArgs
    End Class

    Public Class ShowGatewayEventArgs
        Inherits EventArgs
        Public Property ShowGatewayAfterMainFormClose As Boolean = True
    End Class

    Public Class UnhandledExceptionFoundEventArgs
        Inherits EventArgs
        Public ReadOnly Exception As Exception
        Public Sub New(ByVal ex As Exception)
            Exception = ex
        End Sub
    End Class

    Public NotInheritable Class StrataFrameApplication

        Public Shared Event SetDataSources()
        Public Shared Event InitializingApplication(ByVal e As InitializingApplicationEventArgs)
        Public Shared Event ShowLoginAndInitializeForm(ByVal e As ShowLoginAndInitFormEventArgs)
        Public Shared Event UnhandledExceptionFound(ByVal e As UnhandledExceptionFoundEventArgs)
        Public Shared Event ShowGateway(ByVal e As ShowGatewayEventArgs)

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Sets the data sources, initializes the application, runs its main form and, when the main
        ''' form closes, raises ShowGateway (no gateway form is rebuilt). Unhandled exceptions are
        ''' routed to UnhandledExceptionFound.
        ''' </summary>
        Public Shared Sub RunApplication()
            AddHandler System.Windows.Forms.Application.ThreadException, AddressOf OnThreadException
            RaiseEvent SetDataSources()
            Dim init As New InitializingApplicationEventArgs()
            RaiseEvent InitializingApplication(init)
            RaiseEvent ShowLoginAndInitializeForm(New ShowLoginAndInitFormEventArgs())
            If init.Forms.Count > 0 Then
                System.Windows.Forms.Application.Run(CType(Activator.CreateInstance(init.Forms(0)), Form))
            End If
            RaiseEvent ShowGateway(New ShowGatewayEventArgs())
        End Sub

        Private Shared Sub OnThreadException(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
            Console.Error.WriteLine(e.Exception.ToString())
            RaiseEvent UnhandledExceptionFound(New UnhandledExceptionFoundEventArgs(e.Exception))
        End Sub

    End Class

End Namespace

Namespace MicroFour.StrataFrame.Configuration
    ' Imported by the program; the stand-in needs nothing of it.
End Namespace
