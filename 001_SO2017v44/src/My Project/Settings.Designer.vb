' The addresses of the servers that the programs reach. They point at this machine, where stubs/SO2017Stubs
' answers for the series database, the banners, the movie database and the feeds; an exe.config may point
' them elsewhere. This one file serves all three programs.
Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>The series database's API address.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8417/tvdb")>
        Public ReadOnly Property seriesDbUrl() As String
            Get
                Return CType(Me("seriesDbUrl"), String)
            End Get
        End Property

        ''' <summary>The address put before the series database's image file names.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8417/banners/")>
        Public ReadOnly Property bannersUrl() As String
            Get
                Return CType(Me("bannersUrl"), String)
            End Get
        End Property

        ''' <summary>The movie database's API address.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8417/tmdb/3")>
        Public ReadOnly Property movieDbUrl() As String
            Get
                Return CType(Me("movieDbUrl"), String)
            End Get
        End Property

        ''' <summary>The address put before the movie database's image file names.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8417/tmdbimages/")>
        Public ReadOnly Property movieDbImagesUrl() As String
            Get
                Return CType(Me("movieDbImagesUrl"), String)
            End Get
        End Property

        ''' <summary>The program news feed.</summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8417/feeds/sonews")>
        Public ReadOnly Property soNewsFeedUrl() As String
            Get
                Return CType(Me("soNewsFeedUrl"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property
    End Module
End Namespace
