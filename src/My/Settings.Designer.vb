Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "14.0.0.0"),  _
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
         Global.System.Configuration.DefaultSettingValueAttribute("Syoki_Settei_Dayo"),  _
         Global.System.Configuration.SettingsDescriptionAttribute("amazonアソシエイトID")>  _
        Public Property amazonID() As String
            Get
                Return CType(Me("amazonID"),String)
            End Get
            Set
                Me("amazonID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50, 50")>  _
        Public Property FormLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("FormLocation"),Global.System.Drawing.Point)
            End Get
            Set
                Me("FormLocation") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property templatePath() As String
            Get
                Return CType(Me("templatePath"),String)
            End Get
            Set
                Me("templatePath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("60, 60")>  _
        Public Property Form2Location() As Global.System.Drawing.Point
            Get
                Return CType(Me("Form2Location"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Form2Location") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("#990000")>  _
        Public Property disColor() As String
            Get
                Return CType(Me("disColor"),String)
            End Get
            Set
                Me("disColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("noimage_m.gif")>  _
        Public Property noImage_URL() As String
            Get
                Return CType(Me("noImage_URL"),String)
            End Get
            Set
                Me("noImage_URL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30, 30")>  _
        Public Property Form5Location() As Global.System.Drawing.Point
            Get
                Return CType(Me("Form5Location"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Form5Location") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("am")>  _
        Public Property SearchBrowser() As String
            Get
                Return CType(Me("SearchBrowser"),String)
            End Get
            Set
                Me("SearchBrowser") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property URLType() As Byte
            Get
                Return CType(Me("URLType"),Byte)
            End Get
            Set
                Me("URLType") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property loadSize() As Byte
            Get
                Return CType(Me("loadSize"),Byte)
            End Get
            Set
                Me("loadSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property imageSize() As Byte
            Get
                Return CType(Me("imageSize"),Byte)
            End Get
            Set
                Me("imageSize") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property stock() As Byte
            Get
                Return CType(Me("stock"),Byte)
            End Get
            Set
                Me("stock") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("C:\Program Files\Internet Explorer\IEXPLORE.EXE")>  _
        Public Property SearchBrowserPath() As String
            Get
                Return CType(Me("SearchBrowserPath"),String)
            End Get
            Set
                Me("SearchBrowserPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("default")>  _
        Public Property Browser() As String
            Get
                Return CType(Me("Browser"),String)
            End Get
            Set
                Me("Browser") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("C:\Program Files\Internet Explorer\IEXPLORE.EXE")>  _
        Public Property BrowserPath() As String
            Get
                Return CType(Me("BrowserPath"),String)
            End Get
            Set
                Me("BrowserPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property noImage_width() As Short
            Get
                Return CType(Me("noImage_width"),Short)
            End Get
            Set
                Me("noImage_width") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("160")>  _
        Public Property noImage_height() As Short
            Get
                Return CType(Me("noImage_height"),Short)
            End Get
            Set
                Me("noImage_height") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property YenPercent() As Byte
            Get
                Return CType(Me("YenPercent"),Byte)
            End Get
            Set
                Me("YenPercent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DropCheck() As Boolean
            Get
                Return CType(Me("DropCheck"),Boolean)
            End Get
            Set
                Me("DropCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Format() As Boolean
            Get
                Return CType(Me("Format"),Boolean)
            End Get
            Set
                Me("Format") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property check1() As Boolean
            Get
                Return CType(Me("check1"),Boolean)
            End Get
            Set
                Me("check1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property check2() As Boolean
            Get
                Return CType(Me("check2"),Boolean)
            End Get
            Set
                Me("check2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property check3() As Boolean
            Get
                Return CType(Me("check3"),Boolean)
            End Get
            Set
                Me("check3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property copyDialogue() As Boolean
            Get
                Return CType(Me("copyDialogue"),Boolean)
            End Get
            Set
                Me("copyDialogue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property afterCopy() As Boolean
            Get
                Return CType(Me("afterCopy"),Boolean)
            End Get
            Set
                Me("afterCopy") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property disS() As Boolean
            Get
                Return CType(Me("disS"),Boolean)
            End Get
            Set
                Me("disS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property disFC() As Boolean
            Get
                Return CType(Me("disFC"),Boolean)
            End Get
            Set
                Me("disFC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property creditBRCheck() As Boolean
            Get
                Return CType(Me("creditBRCheck"),Boolean)
            End Get
            Set
                Me("creditBRCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property noImage() As Boolean
            Get
                Return CType(Me("noImage"),Boolean)
            End Get
            Set
                Me("noImage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property miniCheck() As Boolean
            Get
                Return CType(Me("miniCheck"),Boolean)
            End Get
            Set
                Me("miniCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property afterTag() As Boolean
            Get
                Return CType(Me("afterTag"),Boolean)
            End Get
            Set
                Me("afterTag") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("532, 439")>  _
        Public Property sizeForm4() As Global.System.Drawing.Size
            Get
                Return CType(Me("sizeForm4"),Global.System.Drawing.Size)
            End Get
            Set
                Me("sizeForm4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("650, 410")>  _
        Public Property sizeForm5() As Global.System.Drawing.Size
            Get
                Return CType(Me("sizeForm5"),Global.System.Drawing.Size)
            End Get
            Set
                Me("sizeForm5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("585, 555")>  _
        Public Property sizeForm1() As Global.System.Drawing.Size
            Get
                Return CType(Me("sizeForm1"),Global.System.Drawing.Size)
            End Get
            Set
                Me("sizeForm1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100, 50")>  _
        Public Property Form4Location() As Global.System.Drawing.Point
            Get
                Return CType(Me("Form4Location"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Form4Location") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property alwaysDrop() As Boolean
            Get
                Return CType(Me("alwaysDrop"),Boolean)
            End Get
            Set
                Me("alwaysDrop") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("o")>  _
        Public Property SearchPage() As String
            Get
                Return CType(Me("SearchPage"),String)
            End Get
            Set
                Me("SearchPage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("[default]")>  _
        Public Property awsAccesskey() As String
            Get
                Return CType(Me("awsAccesskey"),String)
            End Get
            Set
                Me("awsAccesskey") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("[default]")>  _
        Public Property awsSecretkey() As String
            Get
                Return CType(Me("awsSecretkey"),String)
            End Get
            Set
                Me("awsSecretkey") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property imageConfig() As Boolean
            Get
                Return CType(Me("imageConfig"),Boolean)
            End Get
            Set
                Me("imageConfig") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("_SL200_.jpg")>  _
        Public Property imageEnd() As String
            Get
                Return CType(Me("imageEnd"),String)
            End Get
            Set
                Me("imageEnd") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module MySettingsAccessor
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Amazer.My.MySettings
            Get
                Return Global.Amazer.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
