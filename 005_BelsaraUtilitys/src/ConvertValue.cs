/*
 * Lenient conversions between strings, numbers, colors and byte arrays, plus rounding helpers. The
 * string parsers treat null, empty or whitespace input and unparsable text alike, returning the
 * type's default value (0, false or the default DateTime) instead of throwing. Parsing is done by
 * the framework TryParse methods in the current culture. ToColor, VB6ToColor, Format and
 * ToIntArray build on these parsers and so inherit the zero-on-failure rule. The Round family
 * fixes the midpoint rule to away-from-zero and offers ceiling and floor at a given number of
 * decimal places.
 */
using System;
using System.Text;
using System.Windows.Forms;
using System.Drawing;

namespace Belsara.Utilitys {
    /// <summary>
    /// 値を型変換する関数群を提供します。 このクラスは継承できません。
    /// </summary>
    public static class ConvertValue {
        /// <summary>
        /// 指定した文字列を Byte 型に変換する
        /// </summary>
        /// <param name="s">変換する値</param>
        /// <returns>変換された文字列</returns>
        public static byte ToByte(string s) {
            byte ret = 0;

            if (!(s == null || (s.Trim()).Length == 0)) {
                // TryParse sets ret to 0 when parsing fails, so "300" (out of byte range) and
                // "abc" both give 0, the same as "0".
                Byte.TryParse(s, out ret);
            }

            return ret;
        }


        /// <summary>
        /// 指定した文字列を Int16 型に変換する
        /// </summary>
        /// <param name="s">変換する値</param>
        /// <returns>変換された文字列</returns>
        public static Int16 ToShort(string s) {
            Int16 ret = 0;
            
            if (!(s == null || (s.Trim()).Length == 0)) {
                Int16.TryParse(s, out ret);
            }

            return ret;
        }

        /// <summary>
        /// 指定した文字列を Int32 型に変換する
        /// </summary>
        /// <param name="s">変換する値</param>
        /// <returns>変換された文字列</returns>
        public static int ToInt(string s) {
            int ret = 0;

            if (!(s == null || (s.Trim()).Length == 0)) {
                Int32.TryParse(s, out ret);
            }

            return ret;
        }

        /// <summary>
        /// 指定した文字列を UInt32 型に変換する
        /// </summary>
        /// <param name="s">変換する値</param>
        /// <returns>変換された文字列</returns>
        public static uint ToUInt(string s) {
            uint ret = 0;

            if (!(s == null || (s.Trim()).Length == 0)) {
                UInt32.TryParse(s, out ret);
            }

            return ret;
        }

        /// <summary>
        /// 指定した文字列を Decimal 型に変換する
        /// </summary>
        /// <param name="s">変換する値</param>
        /// <returns>変換された文字列</returns>
        public static decimal ToDecimal(string s) {
            decimal ret = 0;

            if (!(s == null || (s.Trim()).Length == 0)) {
                Decimal.TryParse(s, out ret);
            }

            return ret;
        }

        /// <summary>
        /// 指定した文字列を Single 型に変換する
        /// </summary>
        /// <param name="s">変換する値</param>
        /// <returns>変換された文字列</returns>
        public static Single ToSingle(string s) {
            Single ret = 0;

            if (!(s == null || (s.Trim()).Length == 0)) {
                Single.TryParse(s, out ret);
            }

            return ret;
        }

        /// <summary>
        /// 指定した文字列を Double 型に変換する
        /// </summary>
        /// <param name="s">変換する値</param>
        /// <returns>変換された文字列</returns>
        public static Double ToDouble(string s) {
            Double ret = 0;

            if (!(s == null || (s.Trim()).Length == 0)) {
                Double.TryParse(s, out ret);
            }

            return ret;
        }

        /// <summary>
        /// 指定した文字列を Boolean 型に変換する
        /// </summary>
        /// <param name="s">変換する値</param>
        /// <returns>変換された文字列</returns>
        public static bool ToBool(string s) {
            bool ret = false;

            if (!(s == null || (s.Trim()).Length == 0)) {
                Boolean.TryParse(s, out ret);
            }

            return ret;
        }

