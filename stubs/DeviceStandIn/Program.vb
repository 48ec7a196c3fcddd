' STAND-IN, NOT THE DEVICE: a plain replacement for a microcontroller that runs the serial
' bootloader, so that the programmer's device jobs can be run where there is no device. It answers
' the frames of ../shared/PROTOCOL.md from its own memory: flash as one address space (program,
' configuration and ID memory) and EEPROM, all FF when erased. It makes a virtual serial port with
' socat: the programmer opens PORT, or the upper-cased name that Bootloader.PortName asks for.
'
' Options, whose defaults match the first groups of the shipped device.inf and bootloader.inf:
'   --port /dev/ttyUSB9   --type-id 0001   --loader-version 0100   --device-id 1A20
'   --device-version 01   --erase-block 40   --password HEXBYTES (then it starts locked)
' It stops when its standard input closes (Ctrl+D) or on Ctrl+C.
Imports System.IO.Ports

Module Program
    Private ReadOnly Options As New Dictionary(Of String, String) From {
        {"--port", "/dev/ttyUSB9"}, {"--type-id", "0001"}, {"--loader-version", "0100"},
        {"--device-id", "1A20"}, {"--device-version", "01"}, {"--erase-block", "40"}, {"--password", ""}}

    Private ReadOnly Flash As New Dictionary(Of UInteger, Byte)
    Private ReadOnly EEPROM As New Dictionary(Of UInteger, Byte)
    Private Locked As Boolean

    Function Main(ByVal Args() As String) As Integer
        For n As Integer = 0 To Args.Length - 2 Step 2
            Options(Args(n)) = Args(n + 1)
        Next
        Locked = Options("--password") <> ""

        Dim PortName As String = Options("--port")
        Dim DeviceEnd As String = Path.Combine(Path.GetTempPath(), "standin-" & Path.GetFileName(PortName))
        Dim Links As String() = {PortName, DeviceEnd, PortName.ToUpper()}
        Array.ForEach(Links, AddressOf File.Delete)
        Dim Socat As Process = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & PortName & " pty,raw,echo=0,link=" & DeviceEnd) With {.UseShellExecute = False})
        Do Until File.Exists(PortName) And File.Exists(DeviceEnd)
            Threading.Thread.Sleep(50)
        Loop
        ' The programmer upper-cases the port name before it opens the port.
        Directory.CreateDirectory(Path.GetDirectoryName(PortName.ToUpper()))
        Process.Start("ln", "-sfn " & PortName & " " & PortName.ToUpper()).WaitForExit()

        Dim Port As New SerialPort(DeviceEnd, 115200)
        Port.Open()
        Dim Serving As New Threading.Thread(Sub() Serve(Port)) With {.IsBackground = True}
        Serving.Start()
        Console.WriteLine("Device stand-in ready on " & PortName)

        Console.In.ReadToEnd()
        Socat.Kill()
        Array.ForEach(Links, AddressOf File.Delete)
        Return 0
    End Function

    Private Function Bytes(ByVal HexText As String) As Byte()
        Return Enumerable.Range(0, HexText.Length \ 2).Select(Function(n) Convert.ToByte(HexText.Substring(n * 2, 2), 16)).ToArray()
    End Function

    Private Sub Serve(ByVal Port As SerialPort)
        Do
            ' Header AA AA, then I, the info bytes, D, the data bytes and the two CRC bytes.
            Dim Previous As Integer = 0
            Dim Current As Integer = 0
            Do Until Previous = &HAA And Current = &HAA
                Previous = Current
                Current = Port.ReadByte()
            Loop
            Dim Info As New List(Of Byte)
            Dim Data As New List(Of Byte)
            For n As Integer = Port.ReadByte() To 1 Step -1
                Info.Add(CByte(Port.ReadByte()))
            Next
            For n As Integer = Port.ReadByte() To 1 Step -1
                Data.Add(CByte(Port.ReadByte()))
            Next
            Dim CRC As Integer = Port.ReadByte() * 256 + Port.ReadByte()
            Dim Sum As Integer = Info.Count + Data.Count + Info.Sum(Function(b) CInt(b)) + Data.Sum(Function(b) CInt(b))

            Dim Command As Byte = If(Info.Count > 0, Info(0), CByte(0))
            Dim Status As Byte = 2
            Dim Payload As Byte() = {0}
            If (Sum And &HFFFF) = CRC And Info.Count > 0 Then
                If Locked And Command >= &H10 And Command <= &H15 Then
                    Status = 1
                Else
                    Try
                        Status = Execute(Command, Info, Data, Payload)
                    Catch ex As ArgumentException
                        Status = 2
                    End Try
                End If
            End If

            Dim Replies As Integer = 1
            If Command = &H10 Or Command = &H11 Or Command = &H17 Then
                Replies = 3
            ElseIf Command >= &H12 And Command <= &H19 And Command <> &H16 Then
                Replies = 2
            End If
            For n As Integer = 1 To Replies
                Reply(Port, Command, Status, If(n = 2 And Replies = 3 And Status = 0, Payload, New Byte() {0}))
            Next
        Loop
    End Sub

    Private Sub Reply(ByVal Port As SerialPort, ByVal Command As Byte, ByVal Status As Byte, ByVal Data As Byte())
        Dim Frame As New List(Of Byte) From {&HAA, &HAA, 2, Command, Status, CByte(Data.Length)}
        Frame.AddRange(Data)
        Dim Sum As Integer = Frame.Skip(2).Sum(Function(b) CInt(b)) And &HFFFF
        Frame.Add(CByte(Sum >> 8))
        Frame.Add(CByte(Sum And &HFF))
        Port.Write(Frame.ToArray(), 0, Frame.Count)
    End Sub

    ''' <summary>
    ''' Carries out one command and returns its status: 0 done, 2 failed. Read commands put what
    ''' they read in Payload.
    ''' </summary>
    Private Function Execute(ByVal Command As Byte, ByVal Info As List(Of Byte), ByVal Data As List(Of Byte), ByRef Payload As Byte()) As Byte
        Dim Address As UInteger = 0
        If Info.Count >= 5 Then Address = CUInt(Info(1)) << 24 Or CUInt(Info(2)) << 16 Or CUInt(Info(3)) << 8 Or Info(4)
        ' EEPROM is read and written from address 0.
        Dim Memory As Dictionary(Of UInteger, Byte) = If(Command = &H11 Or Command = &H13 Or Command = &H15, EEPROM, Flash)

        Select Case Command
            Case &H10, &H11
                Payload = Enumerable.Range(0, Info(5)).Select(Function(n) If(Memory.ContainsKey(Address + CUInt(n)), Memory(Address + CUInt(n)), CByte(&HFF))).ToArray()
            Case &H12
                For n As UInteger = 0 To Convert.ToUInt32(Options("--erase-block"), 16) - 1UI
                    Flash.Remove(Address + n)
                Next
            Case &H13
                EEPROM.Clear()
            Case &H14, &H15
                For n As Integer = 0 To Data.Count - 1
                    Memory(Address + CUInt(n)) = Data(n)
                Next
            Case &H16
                Locked = Options("--password") <> ""
            Case &H17
                Payload = Bytes(Options("--type-id") & Options("--loader-version") & Options("--device-id") & Options("--device-version"))
            Case &H18
                Locked = True
            Case &H19
                If Not Data.SequenceEqual(Bytes(Options("--password"))) Then Return 2
                Locked = False
            Case Else
                Return 2
        End Select
        Return 0
    End Function
End Module
