Namespace My

    ''' <summary>
    ''' The application framework's start: the splash screen is the first form, and the program runs
    ''' until its last form has closed (the splash closes itself once the login has opened the overview).
    ''' </summary>
    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.StackerPro.splashScreen
        End Sub

        ''' <summary>
        ''' Unhandled errors of the UI thread and of every other thread go to mdlErrorHandling.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            AddHandler System.Windows.Forms.Application.ThreadException, AddressOf mdlErrorHandling.Application_ThreadException
            AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf mdlErrorHandling.AppDomain_UnhandledException
        End Sub
    End Class
End Namespace
