Imports dmath
Imports dmath.Services
Imports dmath.Conversions

Public Class Bootloader
    Private Const STATE_IDLE As UInt16 = 0
    Private Const STATE_WAIT_FOR_HEADER As UInt16 = 1
    Private Const STATE_WAIT_INFO_COUNTER As UInt16 = 2
    Private Const STATE_WAIT_INFO As UInt16 = 3
    Private Const STATE_WAIT_DATA_COUNTER As UInt16 = 4
    Private Const STATE_WAIT_DATA As UInt16 = 5
    Private Const STATE_WAIT_FOR_CRC As UInt16 = 6
    ''' <summary>
    ''' Byte positions in the data of the reply to command 17, which all four Get functions send:
    ''' 0-1 loader type id, 2-3 loader version, 4-5 device id, 6 device version.
    ''' </summary>
    Private Const DEVICE_VERSION_LOCATION As UInt16 = 6
    Private Const DEVICE_ID_MSB_LOCATION As UInt16 = 4
    Private Const DEVICE_ID_LSB_LOCATION As UInt16 = 5
    Private Const BOOTLOADER_VERSION_MSB_LOCATION As UInt16 = 2
    Private Const BOOTLOADER_VERSION_LSB_LOCATION As UInt16 = 3
    Private Const BOOTLOADER_TYPE_ID_MSB_LOCATION As UInt16 = 0
    Private Const BOOTLOADER_TYPE_ID_LSB_LOCATION As UInt16 = 1

    Private Const BOOTLOADER_TIMEOUT As Integer = 2000
    Private Const BOOTLOADER_HEADER As String = "AA AA " 'Bootloader command header
    Private ReadTimeOut As Integer = BOOTLOADER_TIMEOUT
    Public WithEvents Analyzer As New DataParser()
    Private WithEvents SerialPort As New System.IO.Ports.SerialPort()
    Private DataState As UInt16 = 0
    Private _PortName As String
    Private _BaudRate As Integer
    Private SystemState As UInt16 = STATE_WAIT_FOR_HEADER

    Public Structure LTbootInfo
        Public Data As DataPacket
        Public Command As String
        Public Message As String
    End Structure

    Public Event LTbootMessage(ByVal Data As DataPacket, ByVal Command As String, ByVal message As String)

