' Describes one target device as text: its part number, identity, architecture and four memory
' regions (program, EEPROM, ID, configuration). Each region has an enable flag, a start address
' and a size, and program memory alone also has write and erase block sizes. Every property passes
' its string through unchanged, except ID and Version, which go into HEX64 objects and come back
' as their Formatted text. EraseSelectionWindow reads the enable flags of
' Import_Device.active_device and offers a region for erasing only when its flag equals "ENABLED".
Option Explicit On
Option Strict On

Imports dmath

Public Class Device

    ''' <summary>
    ''' Exposed under the short property name PN rather than a name matching this field.
    ''' </summary>
    Private _PartNumber As String
    ''' <summary>
    ''' Created along with the object, so setting ID never meets a null HEX64; _Version is set up
    ''' likewise.
    ''' </summary>
    Private _ID As New HEX64
    Private _Version As New HEX64
    ''' <summary>
    ''' Plain string fields stay Nothing until set, and their properties then return Nothing.
    ''' </summary>
    Private _Architecture As String
    Private _AddressByteWidth As String
    Private _WordSize As String
    Private _MemoryOrder As String
    ''' <summary>
    ''' The erase window enables its program-memory checkbox only when this equals "ENABLED"; any
    ''' other text, or Nothing, leaves that box disabled.
    ''' </summary>
    Private _ProgramMemoryEnable As String
    Private _ProgramMemoryStartAddress As String
    Private _ProgramMemorySize As String
    ''' <summary>
    ''' Write and erase block sizes exist only for program memory; the other regions carry just an
    ''' enable flag, a start address and a size.
    ''' </summary>
    Private _ProgramMemoryWriteBlock As String
    Private _ProgramMemoryEraseBlock As String
    ''' <summary>
    ''' Same rule as the program flag: anything but "ENABLED" keeps EEPROM out of the erase choices.
    ''' </summary>
    Private _EEPROMMemoryEnable As String
    Private _EEPROMMemoryStartAddress As String
    Private _EEPROMMemorySize As String
    ''' <summary>
    ''' Anything but "ENABLED" here disables the ID-memory erase checkbox.
    ''' </summary>
    Private _IDMemoryEnable As String
    Private _IDMemoryStartAddress As String
    Private _IDMemorySize As String
    ''' <summary>
    ''' Anything but "ENABLED" here disables the configuration-memory erase checkbox.
    ''' </summary>
    Private _ConfigurationMemoryEnable As String
    Private _ConfigurationMemoryStartAddress As String
    Private _ConfigurationMemorySize As String

    Public Property PN() As String
        Get
            Return _PartNumber
        End Get
        Set(ByVal Value As String)
            _PartNumber = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting assigns to the HEX64 Value; getting returns its Formatted text, which need not equal
    ''' the assigned string.
    ''' </summary>
    Public Property ID() As String
        Get
            Return _ID.Formatted
        End Get
        Set(ByVal Value As String)
            _ID.Value = Value
        End Set
    End Property
    Public Property Version() As String
        Get
            Return _Version.Formatted
        End Get
        Set(ByVal Value As String)
            _Version.Value = Value
        End Set
    End Property
    Public Property Architecture() As String
        Get
            Return _Architecture
        End Get
        Set(ByVal Value As String)
            _Architecture = Value
        End Set
    End Property
    Public Property AddressByteWidth() As String
        Get
            Return _AddressByteWidth
        End Get
        Set(ByVal Value As String)
            _AddressByteWidth = Value
        End Set
    End Property
    Public Property WordSize() As String
        Get
            Return _WordSize
        End Get
        Set(ByVal Value As String)
            _WordSize = Value
        End Set
    End Property
    Public Property MemoryOrder() As String
        Get
            Return _MemoryOrder
        End Get
        Set(ByVal Value As String)
            _MemoryOrder = Value
        End Set
    End Property
    Public Property ProgramMemoryEnable() As String
        Get
            Return _ProgramMemoryEnable
        End Get
        Set(ByVal Value As String)
            _ProgramMemoryEnable = Value
        End Set
    End Property
    Public Property ProgramMemoryStartAddress() As String
        Get
            Return _ProgramMemoryStartAddress
        End Get
        Set(ByVal Value As String)
            _ProgramMemoryStartAddress = Value
        End Set
    End Property
    Public Property ProgramMemorySize() As String
        Get
            Return _ProgramMemorySize
        End Get
        Set(ByVal Value As String)
            _ProgramMemorySize = Value
        End Set
    End Property
    Public Property ProgramMemoryWriteBlock() As String
        Get
            Return _ProgramMemoryWriteBlock
        End Get
        Set(ByVal Value As String)
            _ProgramMemoryWriteBlock = Value
        End Set
    End Property
    Public Property ProgramMemoryEraseBlock() As String
        Get
            Return _ProgramMemoryEraseBlock
        End Get
        Set(ByVal Value As String)
            _ProgramMemoryEraseBlock = Value
        End Set
    End Property
    Public Property EEPROMMemoryEnable() As String
        Get
            Return _EEPROMMemoryEnable
        End Get
        Set(ByVal Value As String)
            _EEPROMMemoryEnable = Value
        End Set
    End Property
    Public Property EEPROMMemoryStartAddress() As String
        Get
            Return _EEPROMMemoryStartAddress
        End Get
        Set(ByVal Value As String)
            _EEPROMMemoryStartAddress = Value
        End Set
    End Property
    Public Property EEPROMMemorySize() As String
        Get
            Return _EEPROMMemorySize
        End Get
        Set(ByVal Value As String)
            _EEPROMMemorySize = Value
        End Set
    End Property
    Public Property IDMemoryEnable() As String
        Get
            Return _IDMemoryEnable
        End Get
        Set(ByVal Value As String)
            _IDMemoryEnable = Value
        End Set
    End Property
    Public Property IDMemoryStartAddress() As String
        Get
            Return _IDMemoryStartAddress
        End Get
        Set(ByVal Value As String)
            _IDMemoryStartAddress = Value
        End Set
    End Property
    Public Property IDMemorySize() As String
        Get
            Return _IDMemorySize
        End Get
        Set(ByVal Value As String)
            _IDMemorySize = Value
        End Set
    End Property
    Public Property ConfigurationMemoryEnable() As String
        Get
            Return _ConfigurationMemoryEnable
        End Get
        Set(ByVal Value As String)
            _ConfigurationMemoryEnable = Value
        End Set
    End Property
    Public Property ConfigurationMemoryStartAddress() As String
        Get
            Return _ConfigurationMemoryStartAddress
        End Get
        Set(ByVal Value As String)
            _ConfigurationMemoryStartAddress = Value
        End Set
    End Property
    Public Property ConfigurationMemorySize() As String
        Get
            Return _ConfigurationMemorySize
        End Get
        Set(ByVal Value As String)
            _ConfigurationMemorySize = Value
        End Set
    End Property

End Class
