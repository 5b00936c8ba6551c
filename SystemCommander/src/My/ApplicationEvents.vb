Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Runs before the main form is made, so from then on an error nothing catches is logged
        ''' and reported: on any thread through the AppDomain, in a window's code through
        ''' Application.ThreadException.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf MYExceptionHandler
            AddHandler System.Windows.Forms.Application.ThreadException, AddressOf MYThreadHandler
        End Sub

    End Class

End Namespace
