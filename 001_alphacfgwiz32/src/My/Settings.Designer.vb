Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"), _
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

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property s() As String
            Get
                Return CType(Me("s"), String)
            End Get
            Set(ByVal value As String)
                Me("s") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1 00 00 00 00 0 00 00 00 0 1 1 0 00 00 1 00 00 1 00 1 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 0101 ")> _
        Public Property s_orig() As String
            Get
                Return CType(Me("s_orig"), String)
            End Get
            Set(ByVal value As String)
                Me("s_orig") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property trackb() As Integer
            Get
                Return CType(Me("trackb"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("trackb") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property lang() As Integer
            Get
                Return CType(Me("lang"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("lang") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property finished() As Boolean
            Get
                Return CType(Me("finished"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("finished") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property rb_agree() As Boolean
            Get
                Return CType(Me("rb_agree"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("rb_agree") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch1() As Boolean
            Get
                Return CType(Me("ch1"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch2() As Boolean
            Get
                Return CType(Me("ch2"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch3() As Boolean
            Get
                Return CType(Me("ch3"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch4() As Boolean
            Get
                Return CType(Me("ch4"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch5() As Boolean
            Get
                Return CType(Me("ch5"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch6() As Boolean
            Get
                Return CType(Me("ch6"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch7() As Boolean
            Get
                Return CType(Me("ch7"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch8() As Boolean
            Get
                Return CType(Me("ch8"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch9() As Boolean
            Get
                Return CType(Me("ch9"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch10() As Boolean
            Get
                Return CType(Me("ch10"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch11() As Boolean
            Get
                Return CType(Me("ch11"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch12() As Boolean
            Get
                Return CType(Me("ch12"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch12") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch13() As Boolean
            Get
                Return CType(Me("ch13"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch13") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch14() As Boolean
            Get
                Return CType(Me("ch14"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch14") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch15() As Boolean
            Get
                Return CType(Me("ch15"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch15") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch16() As Boolean
            Get
                Return CType(Me("ch16"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch16") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch17() As Boolean
            Get
                Return CType(Me("ch17"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch17") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch18() As Boolean
            Get
                Return CType(Me("ch18"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch18") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch19() As Boolean
            Get
                Return CType(Me("ch19"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch19") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch20() As Boolean
            Get
                Return CType(Me("ch20"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch20") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch21() As Boolean
            Get
                Return CType(Me("ch21"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch21") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch_n_min_one() As Boolean
            Get
                Return CType(Me("ch_n_min_one"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch_n_min_one") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch_alpha_rect1() As Boolean
            Get
                Return CType(Me("ch_alpha_rect1"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch_alpha_rect1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ch_alpha_rect2() As Boolean
            Get
                Return CType(Me("ch_alpha_rect2"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ch_alpha_rect2") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.alphacfgwiz32.My.MySettings
            Get
                Return Global.alphacfgwiz32.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
