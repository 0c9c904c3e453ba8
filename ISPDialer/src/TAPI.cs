/*
 * Rewrites a phone number string in place, replacing each letter with the telephone keypad digit
 * that carries it, so "1-800-FLOWERS" becomes "1-800-3569377". The one method works on the
 * caller's variable through its ref parameter, and digits, punctuation and other characters are
 * left as they are.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ISPDialer
{
    [StandardModule]
    internal sealed class TAPI
    {
        /// <summary>
        /// The edited text reaches the caller only through sTemp, not through the return value.
        /// </summary>
        public static string ChngLettersToNums(ref string sTemp)
        {
            int i;
            // Each replacement swaps one character for one, so the length read here stays valid
            // for the whole loop.
            int loopTo = Strings.Len(sTemp);
            for (i = 1; i <= loopTo; i++)
            {
                // Mid is 1-based, and upper-casing lets lower-case letters match the ranges below.
                var letter = Strings.UCase(Strings.Mid(sTemp, i, 1));
                // The false argument selects binary comparison, so only A to Z fall in these
                // ranges and accented letters stay unchanged.
                if (Operators.CompareString(letter, "A", false) >= 0 && Operators.CompareString(letter, "C", false) <= 0)
                {
                    StringType.MidStmtStr(ref sTemp, i, 1, "2");
                }
                else if (Operators.CompareString(letter, "D", false) >= 0 && Operators.CompareString(letter, "F", false) <= 0)
                {
                    StringType.MidStmtStr(ref sTemp, i, 1, "3");
                }
                else if (Operators.CompareString(letter, "G", false) >= 0 && Operators.CompareString(letter, "I", false) <= 0)
                {
                    StringType.MidStmtStr(ref sTemp, i, 1, "4");
                }
                else if (Operators.CompareString(letter, "J", false) >= 0 && Operators.CompareString(letter, "L", false) <= 0)
                {
                    StringType.MidStmtStr(ref sTemp, i, 1, "5");
                }
                else if (Operators.CompareString(letter, "M", false) >= 0 && Operators.CompareString(letter, "O", false) <= 0)
                {
                    StringType.MidStmtStr(ref sTemp, i, 1, "6");
                }
                else if (Operators.CompareString(letter, "P", false) >= 0 && Operators.CompareString(letter, "S", false) <= 0)
                {
                    StringType.MidStmtStr(ref sTemp, i, 1, "7");
                }
                else if (Operators.CompareString(letter, "T", false) >= 0 && Operators.CompareString(letter, "V", false) <= 0)
                {
                    StringType.MidStmtStr(ref sTemp, i, 1, "8");
                }
                else if (Operators.CompareString(letter, "W", false) >= 0 && Operators.CompareString(letter, "Z", false) <= 0)
                {
                    StringType.MidStmtStr(ref sTemp, i, 1, "9");
                }
            }

            return default;
        }
    }
}
