/*
 * Counts and splits message text in one of three formats chosen by the nested DataFormat enum, and
 * checks single characters against a format. DataLength and DataSplitter dispatch to a pair of
 * private helpers per format: ASCII works per character, INT per space-separated token, and HEX
 * per two-character pair. CheckFormat stands apart and works on character codes.
 */
using Microsoft.VisualBasic;
using System;
using System.Collections.Generic;
namespace dmath {
    [Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute()]
    public sealed class Services {
        
        public static uint DataLength(string Data, DataFormat DataFormat)
        {
            // The helper's count is narrowed to ushort with checked, so more than 65535 items
            // throws OverflowException; a format outside the three enum values returns 0.
            ushort Length = 0;

            if ((DataFormat == DataFormat.ASCII)) {
                Length = checked((ushort)(ComputeMessageLength_ASCII(Data)));
            }
            if ((DataFormat == DataFormat.HEX)) {
                Length = checked((ushort)(ComputeMessageLength_Hex(Data)));
            }
            if ((DataFormat == DataFormat.INT)) {
                Length = checked((ushort)(ComputeMessageLength_Int(Data)));
            }
            return Length;
        }
            
        public static List<string> DataSplitter(string Data, DataFormat DataFormat)
        {
            // A format outside the enum values returns this empty list.
            List<string> SplittedData = new List<string>();

            if ((DataFormat == DataFormat.ASCII)) {
                SplittedData = SplitMessage_ASCII(Data);
            }
            if ((DataFormat == DataFormat.HEX)) {
                SplittedData = SplitMessage_Hex(Data);
            }
            if ((DataFormat == DataFormat.INT)) {
                SplittedData = SplitMessage_Int(Data);
            }
            return SplittedData;
        }
        public static bool CheckFormat(char Data, DataFormat DataFormat)
        {
            bool Status = false;
            // The checks below compare character codes: 48 to 57 are '0' to '9', and 97 to 102 are
            // 'a' to 'f'.
            short DataNumeric = checked((short)Strings.Asc(Data));

            if ((DataFormat == DataFormat.ASCII)) {
                if ((DataNumeric < 256)) {
                    Status = true;
                }
                else {
                    Status = false;
                }
            }
            else if ((DataFormat == DataFormat.HEX)) {
                // A character is rejected only if it is neither a digit nor 'a' to 'f' and its
                // code is above 32, so only those characters and codes of 32 or below (space and
                // control characters) pass; 'g' (103) returns false.
                if (((((DataNumeric > 57) 
                            | (DataNumeric < 48)) 
                            & ((DataNumeric < 97) 
                            | (DataNumeric > 102))) 
                            & (DataNumeric > 32))) {
                    Status = false;
                }
                else {
                    Status = true;
                }
            }
            else if ((DataFormat == DataFormat.INT)) {
                // Same rule without the letters: digits and codes up to 32 pass, so '-' (45)
                // fails.
                if ((((DataNumeric > 57) 
                            | (DataNumeric < 48)) 
                            & (DataNumeric > 32))) {
                    Status = false;
                }
                else {
                    Status = true;
                }
            }
            else {
                Status = false;
            }
            return Status;
        }

        private static List<string> SplitMessage_ASCII(string Data)
        {
            List<string> SplittedData = new List<string>();

            {
                uint loopTo = checked((uint)Data.Length);
                for (uint i = 0; (i 
                            < loopTo); i++) {
                    // One entry per character, spaces included, with no trimming.
                    SplittedData.Add(Data[(int)i].ToString());
                }
            }
            return SplittedData;
        }

        private static List<string> SplitMessage_Int(string Data)
        {
            List<string> SplittedData = new List<string>();

            string Data_Buffer = "";
            string Data_Temp = "";

            Data = Strings.Trim(Data);

            {
                uint loopTo = checked((uint)Data.Length);
                // The loop runs one past the last index. For other i, Right(..., Length minus i)
                // is the suffix from index i, so Left(..., 1) is the character at i. At i equal to
                // Length the read is "", and appending it changes nothing.
                for (uint i = 0; (i 
                            <= loopTo); i++) {
                    Data_Temp = Strings.Left(Strings.Right(Strings.Trim(Data), checked((int)(Data.Length - i))), 1);
                    // Only the space character separates tokens, and runs of spaces produce no
                    // empty entries, so "12  34 5" splits into "12", "34" and "5".
                    if ((Data_Temp != " ")) {
                        Data_Buffer = (Data_Buffer + Data_Temp);
                    }
                    else if ((Data_Buffer.Length > 0)) {
                        SplittedData.Add(Data_Buffer);
                        Data_Buffer = "";
                    }
                }
            }
            // The last token has no space after it, so it is added here; an empty or all-space
            // input yields a single "".
            SplittedData.Add(Data_Buffer);
            return SplittedData;
        }

