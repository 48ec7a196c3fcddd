' Holds one bootloader's settings as text, read and written through properties with no checking or
' conversion except TypeID and Version. Those two store what is set into HEX64 objects and return
' their Formatted text, so reading them back can give a different string than was assigned.
' EraseSelectionWindow reads the Password value of the instance held in
' Import_Bootloader_Info.active_bootloader and compares it with BOOT_ENABLED to decide whether to
' ask for a password before erasing.
Option Explicit On
Option Strict On

Imports dmath

Public Class BootloaderInfo

    Private _Type As String
    ''' <summary>
    ''' Created along with the object, so the TypeID setter can assign Value without meeting a null
    ''' reference; _Version is set up the same way.
    ''' </summary>
    Private _TypeID As New HEX64
    Private _Version As New HEX64
    ''' <summary>
    ''' Plain string fields like this stay Nothing until set, and their properties then return
    ''' Nothing.
    ''' </summary>
    Private _StartAddress As String
    Private _Size As String
    Private _Protocol As String
    Private _Bitrate As String
    ''' <summary>
    ''' The erase window treats this value as a flag: only an exact match with BOOT_ENABLED opens
    ''' the password dialog before erasing.
    ''' </summary>
    Private _Password As String
    Private _DeviceAddress As String
    Private _DeviceAddressEnable As String
    Private _HostAddress As String
    Private _HostAddressEnable As String
    Private _ReadbackEnable As String

    Public Property Type() As String
        Get
            Return _Type
        End Get
        Set(ByVal Value As String)
            _Type = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting assigns to the HEX64 Value; getting returns its Formatted text rather than the raw
    ''' string last assigned.
    ''' </summary>
    Public Property TypeID() As String
        Get
            Return _TypeID.Formatted
        End Get
        Set(ByVal Value As String)
            _TypeID.Value = Value
        End Set
    End Property
    ''' <summary>
    ''' Same split as TypeID: the string goes into the HEX64 Value and comes back as its Formatted
    ''' text.
    ''' </summary>
    Public Property Version() As String
        Get
            Return _Version.Formatted
        End Get
        Set(ByVal Value As String)
            _Version.Value = Value
        End Set
    End Property
    Public Property StartAddress() As String
        Get
            Return _StartAddress
        End Get
        Set(ByVal Value As String)
            _StartAddress = Value
        End Set
    End Property
    Public Property Size() As String
        Get
            Return _Size
        End Get
        Set(ByVal Value As String)
            _Size = Value
        End Set
    End Property
    Public Property Protocol() As String
        Get
            Return _Protocol
        End Get
        Set(ByVal Value As String)
            _Protocol = Value
        End Set
    End Property
    Public Property Bitrate() As String
        Get
            Return _Bitrate
        End Get
        Set(ByVal Value As String)
            _Bitrate = Value
        End Set
    End Property
    Public Property Password() As String
        Get
            Return _Password
        End Get
        Set(ByVal Value As String)
            _Password = Value
        End Set
    End Property
    Public Property DeviceAddress() As String
        Get
            Return _DeviceAddress
        End Get
        Set(ByVal Value As String)
            _DeviceAddress = Value
        End Set
    End Property
    Public Property DeviceAddressEnable() As String
        Get
            Return _DeviceAddressEnable
        End Get
        Set(ByVal Value As String)
            _DeviceAddressEnable = Value
        End Set
    End Property
    Public Property HostAddress() As String
        Get
            Return _HostAddress
        End Get
        Set(ByVal Value As String)
            _HostAddress = Value
        End Set
    End Property
    Public Property HostAddressEnable() As String
        Get
            Return _HostAddressEnable
        End Get
        Set(ByVal Value As String)
            _HostAddressEnable = Value
        End Set
    End Property
    Public Property ReadbackEnable() As String
        Get
            Return _ReadbackEnable
        End Get
        Set(ByVal Value As String)
            _ReadbackEnable = Value
        End Set
    End Property

End Class
