Namespace My

    ' The program's user-scoped settings: the values that the forms write at close and read at start.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property frm_Main_Location() As Global.System.Drawing.Point
            Get
                Return CType(Me("frm_Main_Location"), Global.System.Drawing.Point)
            End Get
            Set
                Me("frm_Main_Location") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property frm_Main_SelectedFolder() As String
            Get
                Return CType(Me("frm_Main_SelectedFolder"), String)
            End Get
            Set
                Me("frm_Main_SelectedFolder") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Is_chk_HTML() As Boolean
            Get
                Return CType(Me("Is_chk_HTML"), Boolean)
            End Get
            Set
                Me("Is_chk_HTML") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Is_chk_CSS() As Boolean
            Get
                Return CType(Me("Is_chk_CSS"), Boolean)
            End Get
            Set
                Me("Is_chk_CSS") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Is_chk_PHP() As Boolean
            Get
                Return CType(Me("Is_chk_PHP"), Boolean)
            End Get
            Set
                Me("Is_chk_PHP") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Is_chk_TXT() As Boolean
            Get
                Return CType(Me("Is_chk_TXT"), Boolean)
            End Get
            Set
                Me("Is_chk_TXT") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Is_chk_CSV() As Boolean
            Get
                Return CType(Me("Is_chk_CSV"), Boolean)
            End Get
            Set
                Me("Is_chk_CSV") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property input_Extensions() As String
            Get
                Return CType(Me("input_Extensions"), String)
            End Get
            Set
                Me("input_Extensions") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        Public Property frm_FileList_Font() As Global.System.Drawing.Font
            Get
                Return CType(Me("frm_FileList_Font"), Global.System.Drawing.Font)
            End Get
            Set
                Me("frm_FileList_Font") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property frm_FileList_SplitterDistance() As Integer
            Get
                Return CType(Me("frm_FileList_SplitterDistance"), Integer)
            End Get
            Set
                Me("frm_FileList_SplitterDistance") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property frm_FileList_Location() As Global.System.Drawing.Point
            Get
                Return CType(Me("frm_FileList_Location"), Global.System.Drawing.Point)
            End Get
            Set
                Me("frm_FileList_Location") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property frm_FileList_Size() As Global.System.Drawing.Size
            Get
                Return CType(Me("frm_FileList_Size"), Global.System.Drawing.Size)
            End Get
            Set
                Me("frm_FileList_Size") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property TempFolder_Root() As String
            Get
                Return CType(Me("TempFolder_Root"), String)
            End Get
            Set
                Me("TempFolder_Root") = Value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.ConvText.My.MySettings
            Get
                Return Global.ConvText.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
