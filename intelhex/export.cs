using System;
using System.Collections.Generic;
using System.Linq;
using dmath;
using Microsoft.VisualBasic;
using System.Runtime.CompilerServices;

namespace intelhex
{
    public class Export
    {
        const ushort NumberOfBytesPerLine = 16;
        const string HEX_RECORD_TYPE_DATA = "00";
        const string HEX_RECORD_TYPE_EOF = "01";
        const string HEX_RECORD_TYPE_EXTENDED_LINEAR_ADDRESS = "04";

        public Export() {
        }

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        public void ExportData(string FileName, List<Memory.cell> MemoryRange)
        {
            UInt32 MemoryAddress = 0;
            string TemporaryMemoryBytes = "";
            string MemoryAddress16b;
            string MemoryAddress16b_prev = "";
            string intelhexLine;
            string EmptyLine = "";
            int j = 0;

            // Builds the text of a blank line, sixteen "FF" bytes, to compare each line against.
            do {
                EmptyLine = EmptyLine + "FF";
                j++;
            } while (j <= NumberOfBytesPerLine - 1);

            FileSystem.FileOpen(1, FileName, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1);
            try {
                // start from address 0x0000
                for (MemoryAddress = 0; MemoryAddress <= MemoryRange.Count - 1; MemoryAddress += NumberOfBytesPerLine)
                {
                    string AddressHEX;

                    // read 16-bit Flash address
                    AddressHEX = MemoryRange[(int)MemoryAddress].address;

                    // 1-byte fill-up
                    if (AddressHEX.Length < 4)
                    {
                        // A shorter address is padded with leading zeros so the offset field has four
                        // digits.
                        AddressHEX = AddressHEX.PadLeft(4, '0');
                    }

                    TemporaryMemoryBytes = "";
                    for (j = 0; j <= NumberOfBytesPerLine - 1; j++) {
                        TemporaryMemoryBytes = TemporaryMemoryBytes + MemoryRange[(int)(MemoryAddress + j)].data;
                    }

                    // check if the current line is empty (all bytes equall to 0xFF)
                    if (String.Compare(TemporaryMemoryBytes, EmptyLine, false) != 0)
                    {
                        // check if address is greater than 0xFFFF
                        if (AddressHEX.Length > 4)
                        {
                            // get the 16 most significant bits
                            MemoryAddress16b = Strings.Left(AddressHEX, AddressHEX.Length - 4);

                            // 1-byte fill-up
                            if (MemoryAddress16b.Length < 4)
                            {
                                // Pads the upper address to four digits for the extended record.
                                MemoryAddress16b = MemoryAddress16b.PadLeft(4, '0');
                            }

                            string tempString = "";

                            // check if the most significant address bits have changed
                            if (String.Compare(MemoryAddress16b, MemoryAddress16b_prev, false) != 0)
                            {
                                // insert the extended linear address intelhex record
                                tempString = "02000004" + MemoryAddress16b;
                                FileSystem.PrintLine(1, ":" + tempString + Services.DataChecksum(tempString));
                            }

                            MemoryAddress16b_prev = MemoryAddress16b;

                            // get the 16 least significant bits
                            AddressHEX = Strings.Right(AddressHEX, 4);
                        }

                        // Count 10 hex, four-digit offset, type 00, then the sixteen data bytes.
                        TemporaryMemoryBytes = dmath.Conversions.IntToHex(NumberOfBytesPerLine, "") + AddressHEX + HEX_RECORD_TYPE_DATA + TemporaryMemoryBytes;
                        intelhexLine = Services.DataChecksum(TemporaryMemoryBytes);

                        FileSystem.PrintLine(1, ":" + TemporaryMemoryBytes + intelhexLine);
                    }

                }

                // print end of file record
                FileSystem.PrintLine(1, ":00000001FF");
            }
            finally {
                FileSystem.FileClose(1);
            }
        }
    }
}
