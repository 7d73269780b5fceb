Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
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
         Global.System.Configuration.DefaultSettingValueAttribute("2014-12-02")>  _
        Public Property PackageReportFromDate() As Date
            Get
                Return CType(Me("PackageReportFromDate"),Date)
            End Get
            Set
                Me("PackageReportFromDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2014-12-02")>  _
        Public Property PackageReportToDate() As Date
            Get
                Return CType(Me("PackageReportToDate"),Date)
            End Get
            Set
                Me("PackageReportToDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PackageReportFromDate_Checked() As Boolean
            Get
                Return CType(Me("PackageReportFromDate_Checked"),Boolean)
            End Get
            Set
                Me("PackageReportFromDate_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PackageReportToDate_Checked() As Boolean
            Get
                Return CType(Me("PackageReportToDate_Checked"),Boolean)
            End Get
            Set
                Me("PackageReportToDate_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property PackageReport_RemeberDates() As Boolean
            Get
                Return CType(Me("PackageReport_RemeberDates"),Boolean)
            End Get
            Set
                Me("PackageReport_RemeberDates") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("(none)")>  _
        Public Property Job_ReceiptPrinter_Name() As String
            Get
                Return CType(Me("Job_ReceiptPrinter_Name"),String)
            End Get
            Set
                Me("Job_ReceiptPrinter_Name") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property JobPrintNotice_ReceiptPrinter_Copies() As Integer
            Get
                Return CType(Me("JobPrintNotice_ReceiptPrinter_Copies"),Integer)
            End Get
            Set
                Me("JobPrintNotice_ReceiptPrinter_Copies") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("(none)")>  _
        Public Property Job_LabelPrinter_Name() As String
            Get
                Return CType(Me("Job_LabelPrinter_Name"),String)
            End Get
            Set
                Me("Job_LabelPrinter_Name") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property JobPrintNotice_LabelPrinter_Copies() As Integer
            Get
                Return CType(Me("JobPrintNotice_LabelPrinter_Copies"),Integer)
            End Get
            Set
                Me("JobPrintNotice_LabelPrinter_Copies") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("(none)")>  _
        Public Property Job_LaserPrinter_Name() As String
            Get
                Return CType(Me("Job_LaserPrinter_Name"),String)
            End Get
            Set
                Me("Job_LaserPrinter_Name") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property JobSignatureSheet_LaserPrinter_Copies() As Integer
            Get
                Return CType(Me("JobSignatureSheet_LaserPrinter_Copies"),Integer)
            End Get
            Set
                Me("JobSignatureSheet_LaserPrinter_Copies") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PrintNotice_Checked() As Boolean
            Get
                Return CType(Me("PrintNotice_Checked"),Boolean)
            End Get
            Set
                Me("PrintNotice_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PackageLabel_Checked() As Boolean
            Get
                Return CType(Me("PackageLabel_Checked"),Boolean)
            End Get
            Set
                Me("PackageLabel_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SignatureSheet_Checked() As Boolean
            Get
                Return CType(Me("SignatureSheet_Checked"),Boolean)
            End Get
            Set
                Me("SignatureSheet_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Email_Checked() As Boolean
            Get
                Return CType(Me("Email_Checked"),Boolean)
            End Get
            Set
                Me("Email_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property JobPackageLabel_LabelPrinter_Copies() As Integer
            Get
                Return CType(Me("JobPackageLabel_LabelPrinter_Copies"),Integer)
            End Get
            Set
                Me("JobPackageLabel_LabelPrinter_Copies") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SMS_Checked() As Boolean
            Get
                Return CType(Me("SMS_Checked"),Boolean)
            End Get
            Set
                Me("SMS_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SMS_Checked_MbHolder() As Boolean
            Get
                Return CType(Me("SMS_Checked_MbHolder"),Boolean)
            End Get
            Set
                Me("SMS_Checked_MbHolder") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Email_Checked_MbHolder() As Boolean
            Get
                Return CType(Me("Email_Checked_MbHolder"),Boolean)
            End Get
            Set
                Me("Email_Checked_MbHolder") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UpgradeRequired() As Boolean
            Get
                Return CType(Me("UpgradeRequired"),Boolean)
            End Get
            Set
                Me("UpgradeRequired") = value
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
        Friend ReadOnly Property Settings() As Global.MailBox.My.MySettings
            Get
                Return Global.MailBox.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
