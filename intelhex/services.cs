/*
 * Computes an Intel HEX record checksum: DataChecksum splits the hex string with the dmath
 * splitter, adds the pieces in a 32-bit total and returns the TwoComplement of that total's last
 * two digits.
 */
using System;
using System.Collections.Generic;
using dmath;
using Microsoft.VisualBasic;

namespace intelhex
{
    public static class Services
    {
        public static string DataChecksum(string data)
        {
            HEX64 dataChecksum = new HEX64();
            UInt32 tempValue = 0;
            List<string> dataList = new List<string>();

            dataList = dmath.Services.DataSplitter(data, dmath.Services.DataFormat.HEX);
            tempValue = 0;

            for (int i = 0; i <= dataList.Count - 1; i++) {
                tempValue += dmath.Conversions.HexToUInt32(dataList[i]);
            }

            dataChecksum.Value = dmath.Conversions.IntToHex(tempValue, "");
            // Keeping two digits limits the sum to its low byte, so 0x142 becomes 42.
            dataChecksum.Value = Strings.Right(dataChecksum.Formatted, 2);

            return dataChecksum.TwoComplement;
        }
    }
}
