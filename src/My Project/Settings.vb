Namespace My

    ''' <summary>
    ''' The user settings: Common.ReadInitValue loads them into InitValue and the IP box at start,
    ''' and Common.SaveConfig writes them back and saves. User-scoped, so Save keeps them per user.
    ''' The defaults start the program on a model the tree knows, in Simplified Chinese, on TCP/IP to
    ''' this machine, with the update reminder off.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Mono saves a setting that still holds its default as an empty value, so each setting is
        ''' set to its own value before a save.
        ''' </summary>
        Private Sub MySettings_SettingsSaving(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each Setting As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(Setting.Name) = Me(Setting.Name)
            Next
        End Sub

        ''' <summary>InitValue(0): the model name, one that Common.SetCurrentControl creates.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("HGM8110V/L/CAN")>
        Public Property ModName() As String
            Get
                Return CType(Me("ModName"), String)
            End Get
            Set(ByVal value As String)
                Me("ModName") = value
            End Set
        End Property

        ''' <summary>InitValue(1): 0 Simplified Chinese, 1 English, 2 Traditional Chinese.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Languange() As String
            Get
                Return CType(Me("Languange"), String)
            End Get
            Set(ByVal value As String)
                Me("Languange") = value
            End Set
        End Property

        ''' <summary>InitValue(2): "USB", "TCP/IP" or a serial port name, as OpenCom reads it.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("TCP/IP")>
        Public Property COM() As String
            Get
                Return CType(Me("COM"), String)
            End Get
            Set(ByVal value As String)
                Me("COM") = value
            End Set
        End Property

        ''' <summary>InitValue(3), OperatePW(0, 0). No password is given by the code.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Technician1() As String
            Get
                Return CType(Me("Technician1"), String)
            End Get
            Set(ByVal value As String)
                Me("Technician1") = value
            End Set
        End Property

        ''' <summary>InitValue(4), OperatePW(0, 1).</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Technician2() As String
            Get
                Return CType(Me("Technician2"), String)
            End Get
            Set(ByVal value As String)
                Me("Technician2") = value
            End Set
        End Property

        ''' <summary>InitValue(5), OperatePW(1, 0).</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Engineer() As String
            Get
                Return CType(Me("Engineer"), String)
            End Get
            Set(ByVal value As String)
                Me("Engineer") = value
            End Set
        End Property

        ''' <summary>InitValue(6): "1" checks for updates at start, "0" does not (Frm_UpDate).</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Update() As String
            Get
                Return CType(Me("Update"), String)
            End Get
            Set(ByVal value As String)
                Me("Update") = value
            End Set
        End Property

        ''' <summary>The address in FrmMain.IpAddr1, where OpenCom connects on port 502.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")>
        Public Property IpAddress() As String
            Get
                Return CType(Me("IpAddress"), String)
            End Get
            Set(ByVal value As String)
                Me("IpAddress") = value
            End Set
        End Property

        ''' <summary>The address Frm_UpDate pings before it asks for the update file.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("203.0.113.10")>
        Public Property UpdatePingAddress() As String
            Get
                Return CType(Me("UpdatePingAddress"), String)
            End Get
            Set(ByVal value As String)
                Me("UpdatePingAddress") = value
            End Set
        End Property

        ''' <summary>The URL of the update file (HGM8100.xml) that Frm_UpDate reads.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.vendor.example/soft/shuomingshu/HGM8100.xml")>
        Public Property UpdateXmlUrl() As String
            Get
                Return CType(Me("UpdateXmlUrl"), String)
            End Get
            Set(ByVal value As String)
                Me("UpdateXmlUrl") = value
            End Set
        End Property

        ''' <summary>The start of the download link; Frm_UpDate adds the version and ".rar".</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.vendor.example/soft/shuomingshu/HGM8100")>
        Public Property UpdateExeUrl() As String
            Get
                Return CType(Me("UpdateExeUrl"), String)
            End Get
            Set(ByVal value As String)
                Me("UpdateExeUrl") = value
            End Set
        End Property

        ''' <summary>The loopback TCP port on which the USB link stand-in reaches the controller stand-in.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("5020")>
        Public Property UsbPort() As Integer
            Get
                Return CType(Me("UsbPort"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UsbPort") = value
            End Set
        End Property
    End Class

    ''' <summary>Gives My.Settings.</summary>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.HGM8100N.My.MySettings
            Get
                Return Global.HGM8100N.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