#Region "BOOTLOADER COMMANDS"

    ''' <summary>
    ''' Opens the port at once. With the parameterless constructor, PortName and BaudRate must be
    ''' set and PortOpen called before any command.
    ''' </summary>
    Sub New(ByVal PortName As String, ByVal BaudRate As Integer, ByVal HexFileName As String)
        'Opens the com port with the defined settings 
        _PortName = Trim(PortName)
        SerialPort.PortName = _PortName
        _BaudRate = BaudRate
        SerialPort.BaudRate = _BaudRate
        SerialPort.Open()
    End Sub

    Sub New()

    End Sub

    Property PortName() As String
        Get
            Return _PortName
        End Get
        Set(ByVal Value As String)
            ' Trimmed and upper-cased before reaching the port, while the first constructor only
            ' trims.
            _PortName = Trim(Value.ToUpper())
            SerialPort.PortName = _PortName
        End Set
    End Property

    Property BaudRate() As Integer
        Get
            Return _BaudRate
        End Get
        Set(ByVal Value As Integer)
            _BaudRate = Value
            SerialPort.BaudRate = _BaudRate
        End Set
    End Property

    Sub PortOpen()
        SerialPort.Open()
    End Sub

    Sub PortClose()
        SerialPort.Close()
    End Sub

    Sub SetReadTimeOut(ByVal _TimeOut As Integer)
        ReadTimeOut = _TimeOut
    End Sub

    Function GetReadTimeOut() As Integer
        Return ReadTimeOut
    End Function

    Function GetPortList() As Collections.Generic.List(Of String)
        Dim list As New Collections.Generic.List(Of String)
        Dim port As String
        For Each port In System.IO.Ports.SerialPort.GetPortNames()
            list.Add(port)
        Next

        Return list
    End Function

    Sub CommandLockBootloader()
        Dim Packet As DataPacket
        Dim crc As String = ""
        Dim cmd As String = ""

        'Compute the CRC of the command
        cmd = "01 18 00"
        crc = ComputeCRC(cmd)

        'Send serial command
        SendCommand(BOOTLOADER_HEADER + cmd + crc)

        ' Two replies are read: the acknowledgement and the result packet.
        Packet = ReadCommand()
        Analyzer.ParseData(Packet)

        Packet = ReadCommand()
        Analyzer.ParseData(Packet)

    End Sub

    Sub CommandUnlockBootloader(ByVal Password As String)
        Dim Packet As DataPacket
        Dim crc As String = ""
        Dim cmd As String = ""
        Dim dataLen As UInt16 = 0

        ' The length goes in the frame's data-count byte, so it counts password bytes, not
        ' characters.
        dataLen = DataLength(Password, DataFormat.HEX)

        'Compute the CRC of the command
        cmd = "01 19" + IntToHex(dataLen, "") + Password
        crc = ComputeCRC(cmd)

        'Send serial command
        SendCommand(BOOTLOADER_HEADER + cmd + crc)

        Packet = ReadCommand()
        Analyzer.ParseData(Packet)

        Packet = ReadCommand()
        Analyzer.ParseData(Packet)

    End Sub

    Sub Command_DeleteEEPROM()
        Dim Packet As DataPacket
        Dim crc As String = ""
        Dim cmd As String = ""

        'Compute the CRC of the command
        cmd = "01 13 00"
        crc = ComputeCRC(cmd)

        ' Both erase replies are read with the 10000 ms timeout. The default is put back after
        ' the second reply, or when a reply times out.
        SetReadTimeOut(10000)
        Try
            'Send serial command
            SendCommand(BOOTLOADER_HEADER + cmd + crc)

            Packet = ReadCommand()
            Analyzer.ParseData(Packet)

            Packet = ReadCommand()
            Analyzer.ParseData(Packet)
        Finally
            SetReadTimeOut(BOOTLOADER_TIMEOUT)
        End Try
    End Sub

    Function Command_GetDeviceVersion() As String
        Dim Packet As DataPacket
        Dim crc As String = ""
        Dim cmd As String = ""

        'Compute the CRC of the command
        cmd = "01 17 00"
        crc = ComputeCRC(cmd)

        'Send serial command
        SendCommand(BOOTLOADER_HEADER + cmd + crc)

        ' The first packet is the command acknowledgement, the second carries the info read below,
        ' and the third is read only to consume it. Whenever ParseData returns True, the function
        ' returns the string "0".
        Packet = ReadCommand()
        If Analyzer.ParseData(Packet) Then Return 0
        Packet = ReadCommand()
        If Analyzer.ParseData(Packet) Then Return 0

        Dim Version As String = Packet.GetData(DEVICE_VERSION_LOCATION)

        Packet = ReadCommand()
        If Analyzer.ParseData(Packet) Then Return 0

        Return Version

    End Function

    Function Command_GetDeviceID() As String
        Dim Packet As DataPacket
        Dim crc As String = ""
        Dim cmd As String = ""

        'Compute the CRC of the command
        cmd = "01 17 00"
        crc = ComputeCRC(cmd)

        'Send serial command
        SendCommand(BOOTLOADER_HEADER + cmd + crc)

        Packet = ReadCommand()
        If Analyzer.ParseData(Packet) Then Return 0
        Packet = ReadCommand()
        If Analyzer.ParseData(Packet) Then Return 0

        Dim ID As String = Packet.GetData(DEVICE_ID_MSB_LOCATION)
        ID += Packet.GetData(DEVICE_ID_LSB_LOCATION)
        Packet = ReadCommand()
        If Analyzer.ParseData(Packet) Then Return 0

        Return ID

    End Function

    Function Command_GetBootloaderVersion() As String
        Dim Packet As DataPacket
        Dim crc As String = ""
        Dim cmd As String = ""

        'Compute the CRC of the command
        cmd = "01 17 00"
        crc = ComputeCRC(cmd)

        'Send serial command
        SendCommand(BOOTLOADER_HEADER + cmd + crc)

        Packet = ReadCommand()
        If Analyzer.ParseData(Packet) Then Return 0
        Packet = ReadCommand()
        If Analyzer.ParseData(Packet) Then Return 0

        Dim Version As String = Packet.GetData(BOOTLOADER_VERSION_MSB_LOCATION) 'Read the MSB part of the version
        Version += Packet.GetData(BOOTLOADER_VERSION_LSB_LOCATION) 'Read the LSB part of the version
        Packet = ReadCommand()
        If Analyzer.ParseData(Packet) Then Return 0

        Return Version

    End Function

    Function Command_GetBootloaderTypeID() As String
        Dim Packet As DataPacket
        Dim crc As String = ""
        Dim cmd As String = ""

        'Compute the CRC of the command
        cmd = "01 17 00"
        crc = ComputeCRC(cmd)

        'Send serial command
        SendCommand(BOOTLOADER_HEADER + cmd + crc)

        Packet = ReadCommand()
        If Analyzer.ParseData(Packet) Then Return 0
        Packet = ReadCommand()
        If Analyzer.ParseData(Packet) Then Return 0

        Dim ID As String = Packet.GetData(BOOTLOADER_TYPE_ID_MSB_LOCATION) 'Read the MSB part of the ID
        ID += Packet.GetData(BOOTLOADER_TYPE_ID_LSB_LOCATION) 'Read the LSB part of the ID
        Packet = ReadCommand()
        If Analyzer.ParseData(Packet) Then Return 0

        Return ID

    End Function

    Function Command_SystemReset() As Boolean
        Dim Packet As DataPacket
        Dim crc As String = ""
        Dim cmd As String = ""

        cmd = "01 16 00" 'Reset command
        crc = ComputeCRC(cmd)
        'Send serial command
        SendCommand(BOOTLOADER_HEADER + cmd + crc)

        Packet = ReadCommand()
        Return Analyzer.ParseData(Packet)

    End Function

    Function Command_WriteFlash(ByVal Address As String, ByVal Data As String) As Boolean
        Dim Packet As DataPacket
        Dim result As Boolean
        Dim crc As String = ""
        Dim cmd As String = ""
        Dim dataLen As UInt16 = 0
        ' Pads Address with leading zeros to eight hex digits (four bytes), so 1F00 becomes
        ' 00001F00. An address longer than eight characters gives a negative value, and the
        ' conversion to UInt16 throws an OverflowException.
        Dim addressDiff As UInt16 = 8 - Address.Length
        Dim i As UInt16 = 0

        For i = 1 To addressDiff
            Address = "0" + Address
        Next

        dataLen = DataLength(Data, DataFormat.HEX) 'Number of bytes

        ' 05 counts the command byte plus the four address bytes. The data count then gives the
        ' number of payload bytes that follow.
        cmd = "05 14" + Address + IntToHex(dataLen, "") + Data
        crc = ComputeCRC(cmd)
        'Send serial command
        SendCommand(BOOTLOADER_HEADER + cmd + crc)

        ' The first reply acknowledges the command and the second answers the data. A True from
        ' ParseData on either ends the function with False; True means both were received.
        Packet = ReadCommand()
        result = Analyzer.ParseData(Packet)
        If result Then Return False 'Check that the command ACK has been received
        Packet = ReadCommand()
        result = Analyzer.ParseData(Packet)
        If result Then Return False 'Check that the data ACK has been received

        Return True

    End Function

    Function Command_DeleteFlash(ByVal Address As String) As Boolean
        Dim Packet As DataPacket
        Dim result As Boolean
        Dim crc As String = ""
        Dim cmd As String = ""
        Dim addressDiff As UInt16 = 8 - Address.Length
        Dim i As UInt16 = 0

        For i = 1 To addressDiff
            Address = "0" + Address
        Next

        ' Same five info bytes as a write, but with a data count of 00 and no payload.
        cmd = "05 12" + Address + " 00"
        crc = ComputeCRC(cmd)
        'Send serial command
        SendCommand(BOOTLOADER_HEADER + cmd + crc)

        Packet = ReadCommand()
        result = Analyzer.ParseData(Packet)
        If result Then Return False 'Check that the command ACK has been received
        Packet = ReadCommand()
        result = Analyzer.ParseData(Packet)
        If result Then Return False 'Check that the data ACK has been received

        Return True

    End Function

    Function Command_WriteEEPROM(ByVal Address As String, ByVal Data As String) As Boolean
        Dim Packet As DataPacket
        Dim result As Boolean
        Dim crc As String = ""
        Dim cmd As String = ""
        Dim dataLen As UInt16 = 0
        Dim addressDiff As UInt16 = 8 - Address.Length
        Dim i As UInt16 = 0

        For i = 1 To addressDiff
            Address = "0" + Address
        Next

        dataLen = DataLength(Data, DataFormat.HEX)

        cmd = "05 15" + Address + IntToHex(dataLen, "") + Data
        crc = ComputeCRC(cmd)
        'Send serial command
        SendCommand(BOOTLOADER_HEADER + cmd + crc)

        Packet = ReadCommand()
        result = Analyzer.ParseData(Packet)
        If result Then Return False 'Check that the command ACK has been received
        Packet = ReadCommand()
        result = Analyzer.ParseData(Packet)
        If result Then Return False 'Check that the data ACK has been received

        Return True

    End Function

    Function Command_ReadEEPROM(ByVal Address As String, ByVal NumberOfBytes As String) As Collections.Generic.List(Of String)
        Dim Packet As DataPacket
        Dim crc As String = ""
        Dim cmd As String = ""
        Dim List As New Collections.Generic.List(Of String)
        Dim addressDiff As UInt16 = 8 - Address.Length
        Dim i As UInt16 = 0

        For i = 1 To addressDiff
            Address = "0" + Address
        Next

        ' 06 counts the command, the four address bytes and the byte count, so NumberOfBytes must
        ' be a single byte in two hex digits. The data count is 00.
        cmd = "06 11" + Address + NumberOfBytes + "00"
        crc = ComputeCRC(cmd)
        'Send serial command
        SendCommand(BOOTLOADER_HEADER + cmd + crc)

        Packet = ReadCommand()
        If Analyzer.ParseData(Packet) Then Return List 'Check that the command ACK has been received
        Packet = ReadCommand()
        If Analyzer.ParseData(Packet) Then Return List 'Check that the data ACK has been received

        ' The payload comes from the second packet. The third packet is parsed, but its result
        ' does not change the returned list.
        List = Packet.GetDataList()

        Packet = ReadCommand() 'Crc received
        Analyzer.ParseData(Packet)

        Return List
    End Function

    Function Command_ReadFLASH(ByVal Address As String, ByVal NumberOfBytes As String) As Collections.Generic.List(Of String)
        Dim Packet As DataPacket
        Dim crc As String = ""
        Dim cmd As String = ""
        Dim List As New Collections.Generic.List(Of String)
        Dim addressDiff As UInt16 = 8 - Address.Length
        Dim i As UInt16 = 0

        For i = 1 To addressDiff
            Address = "0" + Address
        Next

        cmd = "06 10" + Address + NumberOfBytes + "00"
        crc = ComputeCRC(cmd)
        'Send serial command
        SendCommand(BOOTLOADER_HEADER + cmd + crc)

        Packet = ReadCommand()
        If Analyzer.ParseData(Packet) Then Return List 'Check that the command ACK has been received
        Packet = ReadCommand()
        If Analyzer.ParseData(Packet) Then Return List 'Check that the data ACK has been received

        List = Packet.GetDataList()

        Packet = ReadCommand() 'Crc received
        Analyzer.ParseData(Packet)

        Return List
    End Function

