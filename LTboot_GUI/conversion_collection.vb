' Counts the hex digits of the highest address in a memory region: size parsed from hex, minus
' one, formatted back to hex, then measured; any failure, including a size of zero overflowing
' UInt32, returns 0.
Option Explicit On
Option Strict On

Imports dmath

Module conversion_collection

    Public Function ComputeAddressDigits(ByVal MemorySize As String) As UInt16

        Dim result As UInt16 = 0

        Try
            result = CType(IntToHex(CType(CType(HexToUInt32(MemorySize), Long) - 1, UInt32), "").Length, UInt16)
        Catch ex As Exception
        End Try

        Return result

    End Function

End Module
