Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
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
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.google.com/search?q=<KEYWORD>&num=<PAGESIZE>&hl=<LANGUAGE>&lr=&as_qdr=all&st"& _ 
            "art=<STARTPOS>&sa=N")>  _
        Public Property GoogleQuery() As String
            Get
                Return CType(Me("GoogleQuery"),String)
            End Get
            Set
                Me("GoogleQuery") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://search.live.com/results.aspx?q=<KEYWORD>&mkt=<LANGUAGE>&count=<PAGESIZE>&first="& _ 
            "<STARTPOS>&FORM=LVCP")>  _
        Public Property MSNQuery() As String
            Get
                Return CType(Me("MSNQuery"),String)
            End Get
            Set
                Me("MSNQuery") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://search.yahoo.com/search?p=<KEYWORD>&adult_done=http%3A%2F%2Fsearch.yahoo.com%2Fs"& _ 
            "earch&adult_cancel=http%3A%2F%2Fsearch.yahoo.com%2Fweb%2Fadvanced&_adv_prop=web&ei="& _ 
            "UTF-8&vst=0&vf=all&vm=i&fl=1&vl=<LANGUAGE>&n=<PAGESIZE>&pstart=1&fr=yfp-t-501&b=<S"& _ 
            "TARTPOS>")>  _
        Public Property YahooQuery() As String
            Get
                Return CType(Me("YahooQuery"),String)
            End Get
            Set
                Me("YahooQuery") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property AppSkin() As String
            Get
                Return CType(Me("AppSkin"),String)
            End Get
            Set
                Me("AppSkin") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LastKeys() As String
            Get
                Return CType(Me("LastKeys"),String)
            End Get
            Set
                Me("LastKeys") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LastSites() As String
            Get
                Return CType(Me("LastSites"),String)
            End Get
            Set
                Me("LastSites") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ResultsLimit() As Integer
            Get
                Return CType(Me("ResultsLimit"),Integer)
            End Get
            Set
                Me("ResultsLimit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property GoogleSelected() As Boolean
            Get
                Return CType(Me("GoogleSelected"),Boolean)
            End Get
            Set
                Me("GoogleSelected") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MSNSelected() As Boolean
            Get
                Return CType(Me("MSNSelected"),Boolean)
            End Get
            Set
                Me("MSNSelected") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property YahooSelected() As Boolean
            Get
                Return CType(Me("YahooSelected"),Boolean)
            End Get
            Set
                Me("YahooSelected") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PRCheck() As Boolean
            Get
                Return CType(Me("PRCheck"),Boolean)
            End Get
            Set
                Me("PRCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ExcludeDuplicates() As Boolean
            Get
                Return CType(Me("ExcludeDuplicates"),Boolean)
            End Get
            Set
                Me("ExcludeDuplicates") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property SelectedLanguage() As Integer
            Get
                Return CType(Me("SelectedLanguage"),Integer)
            End Get
            Set
                Me("SelectedLanguage") = value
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
        Friend ReadOnly Property Settings() As Global.DevExpress.XtraBars.Demos.LanroVia.My.MySettings
            Get
                Return Global.DevExpress.XtraBars.Demos.LanroVia.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
