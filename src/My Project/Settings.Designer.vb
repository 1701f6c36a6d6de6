Namespace My

    ''' <summary>
    ''' The program's settings, read from VelnoTro.exe.config (App.config in the source). Folders
    ''' and the database file are relative to the program's folder.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Data Source=|DataDirectory|/VelnoTro.db")> _
        Public ReadOnly Property ConnectionString() As String
            Get
                Return CType(Me("ConnectionString"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("ADMIN")> _
        Public ReadOnly Property UserCode() As String
            Get
                Return CType(Me("UserCode"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("ผู้ดูแลระบบ")> _
        Public ReadOnly Property UserName() As String
            Get
                Return CType(Me("UserName"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("บริษัท ตัวอย่าง จำกัด")> _
        Public ReadOnly Property CompanyName() As String
            Get
                Return CType(Me("CompanyName"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Reports")> _
        Public ReadOnly Property ReportPath() As String
            Get
                Return CType(Me("ReportPath"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Design")> _
        Public ReadOnly Property DesignPath() As String
            Get
                Return CType(Me("DesignPath"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Y")> _
        Public ReadOnly Property RunDoc() As String
            Get
                Return CType(Me("RunDoc"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Y")> _
        Public ReadOnly Property ClearText() As String
            Get
                Return CType(Me("ClearText"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Y")> _
        Public ReadOnly Property Seekauto() As String
            Get
                Return CType(Me("Seekauto"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.VelnoTro.My.MySettings
            Get
                Return Global.VelnoTro.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
