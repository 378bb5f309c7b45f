Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.5.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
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
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Zendelia() As Boolean
            Get
                Return CType(Me("Zendelia"),Boolean)
            End Get
            Set
                Me("Zendelia") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("ContextMenuStrip1")>  _
        Public Property RightClick() As String
            Get
                Return CType(Me("RightClick"),String)
            End Get
            Set
                Me("RightClick") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property tyFontSize() As Single
            Get
                Return CType(Me("tyFontSize"),Single)
            End Get
            Set
                Me("tyFontSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("27")>  _
        Public Property tyLinesPerPage() As Single
            Get
                Return CType(Me("tyLinesPerPage"),Single)
            End Get
            Set
                Me("tyLinesPerPage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("43")>  _
        Public Property tyLineWidth() As Single
            Get
                Return CType(Me("tyLineWidth"),Single)
            End Get
            Set
                Me("tyLineWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property tyTopMargin() As Single
            Get
                Return CType(Me("tyTopMargin"),Single)
            End Get
            Set
                Me("tyTopMargin") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property tyBottomMargin() As Single
            Get
                Return CType(Me("tyBottomMargin"),Single)
            End Get
            Set
                Me("tyBottomMargin") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property tyLeftMargin() As Single
            Get
                Return CType(Me("tyLeftMargin"),Single)
            End Get
            Set
                Me("tyLeftMargin") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property tyRightMargin() As Single
            Get
                Return CType(Me("tyRightMargin"),Single)
            End Get
            Set
                Me("tyRightMargin") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10, 10")>  _
        Public Property tyLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("tyLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("tyLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1000")>  _
        Public Property tyFormWidth() As Single
            Get
                Return CType(Me("tyFormWidth"),Single)
            End Get
            Set
                Me("tyFormWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("670")>  _
        Public Property tyFormHeight() As Single
            Get
                Return CType(Me("tyFormHeight"),Single)
            End Get
            Set
                Me("tyFormHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property tyFormWidth2() As Single
            Get
                Return CType(Me("tyFormWidth2"),Single)
            End Get
            Set
                Me("tyFormWidth2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property tyFormHeight2() As Single
            Get
                Return CType(Me("tyFormHeight2"),Single)
            End Get
            Set
                Me("tyFormHeight2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property tyPageStartAt() As Single
            Get
                Return CType(Me("tyPageStartAt"),Single)
            End Get
            Set
                Me("tyPageStartAt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property tyPageLowered() As Boolean
            Get
                Return CType(Me("tyPageLowered"),Boolean)
            End Get
            Set
                Me("tyPageLowered") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property tyHeader1() As Boolean
            Get
                Return CType(Me("tyHeader1"),Boolean)
            End Get
            Set
                Me("tyHeader1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Header1-Left")>  _
        Public Property tyHeader1Left() As String
            Get
                Return CType(Me("tyHeader1Left"),String)
            End Get
            Set
                Me("tyHeader1Left") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Header1-Right")>  _
        Public Property tyHeader1Right() As String
            Get
                Return CType(Me("tyHeader1Right"),String)
            End Get
            Set
                Me("tyHeader1Right") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property tyHeader1PageShow() As Boolean
            Get
                Return CType(Me("tyHeader1PageShow"),Boolean)
            End Get
            Set
                Me("tyHeader1PageShow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property tyHeader2() As Boolean
            Get
                Return CType(Me("tyHeader2"),Boolean)
            End Get
            Set
                Me("tyHeader2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Header2-Left")>  _
        Public Property tyHeader2Left() As String
            Get
                Return CType(Me("tyHeader2Left"),String)
            End Get
            Set
                Me("tyHeader2Left") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Header2-Right")>  _
        Public Property tyHeader2Right() As String
            Get
                Return CType(Me("tyHeader2Right"),String)
            End Get
            Set
                Me("tyHeader2Right") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property tyHeader2PageShow() As Boolean
            Get
                Return CType(Me("tyHeader2PageShow"),Boolean)
            End Get
            Set
                Me("tyHeader2PageShow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property tyFooter1() As Boolean
            Get
                Return CType(Me("tyFooter1"),Boolean)
            End Get
            Set
                Me("tyFooter1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Footer1-Left")>  _
        Public Property tyFooter1Left() As String
            Get
                Return CType(Me("tyFooter1Left"),String)
            End Get
            Set
                Me("tyFooter1Left") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Footer1-Right")>  _
        Public Property tyFooter1Right() As String
            Get
                Return CType(Me("tyFooter1Right"),String)
            End Get
            Set
                Me("tyFooter1Right") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property tyFooter1PageShow() As Boolean
            Get
                Return CType(Me("tyFooter1PageShow"),Boolean)
            End Get
            Set
                Me("tyFooter1PageShow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property tyFooter2() As Boolean
            Get
                Return CType(Me("tyFooter2"),Boolean)
            End Get
            Set
                Me("tyFooter2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Footer2-Left")>  _
        Public Property tyFooter2Left() As String
            Get
                Return CType(Me("tyFooter2Left"),String)
            End Get
            Set
                Me("tyFooter2Left") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Footer2-Right")>  _
        Public Property tyFooter2Right() As String
            Get
                Return CType(Me("tyFooter2Right"),String)
            End Get
            Set
                Me("tyFooter2Right") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property tyFooter2PageShow() As Boolean
            Get
                Return CType(Me("tyFooter2PageShow"),Boolean)
            End Get
            Set
                Me("tyFooter2PageShow") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property tyTotalLines() As Single
            Get
                Return CType(Me("tyTotalLines"),Single)
            End Get
            Set
                Me("tyTotalLines") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property tyColWidth() As Single
            Get
                Return CType(Me("tyColWidth"),Single)
            End Get
            Set
                Me("tyColWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("488")>  _
        Public Property tyColWidthPix() As Single
            Get
                Return CType(Me("tyColWidthPix"),Single)
            End Get
            Set
                Me("tyColWidthPix") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.TN_Editor.My.MySettings
            Get
                Return Global.TN_Editor.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
