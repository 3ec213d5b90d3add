Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Before the main window loads: the saved key goes through VerifyKey, and the trial days
        ''' are counted from the first start, which is recorded once.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            SelfService.VerifyKey(My.Settings.key, Declarer.licenseType)
            If My.Settings.firstStart = Date.MinValue Then
                My.Settings.firstStart = Now
                My.Settings.Save()
            End If
            Declarer.used_days = DateDiff(DateInterval.Day, My.Settings.firstStart, Now)
        End Sub
    End Class
End Namespace
