Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Runs before the main window is created: the forms assume Thai culture (dates in the
        ''' Buddhist calendar, as in Frm_repchq's CDate("1/1/2551")), then the settings are read and
        ''' the database is opened.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Global.System.Threading.Thread.CurrentThread.CurrentCulture = New Global.System.Globalization.CultureInfo("th-TH")
            ReadSettings()
            OpenDatabase()
        End Sub
    End Class
End Namespace
