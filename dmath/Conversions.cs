/*
 * Converts between unsigned integers and hexadecimal text. The HexTo methods trim the text and
 * treat an empty string as "00". They strip leading "H"/"h" and "0x"/"0X" markers, then pass the
 * rest to Convert with base 16, which throws FormatException for a non-hex character and
 * OverflowException when the value is too wide for the target type. The ToHex methods go the other
 * way through Conversion.Hex, padding with zeros to an even digit count or to a fixed width. HEX64
 * and Operators parse their text through these methods.
 */
using Microsoft.VisualBasic;
using System;
namespace dmath {
    
    
    [Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute()]
    public sealed class Conversions {

        public static ushort HexToUInt16(string HexValue)
        {
            // Trim comes before the prefix checks so that " 0x1F " is recognised; an empty or
            // all-space string becomes "00" and parses to 0 instead of throwing.
            HexValue = Strings.Trim(HexValue);
            if ((HexValue == "")) {
                HexValue = "00";
            }
            // The "H" and "h" checks run one after the other and before the "0x" checks, so "Hh1F"
            // loses both letters and "H0x1F" is reduced to "1F".
            if ((Strings.Left(HexValue, 1) == "H")) {
                HexValue = Strings.Right(HexValue, (HexValue.Length - 1));
            }
            if ((Strings.Left(HexValue, 1) == "h")) {
                HexValue = Strings.Right(HexValue, (HexValue.Length - 1));
            }
            if ((Strings.Left(HexValue, 2) == "0x")) {
                HexValue = Strings.Right(HexValue, (HexValue.Length - 2));
            }
            if ((Strings.Left(HexValue, 2) == "0X")) {
                HexValue = Strings.Right(HexValue, (HexValue.Length - 2));
            }
            // Anything above "FFFF" throws OverflowException here.
            return Convert.ToUInt16(HexValue, 16);
        }

        public static uint HexToUInt32(string HexValue)
        {
            HexValue = Strings.Trim(HexValue);
            if ((HexValue == "")) {
                HexValue = "00";
            }
            if ((Strings.Left(HexValue, 1) == "H")) {
                HexValue = Strings.Right(HexValue, (HexValue.Length - 1));
            }
            if ((Strings.Left(HexValue, 1) == "h")) {
                HexValue = Strings.Right(HexValue, (HexValue.Length - 1));
            }
            if ((Strings.Left(HexValue, 2) == "0x")) {
                HexValue = Strings.Right(HexValue, (HexValue.Length - 2));
            }
            if ((Strings.Left(HexValue, 2) == "0X")) {
                HexValue = Strings.Right(HexValue, (HexValue.Length - 2));
            }
            // The limit for this width is "FFFFFFFF".
            return Convert.ToUInt32(HexValue, 16);
        }

        public static ulong HexToUInt64(string HexValue)
        {
            HexValue = Strings.Trim(HexValue);
            if ((HexValue == "")) {
                HexValue = "00";
            }
            if ((Strings.Left(HexValue, 1) == "H")) {
                HexValue = Strings.Right(HexValue, (HexValue.Length - 1));
            }
            if ((Strings.Left(HexValue, 1) == "h")) {
                HexValue = Strings.Right(HexValue, (HexValue.Length - 1));
            }
            if ((Strings.Left(HexValue, 2) == "0x")) {
                HexValue = Strings.Right(HexValue, (HexValue.Length - 2));
            }
            if ((Strings.Left(HexValue, 2) == "0X")) {
                HexValue = Strings.Right(HexValue, (HexValue.Length - 2));
            }
            // The limit is sixteen digits, "FFFFFFFFFFFFFFFF"; HEX64.ToInt and its operators rely
            // on this width.
            return Convert.ToUInt64(HexValue, 16);
        }

        public static string IntToHex(ulong IntValue, string AppendSymbol = "")
        {
            // Conversion.Hex gives upper-case digits without leading zeros, so an odd count gets
            // one zero: 0xABC gives "ABC" then "0ABC", and 0 gives "0" then "00".
            string Temp_Value = Conversion.Hex(IntValue);
            if (((Temp_Value.Length % 2) 
                        != 0)) {
                Temp_Value = ("0" + Temp_Value);
            }
            // The trimmed symbol goes in front of the digits, so IntToHex(255, " 0x ") returns
            // "0xFF".
            if ((Strings.Trim(AppendSymbol) != "")) {
                Temp_Value = (Strings.Trim(AppendSymbol) + Temp_Value);
            }
            return Temp_Value;
        }

        public static string UInt16ToHex8(ushort IntValue, string AppendSymbol = "")
        {
            string Temp_Value = Conversion.Hex(IntValue);
            if (((Temp_Value.Length % 2) 
                        != 0)) {
                Temp_Value = ("0" + Temp_Value);
            }
            if ((Strings.Trim(AppendSymbol) != "")) {
                Temp_Value = (Strings.Trim(AppendSymbol) + Temp_Value);
            }
            // Right keeps only the last two characters, the low byte's digits: 0x1234 gives "1234"
            // and then "34".
            return Strings.Right(Temp_Value, 2);
        }
        
        public static string UInt16ToHex16(ushort IntValue, string AppendSymbol = "")
        {
            string Temp_Value = Conversion.Hex(IntValue);
            int i = 0;
            // loopTo is the number of zeros missing up to four digits; for 0xA it is 3, giving
            // "000A", and for a four-digit value it is 0, so the loop body does not run.
            int loopTo = (4 - Temp_Value.Length);
            for (i = 1; (i 
                        <= loopTo); i++) {
                Temp_Value = ("0" + Temp_Value);
            }
            if ((Strings.Trim(AppendSymbol) != "")) {
                Temp_Value = (Strings.Trim(AppendSymbol) + Temp_Value);
            }
            // Right keeps the last four characters, the padded digits.
            return Strings.Right(Temp_Value, 4);
        }

        public static string UInt32ToHex32(uint IntValue, string AppendSymbol = "")
        {
            string Temp_Value = Conversion.Hex(IntValue);
            int i = 0;
            // Same padding as UInt16ToHex16 but to eight digits, so 0x1F gives "0000001F".
            int loopTo = (8 - Temp_Value.Length);
            for (i = 1; (i 
                        <= loopTo); i++) {
                Temp_Value = ("0" + Temp_Value);
            }
            if ((Strings.Trim(AppendSymbol) != "")) {
                Temp_Value = (Strings.Trim(AppendSymbol) + Temp_Value);
            }
            return Strings.Right(Temp_Value, 8);
        }

        public static string UInt64ToHex64(ulong IntValue, string AppendSymbol = "")
        {
            string Temp_Value = Conversion.Hex(IntValue);
            int i = 0;
            // Pads to sixteen digits, the full width of a ulong, so 1 gives "0000000000000001".
            int loopTo = (16 - Temp_Value.Length);
            for (i = 1; (i 
                        <= loopTo); i++) {
                Temp_Value = ("0" + Temp_Value);
            }
            if ((Strings.Trim(AppendSymbol) != "")) {
                Temp_Value = (Strings.Trim(AppendSymbol) + Temp_Value);
            }
            return Strings.Right(Temp_Value, 16);
        }
    }
}
