Imports config.CyvoLia
Imports dmath
Imports dmath.Services
Imports ltboot

''' <summary>
''' Jobs 23 to 26: the public calls of dmath, config.CyvoLia, intelhex and ltboot that the jobs
''' rest on.
''' </summary>
<Collection("GUI")>
Public Class PartsTests

    ''' <summary>
    ''' "H1F" and " 0x1F " both read as 0x1F = 31, and an empty string reads as 0. Text wider than
    ''' the target type throws: "10000" is 65536, one more than UInt16.MaxValue.
    ''' </summary>
    <Fact>
    Public Sub HexTextConvertsWithOrWithoutPrefixAndPadsToWholeBytes()
        Assert.Equal(31US, Conversions.HexToUInt16("H1F"))
        Assert.Equal(31UI, Conversions.HexToUInt32(" 0x1F "))
        Assert.Equal(0UL, Conversions.HexToUInt64(""))
        ' IntToHex pads to whole bytes: 0xABC has three digits, so a leading 0 gives "0ABC".
        ' UInt16ToHex8 keeps only the low byte, so 0x1A3 becomes "A3".
        Assert.Equal("0ABC", Conversions.IntToHex(&HABC))
        Assert.Equal("A3", Conversions.UInt16ToHex8(&H1A3))
        Assert.Equal("00FF", Conversions.UInt16ToHex16(255))
        Assert.Equal("000000FF", Conversions.UInt32ToHex32(255))
        Assert.Equal("00000000000000FF", Conversions.UInt64ToHex64(255))
        Assert.Throws(Of OverflowException)(Function() Conversions.HexToUInt16("10000"))
    End Sub

    <Fact>
    Public Sub HEX64ArithmeticAndComplementsKeepTheWidth()
        Dim A As New HEX64("0x0A")
        Dim B As New HEX64("f6")
        ' HEX64 widths grow in whole bytes: 0x0A + 0xF6 = 0x100 needs two bytes and reads "0100",
        ' while 0xF6 - 0x0A = 0xEC stays at one byte.
        Assert.Equal("0100", (A + B).Value)
        Assert.Equal("EC", (B - A).Value)
        Assert.Equal("0B", (A + 1UL).Value)
        ' A result below zero is not wrapped: 0x0A - 0xF6 throws.
        Assert.Throws(Of OverflowException)(Function() A - B)
        ' Complements stay within the value's own width. 0x0A inverted in one byte is 0xF5. The
        ' two's complement of 01 is FE + 1 = FF, of 00 it is FF + 1, which wraps to 00, and of
        ' FFFF it is 0000 + 1 = 0001.
        Assert.Equal("F5", A.OnesComplement)
        Assert.Equal("FF", New HEX64("01").TwoComplement)
        Assert.Equal("00", New HEX64("00").TwoComplement)
        Assert.Equal("0001", New HEX64("FFFF").TwoComplement)
        Assert.Equal("0000000000000000", New HEX64("0000000000000000").TwoComplement)
        Assert.Equal("00001010", A.ToBinary)
        ' Each byte pair is read as a character code, so 0x41 and 0x42 give "AB".
        Assert.Equal("AB", New HEX64("4142").ToChar)
        Assert.Equal("0x0A", A.Formatted)
        ' Equality ignores letter case but not width: "a" pads to the one byte 0A and matches,
        ' while "000A", two bytes wide, does not.
        Assert.True(A = New HEX64("a"))
        Assert.True(A <> New HEX64("000A"))
    End Sub

    <Fact>
    Public Sub DataIsSplitAndCountedByFormatAndRangesIncludeTheirBorders()
        ' In HEX format spaces are ignored and the text is cut into digit pairs with a trailing
        ' odd digit dropped, so "0A1B5" gives 0A and 1B and DataLength counts 2.
        Assert.Equal({"0A", "1B"}, DataSplitter("0A 1B", DataFormat.HEX))
        Assert.Equal({"0A", "1B"}, DataSplitter("0A1B5", DataFormat.HEX))
        Assert.Equal(2UI, DataLength("0A1B5", DataFormat.HEX))
        ' INT items are split at spaces and may have any number of digits. ASCII text splits into
        ' single characters, and empty text gives no items.
        Assert.Equal({"12", "345"}, DataSplitter("12 345", DataFormat.INT))
        Assert.Equal(2UI, DataLength("12 345", DataFormat.INT))
        Assert.Equal({"a", "b"}, DataSplitter("ab", DataFormat.ASCII))
        Assert.Empty(DataSplitter("", DataFormat.ASCII))
        Assert.True(CheckFormat("a"c, DataFormat.HEX))
        Assert.False(CheckFormat("A"c, DataFormat.HEX))
        Assert.False(CheckFormat("a"c, DataFormat.INT))
        ' InRangeHEX takes low, high and value and includes the top border 0x1F but not 0x20. With
        ' the borders given high-first, even 0x15 is refused.
        Assert.True(Operators.InRangeHEX("10", "1F", "1F"))
        Assert.False(Operators.InRangeHEX("10", "1F", "20"))
        Assert.False(Operators.InRangeHEX("1F", "10", "15"))
    End Sub

    <Fact>
    Public Sub SettingsAreFoundByNameAndGroupAndAnUpdateRewritesTheFile()
        ' A # line describes the entry below it, a group name stands alone, and its parameters
        ' follow as tab-indented "name : value" lines.
        Dim Name As String = TempFile("#first device", "DEVICE", vbTab & "PN : ONE", vbTab & "SIZE : 100",
                                      "DEVICE", vbTab & "PN : TWO", vbTab & "SIZE : 200", "#the rate", "RATE : 9600")
        Dim Conf As New settings(Name)
        Conf.ReadParameters()
        ' The 7 entries are two DEVICE groups of three (group line, PN, SIZE) plus RATE, with
        ' comment lines not counted.
        Assert.Equal(7UI, Conf.Count())
        Assert.Equal("9600", Conf.GetParameter("RATE").Value)
        Assert.Equal("the rate", Conf.GetParameter("RATE").Description)
        ' An unknown name gives the text "NULL" rather than failing.
        Assert.Equal("NULL", Conf.GetParameter("MISSING").Value)
        ' Repeated groups are indexed from zero, so index 1 is the second DEVICE. GetGroupIndex
        ' finds the group holding PN = TWO and gives -1 when none does.
        Assert.Equal("200", Conf.GetParameter("SIZE", "DEVICE", 1).Value)
        Assert.Equal(2UI, Conf.GetGroupCount("DEVICE"))
        Assert.Equal(1L, Conf.GetGroupIndex("PN", "TWO", "DEVICE"))
        Assert.Equal(-1L, Conf.GetGroupIndex("PN", "THREE", "DEVICE"))

        ' Each update rewrites the file, so a fresh reader sees both changes, the untouched first
        ' group, the same count and the # descriptions.
        Conf.UpdateParameter("SIZE", "300", "DEVICE", 1)
        Conf.UpdateParameter("RATE", "19200")
        Dim Again As New settings(Name)
        Again.ReadParameters()
        Assert.Equal(7UI, Again.Count())
        Assert.Equal("100", Again.GetParameter("SIZE", "DEVICE", 0).Value)
        Assert.Equal("300", Again.GetParameter("SIZE", "DEVICE", 1).Value)
        Assert.Equal("19200", Again.GetParameter("RATE").Value)
        Assert.Equal("first device", Again.GetParameter("DEVICE").Description)
    End Sub

    <Fact>
    Public Sub GroupsAndParametersAreWrittenWithTheChosenSeparators()
        Dim Name As String = Path.GetTempFileName()
        Dim Conf As New settings()
        Conf.Open(Name)
        Conf.SetParameterSeparator("=")
        Conf.SetDescriptionSeparator(";")
        Conf.WriteGroup("NETWORK", "the port")
        Conf.WriteParameter("data_rate", "1200", "bits per second")
        ' Each write opens with an empty line and puts the description first, after the
        ' description separator. Parameters are tab-indented, with spaces around the parameter
        ' separator.
        Assert.Equal({"", ";the port", "NETWORK", "", vbTab & ";bits per second", vbTab & "data_rate = 1200"}, File.ReadAllLines(Name))
        Conf.ReadParameters()
        Assert.Equal("1200", Conf.GetParameter("data_rate").Value)
        Assert.Equal("bits per second", Conf.GetParameter("data_rate").Description)
    End Sub

    <Fact>
    Public Sub IntelHexChecksumsImportAndExportFollowTheRecordTypes()
        ' The checksum is the two's complement of the byte sum's low byte: 03+00+30+00+02+33+7A =
        ' 0xE2, and 0x100 - 0xE2 = 0x1E. FF+01 = 0x100 has low byte 00, which stays 00.
        Assert.Equal("1E", intelhex.Services.DataChecksum("0300300002337A"))
        Assert.Equal("00", intelhex.Services.DataChecksum("FF01"))

        Dim Import As New intelhex.Import()
        ' The type 04 record sets the upper address 0x00F0, so data at 0010 lands at 0xF00010. The
        ' empty line and the record after the end record add nothing, which leaves 4 bytes.
        Import.OpenFile(TempFile(":0200000400F00A", "", ":040010001122334442", ":00000001FF", ":0100000012ED"))
        Assert.Equal(4UI, Import.GetMemorySize())
        Assert.Equal("F00010", Import.GetData(0).address)
        Assert.Equal("44", Import.GetData(3).data)

        ' Addresses of three and five digits are padded to the four-digit fields.
        Dim Cells As New List(Of intelhex.Memory.cell)
        ' Cells 0 to 15 hold 00 to 0F at 0x800 to 0x80F, and cells 16 to 31 hold AA at 0x10000 to
        ' 0x1000F, so the export must cross a 64K boundary.
        For n As Integer = 0 To 31
            Cells.Add(New intelhex.Memory.cell With {.address = Hex(If(n < 16, &H800 + n, &H10000 + n - 16)), .data = If(n < 16, Conversions.IntToHex(CULng(n)), "AA")})
        Next
        Dim Exported As String = Path.GetTempFileName()
        Call New intelhex.Export().ExportData(Exported, Cells)
        ' Crossing to 0x10000 emits a type 04 record of upper address 0001, whose checksum is
        ' 0x100 - (02+04+00+01) = 0xF9. The AA row then restarts at offset 0000.
        Assert.Equal({":10080000000102030405060708090A0B0C0D0E0F70", ":020000040001F9", ":10000000AAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAA50", ":00000001FF"}, File.ReadAllLines(Exported))
    End Sub

    ''' <summary>
    ''' Fills a packet the way Bootloader.ReadCommand does, from the bytes of one reply.
    ''' </summary>
    Private Shared Function Reply(ByVal Frame As String) As DataPacket
        ' A frame holds two header bytes, an info count, the info bytes, a data count, the data
        ' bytes and two CRC bytes. The CRC is always taken from the last two, whatever the counts
        ' say.
        Dim Bytes As String() = Frame.Split(" "c)
        Dim Packet As New DataPacket()
        Packet.AppendHeader(Bytes(0))
        Packet.AppendHeader(Bytes(1))
        Packet.SetInfoBytesCounter(Bytes(2))
        Dim n As Integer = 3
        Do While n < 3 + Packet.GetInfoBytesCounter()
            Packet.AppendInfo(Bytes(n))
            n += 1
        Loop
        Packet.SetDataBytesCounter(Bytes(n))
        For Each Data As String In Bytes.Skip(n + 1).Take(Packet.GetDataBytesCounter())
            Packet.AppendData(Data)
        Next
        Packet.AppendCRC(Bytes(Bytes.Length - 2))
        Packet.AppendCRC(Bytes(Bytes.Length - 1))
        Return Packet
    End Function

    <Fact>
    Public Sub ReplyCheckRefusesBadHeadersChecksumsAndStatusesAndReportsLockedCommands()
        Dim Parser As New DataParser()
        Dim Locked As New List(Of String)
        AddHandler Parser.EventCommandLocked, Sub(Command) Locked.Add(Command)

        ' The CRC 00 5D is the sum of every byte after the header:
        ' 02+17+00+07+00+01+01+00+1A+20+01 = 0x5D.
        Dim Good As DataPacket = Reply("AA AA 02 17 00 07 00 01 01 00 1A 20 01 00 5D")
        ' ParseData gives False for an accepted reply and True for a refused one.
        Assert.False(Parser.ParseData(Good))
        Assert.Equal({"00", "01", "01", "00", "1A", "20", "01"}, Good.GetDataList())
        ' Each frame below has one fault: the header AA AB, or a CRC of 14 where the sum
        ' 02+10+00+01+00 is 0x13, or a second info byte of 02 with a correct sum of 0x15.
        Assert.True(Parser.ParseData(Reply("AA AB 02 10 00 01 00 00 13")))
        Assert.True(Parser.ParseData(Reply("AA AA 02 10 00 01 00 00 14")))
        Assert.True(Parser.ParseData(Reply("AA AA 02 10 02 01 00 00 15")))
        Assert.Empty(Locked)
        ' Of these statuses only 01 raises EventCommandLocked, passing the first info byte, the
        ' command 10.
        Assert.True(Parser.ParseData(Reply("AA AA 02 10 01 01 00 00 14")))
        Assert.Equal({"10"}, Locked)
    End Sub

    <Fact>
    Public Sub RepliesWithoutDataAndAfterAFrameCutShortAreRead()
        Dim HostEnd As String = Path.Combine(Path.GetTempPath(), "ltboot-host"), DeviceEnd As String = Path.Combine(Path.GetTempPath(), "ltboot-device")
        ' Links left by an earlier run are removed first, or the wait below could pass before
        ' socat makes new ones. Deleting a missing file does not throw.
        Array.ForEach({HostEnd, DeviceEnd}, AddressOf File.Delete)
        Dim Socat As Process = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & HostEnd & " pty,raw,echo=0,link=" & DeviceEnd) With {.UseShellExecute = False})
        Try
            Do Until File.Exists(HostEnd) And File.Exists(DeviceEnd)
                Threading.Thread.Sleep(50)
            Loop
            Dim Loader As New Bootloader(HostEnd, 115200, "")
            Dim Device As New IO.Ports.SerialPort(DeviceEnd, 115200)
            Device.Open()
            Loader.SetReadTimeOut(500)
            ' This reply has a data count of 0 and a CRC of 00 14, which is 02+12+00+00.
            Device.Write({&HAA, &HAA, 2, &H12, 0, 0, 0, &H14}, 0, 8)
            Assert.False(Loader.Analyzer.ParseData(Loader.ReadCommand()))

            ' Only four bytes of a frame arrive, so the read runs into the 500 ms timeout.
            Device.Write({&HAA, &HAA, 2, &H10}, 0, 4)
            Assert.Throws(Of TimeoutException)(Function() Loader.ReadCommand())
            ' After that timeout the next whole frame must still be read: CRC 00 6D =
            ' 02+10+00+01+5A.
            Device.Write({&HAA, &HAA, 2, &H10, 0, 1, &H5A, 0, &H6D}, 0, 9)
            Assert.Equal({"5A"}, Loader.ReadCommand().GetDataList())
            Device.Close()
            Loader.PortClose()
        Finally
            ' Finally stops socat even when an assertion fails.
            Socat.Kill()
        End Try
    End Sub
End Class
