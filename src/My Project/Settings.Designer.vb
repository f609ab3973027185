Namespace My

    ''' <summary>
    ''' The settings that MDIExit saves and SetiRead reads back, kept per user between runs.
    ''' Each default is the value FrmFVM80AMain_Load gives before SetiRead.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property RsPort1() As Byte
            Get
                Return CType(Me("RsPort1"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("RsPort1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Rsport2() As Byte
            Get
                Return CType(Me("Rsport2"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("Rsport2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property MYINTERVAL() As Short
            Get
                Return CType(Me("MYINTERVAL"), Short)
            End Get
            Set(ByVal value As Short)
                Me("MYINTERVAL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property MYSOKUKAISU() As Short
            Get
                Return CType(Me("MYSOKUKAISU"), Short)
            End Get
            Set(ByVal value As Short)
                Me("MYSOKUKAISU") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ComInterval() As Byte
            Get
                Return CType(Me("ComInterval"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("ComInterval") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Temptype() As Short
            Get
                Return CType(Me("Temptype"), Short)
            End Get
            Set(ByVal value As Short)
                Me("Temptype") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property FVM70Achset() As Short
            Get
                Return CType(Me("FVM70Achset"), Short)
            End Get
            Set(ByVal value As Short)
                Me("FVM70Achset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ContType() As Byte
            Get
                Return CType(Me("ContType"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("ContType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property RSch() As Byte
            Get
                Return CType(Me("RSch"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("RSch") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public Property AveNum() As Short
            Get
                Return CType(Me("AveNum"), Short)
            End Get
            Set(ByVal value As Short)
                Me("AveNum") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property FLSOKUJO() As Byte
            Get
                Return CType(Me("FLSOKUJO"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("FLSOKUJO") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property VunitType() As Byte
            Get
                Return CType(Me("VunitType"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("VunitType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property RenPathCurent() As String
            Get
                Return CType(Me("RenPathCurent"), String)
            End Get
            Set(ByVal value As String)
                Me("RenPathCurent") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property AutoScroll1() As Byte
            Get
                Return CType(Me("AutoScroll1"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("AutoScroll1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Openset() As Byte
            Get
                Return CType(Me("Openset"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("Openset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Startset() As Byte
            Get
                Return CType(Me("Startset"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("Startset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("9600")> _
        Public Property BaudRate() As Single
            Get
                Return CType(Me("BaudRate"), Single)
            End Get
            Set(ByVal value As Single)
                Me("BaudRate") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.FVM_RSComPro2012.My.MySettings
            Get
                Return Global.FVM_RSComPro2012.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
