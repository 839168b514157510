Namespace My
    ''' <summary>
    ''' The start: reads App.config, sets the globals, opens goFC, then shows fmAP302.
    ''' </summary>
    Partial Friend Class MyApplication
        ''' <summary>
        ''' The application framework raises Startup before it calls this, so the globals and goFC
        ''' are already set when fmAP302 is built.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = New fmAP302
        End Sub

        Friend Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            On Error GoTo ErrHand
            Dim lsDir As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location)
            gUserID = Environment.UserName
            gOPDate = Format(Today, gCalendar)
            ' The log and error paths are set before the connection opens, so ErrorProc can still
            ' record a failed open in AP302.err.
            gLOGFile = IO.Path.Combine(lsDir, "AP302.log")
            gERRFile = IO.Path.Combine(lsDir, "AP302.err")
            ' A missing or unknown DBType name makes Enum.Parse raise, and so does a failed open;
            ' goFC then stays Nothing and startup carries on.
            goFC = New FitsConnection([Enum].Parse(GetType(DBType), Configuration.ConfigurationManager.AppSettings("DBType")), _
                                      Configuration.ConfigurationManager.AppSettings("ConnectionString"))

ExitSub:
            On Error Resume Next
            Exit Sub
ErrHand:
            ErrorProc("MyApplication_Startup") : Resume ExitSub
            Resume Next
        End Sub
    End Class
End Namespace
