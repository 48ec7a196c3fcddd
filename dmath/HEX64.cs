/*
 * Wraps a hexadecimal string and reads it as a number, as characters, as bits, and as one's and
 * two's complements, with arithmetic and comparison operators on top. The string constructor and
 * the Value setter normalise the text the same way: one prefix removed, upper case, and a leading
 * zero added when needed for an even digit count, so the text reads as whole bytes. Numeric work
 * goes through Conversions.HexToUInt64 and Conversions.IntToHex, so text with a non-hex character,
 * or a value too large for a ulong, throws when read as a number. The operators read their
 * operands through ToInt and return a new instance.
 */
using System;

namespace dmath
{
    public class HEX64
    {
        /// <summary>
        /// The parameterless constructor keeps this default "0" unpadded, unlike HEX64("0"), which
        /// stores "00".
        /// </summary>
        private string _Value = "0";

        /// <summary>
        /// Indexed by a digit's value 0 to 15 to give its four bits, most significant first.
        /// </summary>
        private string[] BinaryTable = new string[]
        {
            "0000",
            "0001",
            "0010",
            "0011",
            "0100",
            "0101",
            "0110",
            "0111",
            "1000",
            "1001",
            "1010",
            "1011",
            "1100",
            "1101",
            "1110",
            "1111"
        };

        /// <summary>
        /// Entry d is the digit 15 minus d, the per-digit one's complement: "A" (10) maps to "5".
        /// </summary>
        private string[] ComplementTable = new string[]
        {
            "F",
            "E",
            "D",
            "C",
            "B",
            "A",
            "9",
            "8",
            "7",
            "6",
            "5",
            "4",
            "3",
            "2",
            "1",
            "0"
        };

        private string RemoveSymbols(string HexValue)
        {
            string RealValue = "";

            HexValue = Microsoft.VisualBasic.Strings.Trim(HexValue);
            RealValue = HexValue;

            // Both checks test the trimmed input, not RealValue, so at most one prefix is removed:
            // "0x1F" and "h1F" become "1F", while "H0x1F" becomes "0x1F".
            if ((Microsoft.VisualBasic.Strings.Left(HexValue, 1) == "H") | (Microsoft.VisualBasic.Strings.Left(HexValue, 1) == "h")) {
                RealValue = Microsoft.VisualBasic.Strings.Right(HexValue, (HexValue.Length - 1));
            }

            if ((Microsoft.VisualBasic.Strings.Left(HexValue, 2) == "0x") | (Microsoft.VisualBasic.Strings.Left(HexValue, 2) == "0X")) {
                RealValue = Microsoft.VisualBasic.Strings.Right(HexValue, (HexValue.Length - 2));
            }

            return RealValue;
        }

        public HEX64(string HexValue)
        {
            // Upper case makes table lookups and == see one spelling; "ABC" is stored as "0ABC",
            // and "" stays "".
            _Value = this.RemoveSymbols(HexValue).ToUpper();
            if ((_Value.Length % 2) != 0) {
                _Value = ("0" + _Value);
            }
        }

        public HEX64()
        {
        }

        public string Value
        {
            get { return _Value; }
            set
            {
                // Digits are not validated here, so a non-hex character only surfaces later, as
                // FormatException from ToInt or the other readers.
                _Value = this.RemoveSymbols(value).ToUpper();
                if ((_Value.Length % 2) != 0) {
                    _Value = ("0" + _Value);
                }
            }
        }

        public ulong ToInt
        {
            // An empty value reads as 0 because HexToUInt64 turns "" into "00".
            get { return Conversions.HexToUInt64(_Value); }
        }

        public string ToChar
        {
            get
            {
                ushort i = 0;
                string Temp_Data = "";

                if ((_Value.Length > 0)) {
                    // One pass per byte: Left(_Value, i*2) then Right(..., 2) picks the i-th pair,
                    // so "4142" yields codes 0x41 and 0x42, giving "AB". An odd-length value such
                    // as the default "0" has zero pairs and yields "".
                    ushort loopTo = (ushort)(_Value.Length / 2);
                    for (i = 1; (i <= loopTo); i++) {
                        Temp_Data += Microsoft.VisualBasic.Strings.Chr((int)Conversions.HexToUInt64(Microsoft.VisualBasic.Strings.Right(Microsoft.VisualBasic.Strings.Left(_Value, i * 2), 2)));
                    }
                }
                return Temp_Data;
            }
        }

        public string ToBinary
        {
            get
            {
                ushort i = 0;
                string Temp_Data = "";

                if ((_Value.Length > 0)) {
                    // Each digit is replaced in order by its BinaryTable entry, so "A5" gives
                    // "10100101", four bits per digit.
                    ushort loopTo = (ushort)_Value.Length;
                    for (i = 1; (i <= loopTo); i++) {
                        Temp_Data += BinaryTable[(int)Conversions.HexToUInt64(Microsoft.VisualBasic.Strings.Right(Microsoft.VisualBasic.Strings.Left(_Value, i), 1))];
                    }
                }
                return Temp_Data;
            }
        }

        public string OnesComplement
        {
            get
            {
                ushort i = 0;
                string Temp_Data = "";

                if ((_Value.Length > 0)) {
                    ushort loopTo = (ushort)_Value.Length;
                    for (i = 1; (i <= loopTo); i++) {
                        // The digit count is kept, leading zeros included: "A5" gives "5A" and
                        // "0F" gives "F0".
                        Temp_Data += ComplementTable[(int)Conversions.HexToUInt64(Microsoft.VisualBasic.Strings.Right(Microsoft.VisualBasic.Strings.Left(_Value, i), 1))];
                    }
                }
                return Temp_Data;
            }
        }

