''' <summary>
''' One frame read from the bootloader by ReadCommand, each byte kept as two-digit hex text:
''' header, info counter, info, data counter, data and the two CRC bytes.
''' </summary>
Public Class DataPacket
    Friend ReadOnly Header As New List(Of String)
    Friend InfoCounter As String = "00"
    Friend ReadOnly Info As New List(Of String)
    Friend DataCounter As String = "00"
    Friend ReadOnly Data As New List(Of String)
    Friend ReadOnly CRC As New List(Of String)

    Sub AppendHeader(ByVal Value As String)
        Header.Add(Value)
    End Sub

    Sub SetInfoBytesCounter(ByVal Value As String)
        InfoCounter = Value
    End Sub

    Function GetInfoBytesCounter() As UInt16
        Return dmath.Conversions.HexToUInt16(InfoCounter)
    End Function

    Sub AppendInfo(ByVal Value As String)
        Info.Add(Value)
    End Sub

    Sub SetDataBytesCounter(ByVal Value As String)
        DataCounter = Value
    End Sub

    Function GetDataBytesCounter() As UInt16
        Return dmath.Conversions.HexToUInt16(DataCounter)
    End Function

    Sub AppendData(ByVal Value As String)
        Data.Add(Value)
    End Sub

    Sub AppendCRC(ByVal Value As String)
        CRC.Add(Value)
    End Sub

    Function GetData(ByVal Index As Integer) As String
        Return Data(Index)
    End Function

    Function GetDataList() As List(Of String)
        Return New List(Of String)(Data)
    End Function
End Class
