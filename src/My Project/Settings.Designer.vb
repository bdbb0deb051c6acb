Namespace My
    ''' <summary>The project's settings: the connection string of the database that ScrapReport reads.</summary>
    Partial Friend NotInheritable Class MySettings
        Inherits System.Configuration.ApplicationSettingsBase

        Public Shared ReadOnly Property [Default] As MySettings =
            CType(System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        ''' <summary>A host overrides it in its config file's connectionStrings, under this setting's full name.</summary>
        <System.Configuration.ApplicationScopedSetting(),
         System.Configuration.SpecialSetting(System.Configuration.SpecialSetting.ConnectionString),
         System.Configuration.DefaultSettingValue("Data Source=ScrapDataSet.db")>
        Public ReadOnly Property ScrapConnectionString As String
            Get
                Return CType(Me("ScrapConnectionString"), String)
            End Get
        End Property
    End Class
End Namespace