        /// <summary>
        /// 指定した文字列を DateTime 型に変換する
        /// </summary>
        /// <param name="s">変換する値</param>
        /// <returns>変換された文字列</returns>
        public static DateTime ToDate(string s) {
            DateTime ret = new DateTime();

            if (!(s == null || (s.Trim()).Length == 0)) {
                // On failure the result is the default DateTime (DateTime.MinValue), not the
                // current time.
                DateTime.TryParse(s, out ret);
            }

            return ret;
        }

        /// <summary>
        /// Byte配列を16進数文字列に変換する
        /// </summary>
        /// <param name="values">変換するBye型配列</param>
        /// <returns>変換された文字列</returns>
        public static string ToHexText(byte[] values) {
            System.Text.StringBuilder sb = new System.Text.StringBuilder(values.Length * 2);
            for (int i = 0; !(i > values.Length - 1); i++) {
                // "X02" writes two upper-case hex digits per byte, so {0x0A, 0xFF} becomes "0AFF".
                sb.Append(values[i].ToString("X02"));
            }

            return sb.ToString();
        }

        /// <summary>
        /// 16進数文字列すたBye型配列に変換する
        /// </summary>
        /// <param name="hexText">変換する16進数文字列</param>
        /// <returns></returns>
        public static byte[] ToBytes(string hexText) {
            byte[] ret = new byte[0];

            // Strings shorter than two characters give an empty array.
            if (!(hexText.Length < 2)) {
                ret = new byte[hexText.Length / 2];

                int i = 0;
                for (int j = 0; !(j > hexText.Length - 1); j += 2) {
                    // Each pair of characters is read as base 16, so "0AFF" gives {0x0A, 0xFF}.
                    ret[i] = Convert.ToByte(hexText.Substring(j, 2), 16);
                    i++;
                }
            }

            return ret;        
        }

        /// <summary>
        /// 指定した文字列を Color 型に変換する
        /// </summary>
        /// <param name="s">変換する値</param>
        /// <returns>変換された文字列</returns>
        public static Color ToColor(string s) {
            Color ret = Color.Empty;

            if (!(s == null || (s.Trim()).Length == 0)) {
                int colorInt = ToInt(s);

                // Zero maps to Color.Empty rather than transparent black. Other values are read as
                // 0xAARRGGBB, so -16777216 (0xFF000000) is opaque black and 255 is blue with alpha
                // 0.
                if (colorInt != 0) {
                    ret = Color.FromArgb(colorInt);
                }
            }

            return ret;
        }

        /// <summary>
        /// 指定した値を Color 型に変換する
        /// </summary>
        /// <param name="colorInt">変換する値</param>
        /// <returns>変換されたColor</returns>
        public static Color ToColor(int colorInt) {
            Color ret = Color.Empty;

            // Same rule as the string overload: 0 gives Color.Empty, anything else is read as
            // 0xAARRGGBB.
            if (colorInt != 0) {
                ret = Color.FromArgb(colorInt);
            }

            return ret;
        }

        /// <summary>
        /// 指定した値を VB6の色形式 Color 型に変換する
        /// </summary>
        /// <param name="s">変換する値</param>
        /// <returns>変換された文字列</returns>
        public static Color VB6ToColor(string s) {
            Color ret = Color.Empty;

            if (!(s == null || (s.Trim()).Length == 0)) {
                int colorInt = ToInt(s);

                // Negative values leave the result as Color.Empty.
                if (colorInt >= 0) {
                    //VB6の色は 0xBBGGRR
                    string hexstr = colorInt.ToString("X06");
                    //FFFFFFは0番目が0で初期化されるので除外しておく
                    if (hexstr == "FFFFFF") hexstr = "000000";

                    // The six hex digits hold blue, green and red from left to right. VB6 red,
                    // 255, becomes "0000FF", giving b=0, g=0, r=255 and an opaque red Color.
                    int b = Convert.ToInt32(hexstr.Substring(0, 2), 16);
                    int g = Convert.ToInt32(hexstr.Substring(2, 2), 16);
                    int r = Convert.ToInt32(hexstr.Substring(4, 2), 16);

                    //.NETの色は 0xRRGGBB
                    ret = Color.FromArgb(r, g, b);
                }
            }

            return ret;
        }