        public string TwoComplement
        {
            get
            {
                ushort i = 0;
                string Temp_Data = "";
                ushort Length = 0;

                if ((_Value.Length > 0)) {
                    ushort loopTo = (ushort)_Value.Length;
                    for (i = 1; (i <= loopTo); i++) {
                        Temp_Data += ComplementTable[(int)Conversions.HexToUInt64(Microsoft.VisualBasic.Strings.Right(Microsoft.VisualBasic.Strings.Left(_Value, i), 1))];
                    }
                }

                // Length is the digit count the result must keep.
                Length = (ushort)Temp_Data.Length;
                // Complement text longer than 16 digits overflows in HexToUInt64; "FF..FF" of 16
                // digits plus 1 wraps to 0, the two's complement of zero.
                Temp_Data = Conversions.IntToHex(unchecked(Conversions.HexToUInt64(Temp_Data) + 1), "");
                // A carry out of the top digit makes IntToHex return two extra digits, since it
                // pads to an even count. For example, "00" complements to "FF", and 0xFF + 1
                // prints as "0100", which is cut back to "00".
                if ((Temp_Data.Length > Length)) {
                    Temp_Data = Microsoft.VisualBasic.Strings.Right(Temp_Data, (Temp_Data.Length - 2));
                }
                // Leading zero digits of the complement are lost in the number; put them back.
                Temp_Data = Temp_Data.PadLeft(Length, '0');

                // More traces: "01" complements to "FE", plus one gives "FF"; "FFF0" complements
                // to "000F", plus one is 0x10, printed "10" and padded to "0010". An empty value
                // yields "".
                return Temp_Data;
            }
        }

        public string Formatted
        {
            get
            {
                string TmpValue = _Value;
                // Only an empty or blank value is replaced, so the result is "0x00" for "" and
                // otherwise "0x" plus the stored digits, such as "0x0ABC".
                if ((Microsoft.VisualBasic.Strings.Trim(TmpValue) == "")) {
                    TmpValue = "00";
                }
                TmpValue = ("0x" + TmpValue);
                return TmpValue;
            }
        }

        public static HEX64 operator +(HEX64 HexValue1, HEX64 HexValue2)
        {
            var HexClass = new HEX64("");

            ulong Value1 = HexValue1.ToInt;
            ulong Value2 = HexValue2.ToInt;

            // Checked addition throws OverflowException above ulong.MaxValue; the sum passes
            // through the Value setter, so "0F" + "01" gives 0x10 and is stored as "10". The ulong
            // overloads below take the same path.
            HexClass.Value = Conversions.IntToHex(checked(Value1 + Value2), "");
            return HexClass;
        }
        public static HEX64 operator +(HEX64 HexValue, ulong IntValue)
        {
            var HexClass = new HEX64("");

            ulong Value1 = HexValue.ToInt;
            ulong Value2 = IntValue;

            HexClass.Value = Conversions.IntToHex(checked(Value1 + Value2), "");

            return HexClass;
        }

        public static HEX64 operator +(ulong IntValue, HEX64 HexValue)
        {
            var HexClass = new HEX64("");

            ulong Value1 = IntValue;
            ulong Value2 = HexValue.ToInt;

            HexClass.Value = Conversions.IntToHex(checked(Value1 + Value2), "");

            return HexClass;
        }
        public static HEX64 operator -(HEX64 HexValue1, HEX64 HexValue2)
        {
            var HexClass = new HEX64("");

            ulong Value1 = HexValue1.ToInt;
            ulong Value2 = HexValue2.ToInt;

            // Checked subtraction throws OverflowException whenever the right value is larger,
            // such as "01" minus "02"; the two overloads below follow the same rule.
            HexClass.Value = Conversions.IntToHex(checked(Value1 - Value2), "");

            return HexClass;
        }

        public static HEX64 operator -(HEX64 HexValue, ulong IntValue)
        {
            var HexClass = new HEX64("");

            ulong Value1 = HexValue.ToInt;
            ulong Value2 = IntValue;

            HexClass.Value = Conversions.IntToHex(checked(Value1 - Value2), "");

            return HexClass;
        }

        public static HEX64 operator -(ulong IntValue, HEX64 HexValue)
        {
            var HexClass = new HEX64("");

            ulong Value1 = IntValue;
            ulong Value2 = HexValue.ToInt;

            HexClass.Value = Conversions.IntToHex(checked(Value1 - Value2), "");

            return HexClass;
        }

        public static bool operator ==(HEX64 HexValue1, HEX64 HexValue2)
        {
            bool Status;

            // Compares the normalised text, not the numbers, so "0A" and "000A" are unequal though
            // both read as 10. Both operands are dereferenced, so a null operand throws
            // NullReferenceException.
            if (HexValue1.Value == HexValue2.Value) {
                Status = true;
            }
            else {
                Status = false;
            }

            return Status;
        }

        public static bool operator !=(HEX64 HexValue1, HEX64 HexValue2)
        {
            bool Status;

            if (HexValue1.Value != HexValue2.Value) {
                Status = true;
            }
            else {
                Status = false;
            }
            return Status;
        }
    }
}
