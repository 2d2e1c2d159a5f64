Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "8.0.0.0"),  _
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
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HauptfensterStartPos() As Byte
            Get
                Return CType(Me("HauptfensterStartPos"),Byte)
            End Get
            Set
                Me("HauptfensterStartPos") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property HauptfensterPosMax() As Boolean
            Get
                Return CType(Me("HauptfensterPosMax"),Boolean)
            End Get
            Set
                Me("HauptfensterPosMax") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HauptfensterPosX() As Integer
            Get
                Return CType(Me("HauptfensterPosX"),Integer)
            End Get
            Set
                Me("HauptfensterPosX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HauptfensterPosY() As Integer
            Get
                Return CType(Me("HauptfensterPosY"),Integer)
            End Get
            Set
                Me("HauptfensterPosY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1028")>  _
        Public Property HauptfensterW() As Integer
            Get
                Return CType(Me("HauptfensterW"),Integer)
            End Get
            Set
                Me("HauptfensterW") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("744")>  _
        Public Property HauptfensterH() As Integer
            Get
                Return CType(Me("HauptfensterH"),Integer)
            End Get
            Set
                Me("HauptfensterH") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property MenueOLR() As Integer
            Get
                Return CType(Me("MenueOLR"),Integer)
            End Get
            Set
                Me("MenueOLR") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NoSplaschScreen() As Boolean
            Get
                Return CType(Me("NoSplaschScreen"),Boolean)
            End Get
            Set
                Me("NoSplaschScreen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property LastOpenedTest() As Boolean
            Get
                Return CType(Me("LastOpenedTest"),Boolean)
            End Get
            Set
                Me("LastOpenedTest") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VVnachStart() As Boolean
            Get
                Return CType(Me("VVnachStart"),Boolean)
            End Get
            Set
                Me("VVnachStart") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property EinAusZASTAbzug() As Boolean
            Get
                Return CType(Me("EinAusZASTAbzug"),Boolean)
            End Get
            Set
                Me("EinAusZASTAbzug") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property EinAusMonatlich() As Boolean
            Get
                Return CType(Me("EinAusMonatlich"),Boolean)
            End Get
            Set
                Me("EinAusMonatlich") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property LeisteEinstellungenSichtbar() As Boolean
            Get
                Return CType(Me("LeisteEinstellungenSichtbar"),Boolean)
            End Get
            Set
                Me("LeisteEinstellungenSichtbar") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property KuchenBalkenDia() As Boolean
            Get
                Return CType(Me("KuchenBalkenDia"),Boolean)
            End Get
            Set
                Me("KuchenBalkenDia") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property WP_Ertraege() As Boolean
            Get
                Return CType(Me("WP_Ertraege"),Boolean)
            End Get
            Set
                Me("WP_Ertraege") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property WP_Kaufspesen() As Boolean
            Get
                Return CType(Me("WP_Kaufspesen"),Boolean)
            End Get
            Set
                Me("WP_Kaufspesen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property WP_voraussVerkaufSpesen() As Boolean
            Get
                Return CType(Me("WP_voraussVerkaufSpesen"),Boolean)
            End Get
            Set
                Me("WP_voraussVerkaufSpesen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property WP_maxSteuerabzug() As Boolean
            Get
                Return CType(Me("WP_maxSteuerabzug"),Boolean)
            End Get
            Set
                Me("WP_maxSteuerabzug") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property WPimDepot() As Boolean
            Get
                Return CType(Me("WPimDepot"),Boolean)
            End Get
            Set
                Me("WPimDepot") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VersgPics() As Boolean
            Get
                Return CType(Me("VersgPics"),Boolean)
            End Get
            Set
                Me("VersgPics") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property ZipVersion() As Byte
            Get
                Return CType(Me("ZipVersion"),Byte)
            End Get
            Set
                Me("ZipVersion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DepotWinPosSave() As String
            Get
                Return CType(Me("DepotWinPosSave"),String)
            End Get
            Set
                Me("DepotWinPosSave") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Testversion() As String
            Get
                Return CType(Me("Testversion"),String)
            End Get
            Set
                Me("Testversion") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("01/01/2000 00:00:00")>  _
        Public Property Infosgelesen() As Date
            Get
                Return CType(Me("Infosgelesen"),Date)
            End Get
            Set
                Me("Infosgelesen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MyChartEAMain3D() As Boolean
            Get
                Return CType(Me("MyChartEAMain3D"),Boolean)
            End Get
            Set
                Me("MyChartEAMain3D") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.dl.example/update.ini")>  _
        Public Property UpdateURL() As String
            Get
                Return CType(Me("UpdateURL"),String)
            End Get
            Set
                Me("UpdateURL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.ecb.europa.eu/stats/eurofxref/eurofxref-daily.xml")>  _
        Public Property URL_Devisenkurse() As String
            Get
                Return CType(Me("URL_Devisenkurse"),String)
            End Get
            Set
                Me("URL_Devisenkurse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.ecb.europa.eu/stats/eurofxref/eurofxref-hist-90d.xml")>  _
        Public Property URL_Devisenkurse90Tage() As String
            Get
                Return CType(Me("URL_Devisenkurse90Tage"),String)
            End Get
            Set
                Me("URL_Devisenkurse90Tage") = value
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
        Friend ReadOnly Property Settings() As Global.vermoegensbilanz.My.MySettings
            Get
                Return Global.vermoegensbilanz.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
