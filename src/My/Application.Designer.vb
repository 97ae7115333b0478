Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Reads the settings file beside the program, opens the database that its DatabasePath
        ''' names, and opens the General Notes window, or the Statistics window when the command
        ''' line holds "statistics".
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            InitAppSettings(IO.Path.Combine(Info.DirectoryPath, "AppSettings.config"))
            Common.Server = New Server(AppSettingsSupport.DatabasePath)
            If CommandLineArgs.Contains("statistics") Then
                Me.MainForm = New FrmStatistics
            Else
                Me.MainForm = New FrmGeneralNotes
            End If
        End Sub

    End Class

End Namespace