        /// <summary>
        /// 指定した文字列を書式設定する
        /// </summary>
        /// <param name="s">書式設定する値</param>
        /// <param name="formatStr">書式文字列</param>
        /// <returns>変換された文字列</returns>
        public static string Format(string s, string formatStr) {
            string ret = "";

            if (!(s == null || (s.Trim()).Length == 0)) {
                // Non-numeric text formats as zero through ToDecimal; only null, empty or
                // whitespace input gives "".
                ret = ToDecimal(s).ToString(formatStr);
            }

            return ret;
        }

        /// <summary>
        /// 指定された配列を、セパレーターを使用して文字列に変換する
        /// </summary>
        /// <param name="values">変換する配列</param>
        /// <param name="separator">セパレーター</param>
        /// <returns></returns>
        public static string ToString(Array values, string separator) {
            string ret = "";

            for (int i = 0; i <= values.Length - 1; i++) {
                // Every value is preceded by the separator and the leading one is cut off
                // afterwards. {1,2,3} with "," builds ",1,2,3" and returns "1,2,3"; an empty array
                // gives "".
                ret = ret + separator + values.GetValue(i).ToString();
            }

            if (ret.Length != 0) {
                ret = ret.Substring(separator.Length);
            }

            return ret;
        }

        /// <summary>
        /// 指定された文字列を区切り文字で区切り、整数値の配列へ変換する
        /// </summary>
        /// <param name="text">変換する文字列</param>
        /// <param name="separator">区切る文字列</param>
        /// <returns>変換された配列</returns>
        public static int[] ToIntArray(string text, string separator) {
            int[] ret = new int[0];

            // Empty pieces are dropped, so "1,,2" gives {1, 2}. A piece that does not parse
            // becomes 0, so "1,x" gives {1, 0}.
            string[] strs = text.Split(new [] {separator}, StringSplitOptions.RemoveEmptyEntries);

            if (strs.Length != 0) {
                ret = new int[strs.Length];
                int i = 0;

                foreach (string s in strs) {
                    ret[i] = ConvertValue.ToInt(s);
                    i++;
                }
            }

            return ret;
        }

        /// <summary>
        /// 指定されたアルゴリズムで、 Color をHLVへ変換する
        /// </summary>
        /// <param name="color">Color</param>
        /// <returns>変換された値</returns>
        public static int ToHSL(Color color) {
            // Produces lightness, saturation and hue, each scaled to 0-255 and packed as 0xLLSSHH.
            int r = color.R;
            int g = color.G;
            int b = color.B;

            int h = 0;
            int s = 0;
            int l = 0;

            int max = 0;
            int min = 0;

            max = Math.Max(r, g);
            max = Math.Max(max, b);

            min = Math.Min(r, g);
            min = Math.Min(min, b);

            // Lightness is the integer mean of the largest and smallest channel.
            l = (max + min) / 2;
            
            int diff = max - min;

            // Grays (all channels equal) skip this block, so their hue and saturation stay 0.
            if (diff != 0) {
                // The spread is divided by max+min for darker colors and by 510-(max+min) for
                // lighter ones. Both divisors are at least the spread, so s stays within 0-255.
                if (max + min <= 255) {
                    s = diff * 255 / (max + min);
                } else {
                    s = diff * 255 / (510 - (max + min));
                }

                // Ties go to red, then green, then blue. Hue is computed in degrees with integer
                // division, so fractions are truncated.
                if (max == r) {
                    h = (g - b) * 60 / diff;
                } else if (max == g) {
                    h = 120 + (b - r) * 60 / diff;
                } else if (max == b) {
                    h = 240 + (r - g) * 60 / diff;
                }

                if (h < 0) {
                    h = h + 360;
                }

                // Degrees 0-359 map onto 0-255; blue (0,0,255) gives 240 * 256 / 360 = 170.
                h = (h * 256) / 360;
            }
            h = h & 0xFF;
            s = s & 0xFF;
            l = l & 0xFF;

            // Pure red (255,0,0) has l = 127, s = 255 and h = 0, giving 127*0x10000 + 255*0x100 =
            // 8388352.
            int ret = l * 0x10000 + s * 0x100 + h;

            return ret;
        }

