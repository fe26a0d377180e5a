Option Strict On
Option Explicit On


Namespace My

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings 自動保存機能"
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
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property autoDetectCsvMain() As Boolean
            Get
                Return CType(Me("autoDetectCsvMain"),Boolean)
            End Get
            Set
                Me("autoDetectCsvMain") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property autoDetectCsvSub() As Boolean
            Get
                Return CType(Me("autoDetectCsvSub"),Boolean)
            End Get
            Set
                Me("autoDetectCsvSub") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property autoDetectHtml() As Boolean
            Get
                Return CType(Me("autoDetectHtml"),Boolean)
            End Get
            Set
                Me("autoDetectHtml") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property warnUnmatchCharset() As Boolean
            Get
                Return CType(Me("warnUnmatchCharset"),Boolean)
            End Get
            Set
                Me("warnUnmatchCharset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property regardTopLineIsColName() As Boolean
            Get
                Return CType(Me("regardTopLineIsColName"),Boolean)
            End Get
            Set
                Me("regardTopLineIsColName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("*.csv;*.tab;*.txt;")>  _
        Public Property extCsv() As String
            Get
                Return CType(Me("extCsv"),String)
            End Get
            Set
                Me("extCsv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("*.html;*.htm;*.shtml;*.php;*.asp;")>  _
        Public Property extHtml() As String
            Get
                Return CType(Me("extHtml"),String)
            End Get
            Set
                Me("extHtml") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12, 12")>  _
        Public Property LocationOfSetBindName() As Global.System.Drawing.Point
            Get
                Return CType(Me("LocationOfSetBindName"),Global.System.Drawing.Point)
            End Get
            Set
                Me("LocationOfSetBindName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("14, 29")>  _
        Public Property LocationOfMain() As Global.System.Drawing.Point
            Get
                Return CType(Me("LocationOfMain"),Global.System.Drawing.Point)
            End Get
            Set
                Me("LocationOfMain") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property outputPath() As String
            Get
                Return CType(Me("outputPath"),String)
            End Get
            Set
                Me("outputPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15, 51")>  _
        Public Property LocationOfConfigApp() As Global.System.Drawing.Point
            Get
                Return CType(Me("LocationOfConfigApp"),Global.System.Drawing.Point)
            End Get
            Set
                Me("LocationOfConfigApp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("basic")>  _
        Public Property appMode() As String
            Get
                Return CType(Me("appMode"),String)
            End Get
            Set
                Me("appMode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SupportModeChange() As Boolean
            Get
                Return CType(Me("SupportModeChange"),Boolean)
            End Get
            Set
                Me("SupportModeChange") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property selectAllWhenRead() As Boolean
            Get
                Return CType(Me("selectAllWhenRead"),Boolean)
            End Get
            Set
                Me("selectAllWhenRead") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute(".html;.htm;.shtml;.php;.asp;")>  _
        Public Property extOutput() As String
            Get
                Return CType(Me("extOutput"),String)
            End Get
            Set
                Me("extOutput") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property readWhenSelect() As Boolean
            Get
                Return CType(Me("readWhenSelect"),Boolean)
            End Get
            Set
                Me("readWhenSelect") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property numLinks() As Integer
            Get
                Return CType(Me("numLinks"),Integer)
            End Get
            Set
                Me("numLinks") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property linkColMain1() As String
            Get
                Return CType(Me("linkColMain1"),String)
            End Get
            Set
                Me("linkColMain1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property linkColSub1() As String
            Get
                Return CType(Me("linkColSub1"),String)
            End Get
            Set
                Me("linkColSub1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property linkColMain2() As String
            Get
                Return CType(Me("linkColMain2"),String)
            End Get
            Set
                Me("linkColMain2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property linkColSub2() As String
            Get
                Return CType(Me("linkColSub2"),String)
            End Get
            Set
                Me("linkColSub2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property linkColMain3() As String
            Get
                Return CType(Me("linkColMain3"),String)
            End Get
            Set
                Me("linkColMain3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property linkColSub3() As String
            Get
                Return CType(Me("linkColSub3"),String)
            End Get
            Set
                Me("linkColSub3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("lineno")>  _
        Public Property outputNameRule() As String
            Get
                Return CType(Me("outputNameRule"),String)
            End Get
            Set
                Me("outputNameRule") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property outputStartno() As Long
            Get
                Return CType(Me("outputStartno"),Long)
            End Get
            Set
                Me("outputStartno") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property outputColname() As String
            Get
                Return CType(Me("outputColname"),String)
            End Get
            Set
                Me("outputColname") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property outputPrefix() As String
            Get
                Return CType(Me("outputPrefix"),String)
            End Get
            Set
                Me("outputPrefix") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property LocationLink() As Global.System.Drawing.Point
            Get
                Return CType(Me("LocationLink"),Global.System.Drawing.Point)
            End Get
            Set
                Me("LocationLink") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property LocationOutputName() As Global.System.Drawing.Point
            Get
                Return CType(Me("LocationOutputName"),Global.System.Drawing.Point)
            End Get
            Set
                Me("LocationOutputName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ＨＴＭＬてんぷら")>  _
        Public Property appName() As String
            Get
                Return CType(Me("appName"),String)
            End Get
            Set
                Me("appName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property LocatinConfirmOverwrite() As Global.System.Drawing.Point
            Get
                Return CType(Me("LocatinConfirmOverwrite"),Global.System.Drawing.Point)
            End Get
            Set
                Me("LocatinConfirmOverwrite") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.HtmlTempla.My.MySettings
            Get
                Return Global.HtmlTempla.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