#End Region


    'SERIAL COMMUNICATION
    'Sends raw data
    Sub SendData(ByVal Message As Byte())
        SerialPort.Write(Message, 1, 1)
    End Sub

    'Sends string command
    Sub SendCommand(ByVal Command As String)
        ' Only msg(1) carries data, because SendData writes the one byte at offset 1.
        Dim msg(1) As Byte
        Dim data As String
        Dim value As String

        ' Stale bytes are dropped so the next ReadCommand starts on the reply to this command.
        SerialPort.DiscardInBuffer()
        SerialPort.DiscardOutBuffer()

        data = Command
        data = Trim(data)
        ' Hex pairs are taken two characters at a time after trimming, so spaces between bytes are
        ' optional: "01 1904" sends 01, 19, 04. A single leftover character is not sent.
        For i = 1 To data.Length

            value = Left(data, 2)
            value = Trim(value)
            If value.Length = 2 Then
                msg(1) = HexToUInt32(value)
                SendData(msg)
            End If

            If data.Length < 2 Then Exit For
            data = Right(data, data.Length - 2)
            data = Trim(data)
        Next
    End Sub

    'Reads a command from the bootloader
    Function ReadCommand() As DataPacket
        Dim readByte As String
        Dim packet As New DataPacket
        ' These counters and SystemState are cleared after the second CRC byte of a complete
        ' packet, and here, so that a frame cut short by a timeout is not continued.
        Static receiveString As String = ""
        Static headerCounter As UInt16 = 0
        Static infoCounter As UInt16 = 0
        Static dataCounter As UInt16 = 0
        Static crcCounter As UInt16 = 0
        SystemState = STATE_WAIT_FOR_HEADER
        headerCounter = 0
        infoCounter = 0
        dataCounter = 0
        crcCounter = 0
        receiveString = ""

        SerialPort.ReadTimeout = GetReadTimeOut() 'Set the timout for reading

        ' The loop ends only by returning a full packet, or by the TimeoutException that ReadByte
        ' throws when no byte arrives within ReadTimeout milliseconds.
        Do Until False
            readByte = IntToHex(CByte(SerialPort.ReadByte()), "") 'Reads one byte from the serial port and convets it to HEX format (string)
            receiveString = receiveString + " " + readByte

            ' The state blocks run in reverse frame order, so a byte that moves the state forward
            ' is not also taken by the next state's block in the same pass. Reordering them would
            ' let one byte fill several fields.
            If SystemState = STATE_WAIT_FOR_CRC Then ' Wait for the two CRC bytes
                packet.AppendCRC(readByte)
                crcCounter = crcCounter + 1
                If crcCounter = 2 Then
                    ' receiveString starts with a space, because each byte is appended after a
                    ' separator.
                    RaiseEvent LTbootMessage(packet, receiveString, "Message received")
                    SystemState = STATE_WAIT_FOR_HEADER
                    headerCounter = 0
                    infoCounter = 0
                    dataCounter = 0
                    crcCounter = 0
                    receiveString = ""
                    Return packet
                End If
            End If
            If SystemState = STATE_WAIT_DATA Then ' Wait for the rest of the payload
                packet.AppendData(readByte)
                dataCounter = dataCounter + 1
                If dataCounter = packet.GetDataBytesCounter() Then
                    SystemState = STATE_WAIT_FOR_CRC
                End If 'Checks to see if we received the expected number of bytes
            End If

            If SystemState = STATE_WAIT_DATA_COUNTER Then 'Wait for the number of Data bytes expected
                packet.SetDataBytesCounter(readByte)
                SystemState = STATE_WAIT_DATA 'proceed to the packet
                If packet.GetDataBytesCounter() = 0 Then SystemState = STATE_WAIT_FOR_CRC 'no data: the CRC follows
            End If
            If SystemState = STATE_WAIT_INFO Then ' Wait for the rest of the info bytes
                packet.AppendInfo(readByte)
                infoCounter = infoCounter + 1
                If infoCounter = packet.GetInfoBytesCounter() Then
                    SystemState = STATE_WAIT_DATA_COUNTER
                End If 'Checks to see if we received the expected number of Info bytes
            End If

            If SystemState = STATE_WAIT_INFO_COUNTER Then 'Wait for the number of INFO bytes expected
                packet.SetInfoBytesCounter(readByte)
                SystemState = STATE_WAIT_INFO 'proceed to the packet
            End If
            If SystemState = STATE_WAIT_FOR_HEADER Then ' Wait for the two header bytes
                packet.AppendHeader(readByte)
                headerCounter = headerCounter + 1
                If headerCounter = 2 Then
                    SystemState = STATE_WAIT_INFO_COUNTER
                End If
            End If

        Loop

    End Function


    'Computes the CRC of the command
    Private Function ComputeCRC(ByVal data As String) As String
        Dim list As New Collections.Generic.List(Of String)
        Dim sum As New HEX64
        Dim i As UInt16 = 0
        Dim tmp As New HEX64

        ' The checksum is the plain sum of every frame byte after the header. The AA AA header is
        ' not included.
        list = DataSplitter(data, DataFormat.HEX)
        For i = 0 To list.Count - 1
            tmp.Value = list(i)
            sum = sum + tmp
        Next
        ' A sum shorter than four hex digits fits in one byte and gets a 00 high byte, so two
        ' checksum bytes are always sent, as ReadCommand expects. For 01 18 00 the sum is 0x19,
        ' sent as 00 19.
        If sum.Value.Length < 4 Then
            Return " 00 " + sum.Value
        Else
            Return " " + sum.Value
        End If

    End Function

End Class