        /// <summary>
        /// 指定したアルゴリズムで、 Decimal 値の小数部の丸めを行う。
        /// </summary>
        /// <param name="d">丸める対象の値</param>
        /// <param name="digits">丸める小数部の桁数</param>
        /// <returns>結果の値</returns>
        public static decimal Round(Decimal d, int digits) {
            // Midpoints round away from zero instead of to even, so with zero digits 2.5 gives 3
            // and -2.5 gives -3.
            return System.Math.Round(d, digits, MidpointRounding.AwayFromZero);
        }

        /// <summary>
        /// 指定したアルゴリズムで、Double値の小数部の丸めを行う。
        /// </summary>
        /// <param name="d">丸める対象の値</param>
        /// <param name="digits">丸める小数部の桁数</param>
        /// <returns>結果の値</returns>
        public static double Round(double d, int digits) {
            return Math.Round(d, digits, MidpointRounding.AwayFromZero);
        }

        /// <summary>
        /// 指定したアルゴリズムで、Decimal値の小数部の切り上げを行う。
        /// </summary>
        /// <param name="d">切り上げの対象</param>
        /// <param name="digits">切り上げする小数部の桁数</param>
        /// <returns>結果の値</returns>
        public static decimal RoundUp(decimal d, int digits) {

            // 10^digits is computed as a double and converted to decimal. Ceiling moves toward
            // positive infinity, so RoundUp(1.231m, 2) is 1.24 and RoundUp(-1.231m, 2) is -1.23.
            decimal dg = Convert.ToDecimal(Math.Pow(10, digits));

            return Math.Ceiling(d * dg) / dg;
        }

        /// <summary>
        /// 指定したアルゴリズムで、Double値の小数部の切り上げを行う。
        /// </summary>
        /// <param name="d">切り上げの対象</param>
        /// <param name="digits">切り上げする小数部の桁数</param>
        /// <returns></returns>
        public static double RoundUp(double d, int digits) {

            double dg = Math.Pow(10, digits);
            double c = Math.Ceiling(d * dg);

            // The check undoes a product that floating point pushed just above a whole number.
            // 0.07 * 100 is 7.000000000000001 and Ceiling gives 8, but 7 / 100 equals 0.07, so the
            // result is 0.07 rather than 0.08. For 1.231 with 2 digits, 123 / 100 differs from d
            // and the result is 1.24.
            return (c - 1) / dg == d ? (c - 1) / dg : c / dg;
        }

        /// <summary>
        /// 指定したアルゴリズムで、Decimal値の小数部の切り捨てを行う。
        /// </summary>
        /// <param name="d">切り捨ての対象</param>
        /// <param name="digits">切り捨てする小数部の桁数</param>
        /// <returns></returns>
        public static decimal RoundDown(decimal d, int digits) {

            decimal dg = Convert.ToDecimal(Math.Pow(10, digits));

            // Floor moves toward negative infinity, so RoundDown(1.239m, 2) is 1.23 and
            // RoundDown(-1.231m, 2) is -1.24.
            return Math.Floor(d * dg) / dg;
        }


        /// <summary>
        /// 指定したアルゴリズムで、Double値の小数部の切り捨てを行う。
        /// </summary>
        /// <param name="d">切り捨ての対象</param>
        /// <param name="digits">切り捨てする小数部の桁数</param>
        /// <returns></returns>
        public static double RoundDown(double d, int digits) {

            double dg = Math.Pow(10, digits);
            double f = Math.Floor(d * dg);

            // Mirrors RoundUp for products that fall just below a whole number. 0.29 * 100 is
            // 28.999999999999996 and Floor gives 28, but 29 / 100 equals 0.29, so the result stays
            // 0.29.
            return (f + 1) / dg == d ? (f + 1) / dg : f / dg;
        }
    }
}
