/*
 * Loads an Intel HEX text file into a list of cells, one per data byte, each holding the byte's
 * absolute address and its two hex digits. OpenFile reads each nonblank line, checks its checksum,
 * and pulls out the length, type, offset and data with the fixed-position helpers. Type-04 records
 * set the upper address bits that later type-00 records build on, and a type-01 record ends the
 * read. GetData and GetMemorySize then read the list by position.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Microsoft.VisualBasic;
using System.Runtime.CompilerServices;
using dmath;

namespace intelhex
{
    public class Import
    {
        /// <summary>
        /// Cells in the order their bytes appear in the file; OpenFile does not clear it, so each
        /// call appends.
        /// </summary>
        List<Memory.cell> FLASH;
        /// <summary>
        /// Scratch cell reused for every byte; because cell is a struct, FLASH.Add stores a copy.
        /// </summary>
        Memory.cell MemoryCell;

        const ushort RECORD_TYPE_0 = 0;
        const ushort RECORD_TYPE_1 = 1;
        const ushort RECORD_TYPE_4 = 4;

        UInt32 base_address;

        public Import()
        {
            FLASH = new List<Memory.cell>();
            MemoryCell = new Memory.cell();
            base_address = 0;
        }

        /// <summary>
        /// Sums every byte pair between the leading colon and the trailing checksum, then compares
        /// the last two digits of the sum's TwoComplement with the checksum field. For example,
        /// bytes 01 00 00 00 41 sum to 0x42, so a valid record ends in BE. On a mismatch it shows a
        /// message naming the line.
        /// </summary>
        private bool CheckChecksumRecord(string DataLine, ushort LineCounter) {
            bool result;
            string TempString = "";
            ushort i;

            HEX64 expectedChecksum = new HEX64("00");
            HEX64 receivedChecksum = new HEX64("00");
            HEX64 hexAccu = new HEX64("00");

            TempString = DataLine;

            receivedChecksum.Value = Strings.Right(TempString, 2);
            TempString = Strings.Left(TempString, TempString.Length - 2);
            TempString = Strings.Right(TempString, TempString.Length - 1);

            for (i = 1; i <= Math.Round(TempString.Length / 2.0); i++)
            {
                hexAccu += dmath.Conversions.HexToUInt64(Strings.Right(Strings.Left(TempString, i * 2), 2));
            }

            expectedChecksum.Value = Strings.Right(hexAccu.TwoComplement, 2);

            if (expectedChecksum == receivedChecksum)
            {
                result = true;
            }
            else {
                Interaction.MsgBox("A checksum error has been found in line " + Conversion.Str(LineCounter) + ". The expected value was " + expectedChecksum.Value + " while " + receivedChecksum.Value + " has been found. It is reccomended that you do not use the imported file until you correct the error.", MsgBoxStyle.Critical, "Error");
                result = false;
            }

            return result;
        }

        /// <summary>
        /// Characters 2 and 3, right after the colon, hold the data byte count.
        /// </summary>
        private ushort GetRecordLength(string DataLine)
        {
            DataLine = Strings.Left(DataLine, 3);
            DataLine = Strings.Right(DataLine, 2);

            return dmath.Conversions.HexToUInt16(DataLine);
        }

        /// <summary>
        /// Characters 8 and 9 hold the record type.
        /// </summary>
        private ushort GetRecordType(string DataLine)
        {
            DataLine = Strings.Left(DataLine, 9);
            DataLine = Strings.Right(DataLine, 2);

            return dmath.Conversions.HexToUInt16(DataLine);
        }

        /// <summary>
        /// Characters 4 to 7 hold the 16-bit load offset.
        /// </summary>
        private UInt32 GetAddressOffset(string DataLine)
        {
            DataLine = Strings.Left(DataLine, 7);
            DataLine = Strings.Right(DataLine, 4);

            return dmath.Conversions.HexToUInt32(DataLine);
        }

        /// <summary>
        /// Characters 10 to 13 are the first two data bytes, which in a type-04 record give the
        /// upper address bits.
        /// </summary>
        private UInt32 GetAddressExtended(string DataLine)
        {
            DataLine = Strings.Left(DataLine, 13);
            DataLine = Strings.Right(DataLine, 4);

            return dmath.Conversions.HexToUInt32(DataLine);
        }

        /// <summary>
        /// Drops the nine-character header (colon, count, offset, type) and the two checksum
        /// digits, leaving only data.
        /// </summary>
        private string GetDataRecord(string DataLine) {
            string BufferString = Strings.Right(DataLine, DataLine.Length - 9);
            return Strings.Left(BufferString, BufferString.Length - 2);
        }
        
        /// <summary>
        /// BytePosition is zero-based: position 2 returns characters 5 and 6.
        /// </summary>
        private string GetDataByte(string DataLine, ushort BytePosition) {
            return Strings.Right(Strings.Left(DataLine, (BytePosition + 1) * 2), 2);
        }

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        public void OpenFile(string FileName)
        {
            string DataLine;
            ushort DataLineLength;
            ushort DataRecordType;

            UInt32 DATA_BASE_ADDRESS = 0;

            UInt32 DATA_ADDRESS = 0;
            string DATA_RECORD = "";

            ushort LineCounter = 0;

            FileSystem.FileOpen(1, FileName, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1);
            try {
                while (!FileSystem.EOF(1)) {
                    DataLine = FileSystem.LineInput(1);
                    LineCounter++;
                
                    // Surrounding whitespace is removed so the fixed character positions line up
                    // with the colon.
                    DataLine = Strings.Trim(DataLine);

                    if (String.Compare(DataLine, "", false) != 0) {
                        CheckChecksumRecord(DataLine, LineCounter);

                        DataLineLength = GetRecordLength(DataLine);
                        DataRecordType = GetRecordType(DataLine);

                        DATA_ADDRESS = GetAddressOffset(DataLine);
                        DATA_RECORD = GetDataRecord(DataLine);

                        // EOF detected - lets exit from import function
                        if (DataRecordType == RECORD_TYPE_1) {
                            break;
                        }

                        // normal intelhex data record
                        if (DataRecordType == RECORD_TYPE_0) {
                            // The upper bits times 0x10000 plus the offset; for example, base
                            // 0x0001 and offset 0x0010 give 0x10010.
                            base_address = DATA_BASE_ADDRESS * dmath.Conversions.HexToUInt32("10000") + DATA_ADDRESS;
                            // Each byte gets its own cell, addressed as base_address plus its
                            // index in the record.
                            for (int i = 0; i <= DataLineLength - 1; i++)
                            {
                                MemoryCell.address = dmath.Conversions.IntToHex((ulong)(base_address + i), "");
                                MemoryCell.data = GetDataByte(DATA_RECORD, (ushort)i);

                                FLASH.Add(MemoryCell);
                            }
                        }

                        // extended intelhex address
                        if (DataRecordType == RECORD_TYPE_4)
                        {
                            // Applies only to data records after it; the base starts at 0 on each
                            // call.
                            DATA_BASE_ADDRESS = GetAddressExtended(DataLine);
                        }
                    }
                }
            }
            finally {
                FileSystem.FileClose(1);
            }
        }

        /// <summary>
        /// DataAddress is a position in FLASH, in load order, not a device address; an index at or
        /// past GetMemorySize throws.
        /// </summary>
        public Memory.cell GetData(UInt32 DataAddress)
        {
            Memory.cell MemoryCell = new Memory.cell();

            MemoryCell.address = FLASH[(int)DataAddress].address;
            MemoryCell.data = FLASH[(int)DataAddress].data;

            return MemoryCell;
        }

        public UInt32 GetMemorySize() {
            return (UInt32)FLASH.Count;
        }
    }
}
