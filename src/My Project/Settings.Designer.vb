Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' User settings kept between runs: window bounds, the last folders and the default text stamp
    ''' format. Written from Settings.settings.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property windowstate() As Integer
            Get
                Return CType(Me("windowstate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("windowstate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property left() As Integer
            Get
                Return CType(Me("left"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("left") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property top() As Integer
            Get
                Return CType(Me("top"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("top") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1024")>
        Public Property width() As Integer
            Get
                Return CType(Me("width"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("width") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("750")>
        Public Property height() As Integer
            Get
                Return CType(Me("height"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("height") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FolderPath_Data() As String
            Get
                Return CType(Me("FolderPath_Data"), String)
            End Get
            Set(ByVal value As String)
                Me("FolderPath_Data") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FolderPath_Pic() As String
            Get
                Return CType(Me("FolderPath_Pic"), String)
            End Get
            Set(ByVal value As String)
                Me("FolderPath_Pic") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FolderPath_Export() As String
            Get
                Return CType(Me("FolderPath_Export"), String)
            End Get
            Set(ByVal value As String)
                Me("FolderPath_Export") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property DefFormat_Stamp_Align() As Integer
            Get
                Return CType(Me("DefFormat_Stamp_Align"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DefFormat_Stamp_Align") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property DefFormat_Stamp_VAlign() As Integer
            Get
                Return CType(Me("DefFormat_Stamp_VAlign"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DefFormat_Stamp_VAlign") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property DefFormat_Stamp_Font_Name() As String
            Get
                Return CType(Me("DefFormat_Stamp_Font_Name"), String)
            End Get
            Set(ByVal value As String)
                Me("DefFormat_Stamp_Font_Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("72")>
        Public Property DefFormat_Stamp_Font_Size() As Single
            Get
                Return CType(Me("DefFormat_Stamp_Font_Size"), Single)
            End Get
            Set(ByVal value As Single)
                Me("DefFormat_Stamp_Font_Size") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DefFormat_Stamp_Font_V() As Boolean
            Get
                Return CType(Me("DefFormat_Stamp_Font_V"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DefFormat_Stamp_Font_V") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property DefFormat_Stamp_Brush_Checked() As Boolean
            Get
                Return CType(Me("DefFormat_Stamp_Brush_Checked"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DefFormat_Stamp_Brush_Checked") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("-16777216")>
        Public Property DefFormat_Stamp_Brush_Color() As Integer
            Get
                Return CType(Me("DefFormat_Stamp_Brush_Color"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DefFormat_Stamp_Brush_Color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("255")>
        Public Property DefFormat_Stamp_Brush_Alpha() As Integer
            Get
                Return CType(Me("DefFormat_Stamp_Brush_Alpha"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DefFormat_Stamp_Brush_Alpha") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DefFormat_Stamp_Pen_Checked() As Boolean
            Get
                Return CType(Me("DefFormat_Stamp_Pen_Checked"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DefFormat_Stamp_Pen_Checked") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("-16777216")>
        Public Property DefFormat_Stamp_Pen_Color() As Integer
            Get
                Return CType(Me("DefFormat_Stamp_Pen_Color"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DefFormat_Stamp_Pen_Color") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("255")>
        Public Property DefFormat_Stamp_Pen_Alpha() As Integer
            Get
                Return CType(Me("DefFormat_Stamp_Pen_Alpha"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DefFormat_Stamp_Pen_Alpha") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property DefFormat_Stamp_Pen_Weight() As Single
            Get
                Return CType(Me("DefFormat_Stamp_Pen_Weight"), Single)
            End Get
            Set(ByVal value As Single)
                Me("DefFormat_Stamp_Pen_Weight") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.selroTia.My.MySettings
            Get
                Return Global.selroTia.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
