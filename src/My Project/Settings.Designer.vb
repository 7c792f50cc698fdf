Namespace My

    'The program's user-scoped settings, read and written by IrrSettings and IrrMainForm.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("NotSet")> _
        Public Property ServerName() As String
            Get
                Return CType(Me("ServerName"), String)
            End Get
            Set(ByVal value As String)
                Me("ServerName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("NotSet")> _
        Public Property ServerNameDB() As String
            Get
                Return CType(Me("ServerNameDB"), String)
            End Get
            Set(ByVal value As String)
                Me("ServerNameDB") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("NotSet")> _
        Public Property ComputerName() As String
            Get
                Return CType(Me("ComputerName"), String)
            End Get
            Set(ByVal value As String)
                Me("ComputerName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("NotSet")> _
        Public Property StoreChain() As String
            Get
                Return CType(Me("StoreChain"), String)
            End Get
            Set(ByVal value As String)
                Me("StoreChain") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("NotSet")> _
        Public Property FileNameDB() As String
            Get
                Return CType(Me("FileNameDB"), String)
            End Get
            Set(ByVal value As String)
                Me("FileNameDB") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("300")> _
        Public Property ItemAmount() As Integer
            Get
                Return CType(Me("ItemAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ItemAmount") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1000")> _
        Public Property ScanTimer() As Integer
            Get
                Return CType(Me("ScanTimer"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ScanTimer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("White")> _
        Public Property ImageCol() As Global.System.Drawing.Color
            Get
                Return CType(Me("ImageCol"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("ImageCol") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property CombineLines() As Boolean
            Get
                Return CType(Me("CombineLines"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CombineLines") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.IRR.My.MySettings
            Get
                Return Global.IRR.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