        private static List<string> SplitMessage_Hex(string Data)
        {
            List<string> SplittedData = new List<string>();

            string RemainingData = Data;
            RemainingData = Strings.Trim(RemainingData);
            {
                uint loopTo = checked((uint)RemainingData.Length);
                for (uint i = 1; (i 
                            <= loopTo); i++) {
                    string ReadingData = Strings.Left(RemainingData, 2);
                    // Trimming the two characters means a pair broken by a space, such as "A B",
                    // has length 1 and is skipped instead of added.
                    ReadingData = Strings.Trim(ReadingData);
                    if ((ReadingData.Length == 2)) {
                        SplittedData.Add(ReadingData);
                    }
                    // Fewer than two characters left means the text is used up, so "ABC" yields
                    // "AB" and the lone "C" is dropped. Each pass removes at least two characters,
                    // so this break ends the loop before the length bound does.
                    if ((RemainingData.Length < 2)) {
                        // If we attempted to read less than 2 chat, we ended the execution
                        break;
                    }
                    RemainingData = Strings.Right(RemainingData, (RemainingData.Length - 2));
                    // Trimming after each cut skips single spaces between pairs, so "0A 1B2C"
                    // yields "0A", "1B" and "2C".
                    RemainingData = Strings.Trim(RemainingData);
                }
            }
            return SplittedData;
        }

        private static ulong ComputeMessageLength_ASCII(string Data)
        {
            return (ulong)Data.Length;
        }

        private static ulong ComputeMessageLength_Int(string Data)
        {
            ulong RealStringLength = 0;
            
            int i = 0;
            bool Data_Encountered = false;

            // Every character of the trimmed text is visited, followed by one final empty read.
            // While Data.Length minus i exceeds the trimmed length, Right returns the whole
            // trimmed text, so its first character repeats. Data_Encountered makes each run of
            // spaces count once.
            for (i = 0; (i <= Data.Length); i++) {
                if ((Strings.Left(Strings.Right(Strings.Trim(Data), (Data.Length - i)), 1) == " ")) {
                    if (!Data_Encountered)
                    {
                        RealStringLength++;
                        Data_Encountered = true;
                    }
                }
                else {
                    Data_Encountered = false;
                }
            }
            // The token count is one more than the space runs: "12  34 5" has two runs and counts
            // 3. An empty string counts 0, and all-space text counts 1.
            if ((Data.Length > 0)) {
                RealStringLength++;
            }
            return RealStringLength;
        }
        
        private static ulong ComputeMessageLength_Hex(string Data)
        {
            string RemainingData = Data;

            RemainingData = Strings.Trim(RemainingData);

            int Length = RemainingData.Length;
            int ExpectedMsgLgth = 0;

            {
                uint loopTo = (uint)Length;
                // Same walk as SplitMessage_Hex, counting the pairs it would add instead of
                // storing them.
                for (uint i = 1; i <= loopTo; i++) {
                    if ((Strings.Trim(Strings.Left(RemainingData, 2)).Length == 2)) {
                        ExpectedMsgLgth += 1;
                    }
                    if ((RemainingData.Length < 2)) {
                        // If we attempted to read less than 2 chat, we ended the execution
                        break;
                    }
                    RemainingData = Strings.Right(RemainingData, (RemainingData.Length - 2));
                    RemainingData = Strings.Trim(RemainingData);
                }
            }
            return (ulong)ExpectedMsgLgth;
        }
    
        /// <summary>
        /// DataLength and DataSplitter return 0 and an empty list for any value outside these
        /// three.
        /// </summary>
        public enum DataFormat
        {
            HEX = 0,
            INT = 1,
            ASCII = 2,
        }
    }
}
