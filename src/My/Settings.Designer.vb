Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        ''' <summary>
        ''' Mono's settings provider saves a setting that is still at its default, and was never
        ''' assigned, as an empty value, which then loads in place of the default; so each setting is
        ''' assigned before the save.
        ''' </summary>
        Public Overrides Sub Save()
            For Each setting As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(setting.Name) = Me(setting.Name)
            Next
            MyBase.Save()
        End Sub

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


        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString), _
         Global.System.Configuration.DefaultSettingValueAttribute("data source=money_data2.sdf")> _
        Public ReadOnly Property money_dataConnectionString() As String
            Get
                Return CType(Me("money_dataConnectionString"), String)
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("usthUFYc/Y1Mqi5GeyOJLjfk8V2obh1rfmsIP5kgZps=")> _
        Public Property connstring() As String
            Get
                Return CType(Me("connstring"), String)
            End Get
            Set
                Me("connstring") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property UpgradeSettings() As Boolean
            Get
                Return CType(Me("UpgradeSettings"), Boolean)
            End Get
            Set
                Me("UpgradeSettings") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property AutoPayments() As Boolean
            Get
                Return CType(Me("AutoPayments"), Boolean)
            End Get
            Set
                Me("AutoPayments") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property AlternatingRows() As Boolean
            Get
                Return CType(Me("AlternatingRows"), Boolean)
            End Get
            Set
                Me("AlternatingRows") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property TipOfTheDay() As Boolean
            Get
                Return CType(Me("TipOfTheDay"), Boolean)
            End Get
            Set
                Me("TipOfTheDay") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property WarnTBA() As Boolean
            Get
                Return CType(Me("WarnTBA"), Boolean)
            End Get
            Set
                Me("WarnTBA") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property RedDebits() As Boolean
            Get
                Return CType(Me("RedDebits"), Boolean)
            End Get
            Set
                Me("RedDebits") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("DDMMYYYY")> _
        Public Property DateFormat() As String
            Get
                Return CType(Me("DateFormat"), String)
            End Get
            Set
                Me("DateFormat") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property BackupPath() As String
            Get
                Return CType(Me("BackupPath"), String)
            End Get
            Set
                Me("BackupPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property LastTipNo() As Integer
            Get
                Return CType(Me("LastTipNo"), Integer)
            End Get
            Set
                Me("LastTipNo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ismax() As Boolean
            Get
                Return CType(Me("ismax"), Boolean)
            End Get
            Set
                Me("ismax") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property movecopysufix() As Boolean
            Get
                Return CType(Me("movecopysufix"), Boolean)
            End Get
            Set
                Me("movecopysufix") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property paymentsufix() As Boolean
            Get
                Return CType(Me("paymentsufix"), Boolean)
            End Get
            Set
                Me("paymentsufix") = value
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
        Friend ReadOnly Property Settings() As Global.PFM.My.MySettings
            Get
                Return Global.PFM.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
