Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
#If _MyType = "WindowsForms" Then
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property refresh() As Integer
            Get
                Return CType(Me("refresh"), Integer)
            End Get
            Set(value As Integer)
                Me("refresh") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property years() As Integer
            Get
                Return CType(Me("years"), Integer)
            End Get
            Set(value As Integer)
                Me("years") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property months() As Integer
            Get
                Return CType(Me("months"), Integer)
            End Get
            Set(value As Integer)
                Me("months") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property weeks() As Integer
            Get
                Return CType(Me("weeks"), Integer)
            End Get
            Set(value As Integer)
                Me("weeks") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property days() As Integer
            Get
                Return CType(Me("days"), Integer)
            End Get
            Set(value As Integer)
                Me("days") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property hours() As Integer
            Get
                Return CType(Me("hours"), Integer)
            End Get
            Set(value As Integer)
                Me("hours") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property minutes() As Integer
            Get
                Return CType(Me("minutes"), Integer)
            End Get
            Set(value As Integer)
                Me("minutes") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property font_size() As Integer
            Get
                Return CType(Me("font_size"), Integer)
            End Get
            Set(value As Integer)
                Me("font_size") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property started() As Integer
            Get
                Return CType(Me("started"), Integer)
            End Get
            Set(value As Integer)
                Me("started") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property paused() As Integer
            Get
                Return CType(Me("paused"), Integer)
            End Get
            Set(value As Integer)
                Me("paused") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property finished() As Integer
            Get
                Return CType(Me("finished"), Integer)
            End Get
            Set(value As Integer)
                Me("finished") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property window_width() As Integer
            Get
                Return CType(Me("window_width"), Integer)
            End Get
            Set(value As Integer)
                Me("window_width") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property window_height() As Integer
            Get
                Return CType(Me("window_height"), Integer)
            End Get
            Set(value As Integer)
                Me("window_height") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property window_left() As Integer
            Get
                Return CType(Me("window_left"), Integer)
            End Get
            Set(value As Integer)
                Me("window_left") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property window_top() As Integer
            Get
                Return CType(Me("window_top"), Integer)
            End Get
            Set(value As Integer)
                Me("window_top") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property order_work() As Integer
            Get
                Return CType(Me("order_work"), Integer)
            End Get
            Set(value As Integer)
                Me("order_work") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property order_status() As Integer
            Get
                Return CType(Me("order_status"), Integer)
            End Get
            Set(value As Integer)
                Me("order_status") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property order_began() As Integer
            Get
                Return CType(Me("order_began"), Integer)
            End Get
            Set(value As Integer)
                Me("order_began") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property order_finished() As Integer
            Get
                Return CType(Me("order_finished"), Integer)
            End Get
            Set(value As Integer)
                Me("order_finished") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property order_years() As Integer
            Get
                Return CType(Me("order_years"), Integer)
            End Get
            Set(value As Integer)
                Me("order_years") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property order_months() As Integer
            Get
                Return CType(Me("order_months"), Integer)
            End Get
            Set(value As Integer)
                Me("order_months") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property order_weeks() As Integer
            Get
                Return CType(Me("order_weeks"), Integer)
            End Get
            Set(value As Integer)
                Me("order_weeks") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property order_days() As Integer
            Get
                Return CType(Me("order_days"), Integer)
            End Get
            Set(value As Integer)
                Me("order_days") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property order_hours() As Integer
            Get
                Return CType(Me("order_hours"), Integer)
            End Get
            Set(value As Integer)
                Me("order_hours") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property order_minutes() As Integer
            Get
                Return CType(Me("order_minutes"), Integer)
            End Get
            Set(value As Integer)
                Me("order_minutes") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property order_seconds() As Integer
            Get
                Return CType(Me("order_seconds"), Integer)
            End Get
            Set(value As Integer)
                Me("order_seconds") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_work() As Integer
            Get
                Return CType(Me("width_work"), Integer)
            End Get
            Set(value As Integer)
                Me("width_work") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_status() As Integer
            Get
                Return CType(Me("width_status"), Integer)
            End Get
            Set(value As Integer)
                Me("width_status") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_began() As Integer
            Get
                Return CType(Me("width_began"), Integer)
            End Get
            Set(value As Integer)
                Me("width_began") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_finished() As Integer
            Get
                Return CType(Me("width_finished"), Integer)
            End Get
            Set(value As Integer)
                Me("width_finished") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_years() As Integer
            Get
                Return CType(Me("width_years"), Integer)
            End Get
            Set(value As Integer)
                Me("width_years") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_months() As Integer
            Get
                Return CType(Me("width_months"), Integer)
            End Get
            Set(value As Integer)
                Me("width_months") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_weeks() As Integer
            Get
                Return CType(Me("width_weeks"), Integer)
            End Get
            Set(value As Integer)
                Me("width_weeks") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_days() As Integer
            Get
                Return CType(Me("width_days"), Integer)
            End Get
            Set(value As Integer)
                Me("width_days") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_hours() As Integer
            Get
                Return CType(Me("width_hours"), Integer)
            End Get
            Set(value As Integer)
                Me("width_hours") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_minutes() As Integer
            Get
                Return CType(Me("width_minutes"), Integer)
            End Get
            Set(value As Integer)
                Me("width_minutes") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_seconds() As Integer
            Get
                Return CType(Me("width_seconds"), Integer)
            End Get
            Set(value As Integer)
                Me("width_seconds") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_s_item() As Integer
            Get
                Return CType(Me("width_s_item"), Integer)
            End Get
            Set(value As Integer)
                Me("width_s_item") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_s_years() As Integer
            Get
                Return CType(Me("width_s_years"), Integer)
            End Get
            Set(value As Integer)
                Me("width_s_years") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_s_months() As Integer
            Get
                Return CType(Me("width_s_months"), Integer)
            End Get
            Set(value As Integer)
                Me("width_s_months") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_s_weeks() As Integer
            Get
                Return CType(Me("width_s_weeks"), Integer)
            End Get
            Set(value As Integer)
                Me("width_s_weeks") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_s_days() As Integer
            Get
                Return CType(Me("width_s_days"), Integer)
            End Get
            Set(value As Integer)
                Me("width_s_days") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_s_hours() As Integer
            Get
                Return CType(Me("width_s_hours"), Integer)
            End Get
            Set(value As Integer)
                Me("width_s_hours") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_s_minutes() As Integer
            Get
                Return CType(Me("width_s_minutes"), Integer)
            End Get
            Set(value As Integer)
                Me("width_s_minutes") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property width_s_seconds() As Integer
            Get
                Return CType(Me("width_s_seconds"), Integer)
            End Get
            Set(value As Integer)
                Me("width_s_seconds") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property font_name() As String
            Get
                Return CType(Me("font_name"), String)
            End Get
            Set(value As String)
                Me("font_name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property key() As String
            Get
                Return CType(Me("key"), String)
            End Get
            Set(value As String)
                Me("key") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property user() As String
            Get
                Return CType(Me("user"), String)
            End Get
            Set(value As String)
                Me("user") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property upgraded() As Boolean
            Get
                Return CType(Me("upgraded"), Boolean)
            End Get
            Set(value As Boolean)
                Me("upgraded") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property install_date() As Date
            Get
                Return CType(Me("install_date"), Date)
            End Get
            Set(value As Date)
                Me("install_date") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
