Namespace My

    ' The user settings that Form1 restores at load and copies back when it closes; they are saved
    ' when My.Application shuts down with SaveMySettingsOnExit set.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Synchronized(New MySettings()), MySettings)
        Private Shared addedHandler As Boolean
        Private Shared ReadOnly addedHandlerLockObject As New Object

        Private Shared Sub AutoSaveSettings(sender As Object, e As EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                SyncLock addedHandlerLockObject
                    If Not addedHandler Then
                        AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                        addedHandler = True
                    End If
                End SyncLock
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property 参照画像フォルダ() As String
            Get
                Return CType(Me("参照画像フォルダ"), String)
            End Get
            Set(value As String)
                Me("参照画像フォルダ") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property 対象画像フォルダ() As String
            Get
                Return CType(Me("対象画像フォルダ"), String)
            End Get
            Set(value As String)
                Me("対象画像フォルダ") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property 保存画像フォルダ() As String
            Get
                Return CType(Me("保存画像フォルダ"), String)
            End Get
            Set(value As String)
                Me("保存画像フォルダ") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property サブフォルダも対象() As Boolean
            Get
                Return CType(Me("サブフォルダも対象"), Boolean)
            End Get
            Set(value As Boolean)
                Me("サブフォルダも対象") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property 撮影日時() As Boolean
            Get
                Return CType(Me("撮影日時"), Boolean)
            End Get
            Set(value As Boolean)
                Me("撮影日時") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property 緯度経度() As Boolean
            Get
                Return CType(Me("緯度経度"), Boolean)
            End Get
            Set(value As Boolean)
                Me("緯度経度") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property 更新日を撮影日にする() As Boolean
            Get
                Return CType(Me("更新日を撮影日にする"), Boolean)
            End Get
            Set(value As Boolean)
                Me("更新日を撮影日にする") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.ExifAdd.My.MySettings
            Get
                Return Global.ExifAdd.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
