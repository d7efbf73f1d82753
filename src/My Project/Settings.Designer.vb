Namespace My

    ' Настройки пользователя: сведения о должностном лице, которые страница 4 подставляет в
    ' следующий отчет. Сохраняются при выходе из программы.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Private Shared addedHandler As Boolean
        Private Shared addedHandlerLockObject As New Object

        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property OfficialName() As String
            Get
                Return CType(Me("OfficialName"), String)
            End Get
            Set(value As String)
                Me("OfficialName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property JobTitleFull() As String
            Get
                Return CType(Me("JobTitleFull"), String)
            End Get
            Set(value As String)
                Me("JobTitleFull") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Email() As String
            Get
                Return CType(Me("Email"), String)
            End Get
            Set(value As String)
                Me("Email") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property RegionCode() As Integer
            Get
                Return CType(Me("RegionCode"), Integer)
            End Get
            Set(value As Integer)
                Me("RegionCode") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.XMLforOMS.My.MySettings
            Get
                Return Global.XMLforOMS.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
