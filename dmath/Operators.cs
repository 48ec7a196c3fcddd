/*
 * Parses three hex strings with Conversions.HexToUInt32 and reports whether Element lies between
 * the bounds, both ends included; when LeftBorder exceeds RightBorder every element gives false.
 */
namespace dmath {
    [Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute()]
    public sealed class Operators {

        public static bool InRangeHEX(string LeftBorder, string RightBorder, string Element)
        {
            bool Status;
            uint TmpLBorder = Conversions.HexToUInt32(LeftBorder);
            uint TmpRBorder = Conversions.HexToUInt32(RightBorder);
            uint TmpElement = Conversions.HexToUInt32(Element);

            if ((TmpElement >= TmpLBorder) & (TmpElement <= TmpRBorder)) {
                Status = true;
            }
            else {
                Status = false;
            }
            return Status;
        }
    }
}
