''' <summary>The trial check that frmMain_Load runs first.</summary>
Public Class TrialTests
    ''' <summary>Sets or, for Nothing, deletes FirstRun. Mono drops every open handle to a key that one closes, so each use opens it anew.</summary>
    Private Shared Sub SetFirstRun(ByVal value As Object)
        Using settings As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Uninstaller")
            If value Is Nothing Then
                settings.DeleteValue("FirstRun", False)
            Else
                settings.SetValue("FirstRun", value)
            End If
        End Using
    End Sub

    <Fact>
    Public Sub TrialOver_OnlyOnceMoreThan30DaysHavePassedSinceTheFirstStart()
        Dim firstRun As Object = Registry.GetValue("HKEY_CURRENT_USER\Software\Uninstaller", "FirstRun", Nothing)
        Try
            SetFirstRun(Nothing)
            Assert.False(IsExpired())
            Assert.Equal(Date.Today.ToString("yyyy-MM-dd"), Registry.GetValue("HKEY_CURRENT_USER\Software\Uninstaller", "FirstRun", Nothing))
            SetFirstRun(Date.Today.AddDays(-30).ToString("yyyy-MM-dd"))
            Assert.False(IsExpired())
            SetFirstRun(Date.Today.AddDays(-31).ToString("yyyy-MM-dd"))
            Assert.True(IsExpired())
        Finally
            SetFirstRun(firstRun)
        End Try
    End Sub
End Class
