Option Strict On
Option Explicit On


Namespace My

    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)
        Private Shared addedHandler As Boolean

        'Einstellungen beim Programmende speichern (SaveMySettingsOnExit)
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then My.Settings.Save()
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    addedHandler = True
                    AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DateiPfad() As String
            Get
                Return CType(Me("DateiPfad"), String)
            End Get
            Set(ByVal value As String)
                Me("DateiPfad") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property DateiPfadKey() As String
            Get
                Return CType(Me("DateiPfadKey"), String)
            End Get
            Set(ByVal value As String)
                Me("DateiPfadKey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Proxy() As String
            Get
                Return CType(Me("Proxy"), String)
            End Get
            Set(ByVal value As String)
                Me("Proxy") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Port() As Integer
            Get
                Return CType(Me("Port"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Port") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Passiv() As Boolean
            Get
                Return CType(Me("Passiv"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Passiv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property KdNr() As String
            Get
                Return CType(Me("KdNr"), String)
            End Get
            Set(ByVal value As String)
                Me("KdNr") = value
            End Set
        End Property
    End Class

    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.EasyUp.My.MySettings
            Get
                Return Global.EasyUp.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
