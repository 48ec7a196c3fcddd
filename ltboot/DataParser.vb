''' <summary>
''' Checks a reply of the bootloader. The reply's info holds the command answered and a status:
''' 00 done, 01 refused because the bootloader is locked, anything else failed.
''' </summary>
Public Class DataParser
    Private Const REPLY_HEADER As String = "AA AA"
    Private Const STATUS_DONE As String = "00"
    Private Const STATUS_LOCKED As String = "01"

    Public Event EventCommandLocked(ByVal Command As String)

    ''' <summary>
    ''' Returns True when the reply is bad: wrong header, wrong checksum (the 16-bit sum of every
    ''' byte from the info counter to the last data byte) or a status other than done.
    ''' </summary>
    Function ParseData(ByVal Packet As DataPacket) As Boolean
        Dim Sum As UInt32 = dmath.Conversions.HexToUInt32(Packet.InfoCounter) + dmath.Conversions.HexToUInt32(Packet.DataCounter)
        For Each Value As String In Packet.Info
            Sum += dmath.Conversions.HexToUInt32(Value)
        Next
        For Each Value As String In Packet.Data
            Sum += dmath.Conversions.HexToUInt32(Value)
        Next

        If String.Join(" ", Packet.Header) <> REPLY_HEADER Then Return True
        If dmath.Conversions.HexToUInt32(String.Join("", Packet.CRC)) <> (Sum And &HFFFF) Then Return True
        If Packet.Info.Count < 2 Then Return True

        If Packet.Info(1) = STATUS_LOCKED Then RaiseEvent EventCommandLocked(Packet.Info(0))
        Return Packet.Info(1) <> STATUS_DONE
    End Function
End Class
