/*
 * Provides string helpers for counting substrings, turning a string into a usable file name,
 * replacing control characters, loosely checking for numeric text, parsing tab-separated clipboard
 * text into a grid, and comparing strings with embedded numbers by value. A family of index-label
 * methods handles labels written as digits or letters, in half-width or full-width form.
 * GetIndexLabelType classifies one character, and the position finders locate a run of one type.
 * GetIndexLabelValue and GetIndexLabel convert between such a run and an integer, and
 * IncrementIndexLabel combines them to bump the last label in a text. KeyToKey keeps two
 * dictionaries in step so a pair can be found from either side.
 */
using System;
using System.Collections.Generic;
using System.IO;

namespace Belsara.Utilitys
{
    /// <summary>
    /// The methods keep no state between calls. CompareNumberTo reuses the forward run finder to
    /// locate digit runs, and the increment and value methods rely on the backward finder.
    /// </summary>
    public static class TextTools
    {
        /// <summary>
        /// 指定された値が文字列中に何回出てくるか個数を取得する
        /// </summary>
        public static int GetSubstringCount(string text, string find)
        {
            // An empty find string counts 0; a null text or find throws.
            int count = 0;
            // Matches are counted without overlap, because after each hit the search resumes just
            // past the match. For example, "aaaa" with "aa" finds hits at 0 and 2, so it counts 2,
            // not 3.
            int pickStart = 0;
            while (pickStart < text.Length && find.Length > 0)
            {
                int index = text.IndexOf(find, pickStart);
                if (index >= 0)
                {
                    count++;
                    pickStart = index + find.Length;
                }
                else
                {
                    break;
                }
            }
            return count;
        }

        /// <summary>
        /// ファイル名として有効な文字列に変換する
        /// </summary>
        public static string GetValidateFileName(string text)
        {
            // Reserved ASCII characters are swapped for full-width or typographic look-alikes
            // before the removal loop below, so they survive as readable characters instead of
            // being deleted. A tab becomes a space.
            text = text.Replace('\\', '￥');
            text = text.Replace('\t', ' ');
            text = text.Replace('/', '／');
            text = text.Replace(':', '：');
            text = text.Replace('*', '＊');
            text = text.Replace('?', '？');
            text = text.Replace('"', '″');
            text = text.Replace('<', '＜');
            text = text.Replace('>', '＞');
            text = text.Replace('|', '｜');
            // Only the platform's newline sequence is removed here. A lone CR or LF is left to the
            // removal loop, which drops it only if the platform lists it as invalid.
            text = text.Replace(Environment.NewLine, "");
            //さらに、ファイル名に使えない文字類があれば削除する
            char c;
            // Anything still in the platform's invalid file-name set is deleted outright, so the
            // result can be shorter than the input and may be empty.
            foreach (char c1 in Path.GetInvalidFileNameChars())
            {
                c = c1;
                text = text.Replace(c.ToString(), "");
            }
            return text;
        }

        /// <summary>
        /// 制御文字(0-31)を指定の文字列に置き換える
        /// </summary>
        public static string ReplaceControlChars(string text, string newStr)
        {
            // A null text yields null rather than an empty string. Otherwise each code unit from 0
            // through 31, including tab, CR and LF, is replaced by newStr, so passing an empty
            // newStr deletes them. DEL (127) is kept.
            string ret = null;
            if (text != null)
            {
                ret = "";
                foreach (char c in text)
                {
                    if (c >= (char)0 && c <= (char)31)
                    {
                        ret += newStr;
                    }
                    else
                    {
                        ret += c;
                    }
                }
            }
            return ret;
        }

        /// <summary>
        /// 文字列が数字列かどうかを調べる
        /// </summary>
        public static bool IsNumberText(string text)
        {
            // Only the character set is checked after trimming: digits plus + - . , in any order
            // or count, with at least one digit required. So "-1,234.5" and "1-2" both pass, "+"
            // and an empty string fail, and a null text throws on Trim.
            bool ret = true;
            bool hasNumber = false;
            string str = text.Trim();
            foreach (char c in str)
            {
                if (c >= '0' && c <= '9')
                {
                    hasNumber = true;
                }
                else if (c == '+' || c == '-' || c == '.' || c == ',')
                {
                    //O.K
                }
                else
                {
                    ret = false;
                    break;
                }
            }
            if (ret == true && hasNumber == false)
            {
                ret = false;
            }
            return ret;
        }

        /// <summary>
        /// 文字に対応するインデックスラベルタイプを返す
        /// </summary>
        public static IndexLabelTypes GetIndexLabelType(char c)
        {
            // Characters outside the six ranges, including other scripts and symbols, map to None.
            // The full-width ranges work as simple comparisons because those forms are consecutive
            // in Unicode.
            IndexLabelTypes indexLabelType = IndexLabelTypes.None;

            if (c >= '0' && c <= '9')
            {
                indexLabelType = IndexLabelTypes.半角数字;
            }
            else if (c >= '０' && c <= '９')
            {
                indexLabelType = IndexLabelTypes.全角数字;
            }
            else if (c >= 'A' && c <= 'Z')
            {
                indexLabelType = IndexLabelTypes.半角大文字アルファベット;
            }
            else if (c >= 'a' && c <= 'z')
            {
                indexLabelType = IndexLabelTypes.半角小文字アルファベット;
            }
            else if (c >= 'Ａ' && c <= 'Ｚ')
            {
                indexLabelType = IndexLabelTypes.全角大文字アルファベット;
            }
            else if (c >= 'ａ' && c <= 'ｚ')
            {
                indexLabelType = IndexLabelTypes.全角小文字アルファベット;
            }

            return indexLabelType;
        }

        /// <summary>
        /// インデックスラベルタイプごとの文字コードの開始を返す
        /// </summary>
        private static char GetIndexLabelStartChar(IndexLabelTypes indexLabelType)
        {
            // Half-width digits and None fall through to '0'. The start character is the code of
            // value zero in each range, used to shift letters onto 'A'..'Z' and back.
            char ret = '0';
            switch (indexLabelType)
            {
                case IndexLabelTypes.全角数字:
                    ret = '０';
                    break;
                case IndexLabelTypes.半角大文字アルファベット:
                    ret = 'A';
                    break;
                case IndexLabelTypes.半角小文字アルファベット:
                    ret = 'a';
                    break;
                case IndexLabelTypes.全角大文字アルファベット:
                    ret = 'Ａ';
                    break;
                case IndexLabelTypes.全角小文字アルファベット:
                    ret = 'ａ';
                    break;
            }
            return ret;
        }

        /// <summary>
        /// インデックスラベルに対応する値を返す(先頭のひとつのみ判定する)
        /// </summary>
        public static int GetIndexLabelValue(string indexLavel)
        {
            // Returns -1 for an empty string. The first character alone decides which type the
            // whole label is read as, and a null label throws on Length.
            int ret = -1;
            if (indexLavel.Length > 0)
            {
                ret = GetIndexLabelValue(indexLavel, GetIndexLabelType(indexLavel[0]));
            }
            return ret;
        }

        /// <summary>
        /// インデックスラベルに対応する値を返す
        /// </summary>
        public static int GetIndexLabelValue(string indexLavel, IndexLabelTypes labelType)
        {
            // The result stays -1 for an empty label or for a type with no branch, such as None.
            int ret = -1;
            if (indexLavel.Length > 0)
            {
                switch (labelType)
                {
                    case IndexLabelTypes.半角数字:
                        {
                            // Half-width digits are read from the last digit run anywhere in the
                            // string, not only a leading one. For example, "a12b34" gives 34, and
                            // a string with no digits gives 0.
                            int lgth = 0;
                            int pos = GetLastIndexLabelPosition(indexLavel, labelType, out lgth);
                            if (pos >= 0)
                            {
                                ret = ConvertValue.ToInt(indexLavel.Substring(pos, lgth));
                            }
                            else
                            {
                                ret = 0;
                            }
                        }
                        break;
                    case IndexLabelTypes.全角数字:
                        {
                            // The leading run of full-width digits is mapped to half-width and
                            // reparsed through the one-argument overload. If the first character
                            // is not a full-width digit, the run is empty and the result is -1.
                            string lbl = "";
                            for (int i = 0; i < indexLavel.Length; i++)
                            {
                                if (GetIndexLabelType(indexLavel[i]) == labelType)
                                {
                                    lbl += ((char)('0' + (indexLavel[i] - '０'))).ToString();
                                }
                                else
                                {
                                    break;
                                }
                            }
                            ret = GetIndexLabelValue(lbl);
                        }
                        break;
                    case IndexLabelTypes.半角大文字アルファベット:
                        // Letters form a bijective base 26 with A=1 through Z=26, then one is
                        // subtracted so the value starts at zero: "A" gives 0, "Z" gives 25, and
                        // "AB" gives (1*26+2)-1 = 27. Only the leading run counts, so with no
                        // leading capital the result is 0-1 = -1.
                        ret = 0;
                        for (int i = 0; i < indexLavel.Length; i++)
                        {
                            if (GetIndexLabelType(indexLavel[i]) == labelType)
                            {
                                ret = ret * 26 + (indexLavel[i] + 1 - 'A');
                            }
                            else
                            {
                                break;
                            }
                        }
                        ret--;
                        break;
                    case IndexLabelTypes.半角小文字アルファベット:
                    case IndexLabelTypes.全角大文字アルファベット:
                    case IndexLabelTypes.全角小文字アルファベット:
                        {
                            string lbl = "";
                            // Lower-case and full-width letters are shifted onto 'A'..'Z' by their
                            // offset from the range start and then reparsed. So "ab", "ＡＢ" and
                            // "ａｂ" all give 27, like "AB".
                            char c = GetIndexLabelStartChar(labelType);
                            for (int i = 0; i < indexLavel.Length; i++)
                            {
                                if (GetIndexLabelType(indexLavel[i]) == labelType)
                                {
                                    lbl += ((char)('A' + (indexLavel[i] - c))).ToString();
                                }
                                else
                                {
                                    break;
                                }
                            }
                            ret = GetIndexLabelValue(lbl);
                        }
                        break;
                }
            }
            return ret;
        }

        /// <summary>
        /// 整数値をインデックスラベルの文字に変換する
        /// </summary>
        public static string GetIndexLabel(int value, IndexLabelTypes indexLabelType)
        {
            // Types with no branch, such as None, return an empty string.
            string clbl = "";
            switch (indexLabelType)
            {
                case IndexLabelTypes.半角数字:
                    clbl = value.ToString();
                    break;
                case IndexLabelTypes.全角数字:
                    {
                        // Each digit of the decimal text is shifted into the full-width range, so
                        // 12 becomes "１２".
                        string lbl = value.ToString();
                        for (int i = 0; i < lbl.Length; i++)
                        {
                            clbl += ((char)('０' + (lbl[i] - '0'))).ToString();
                        }
                    }
                    break;
                case IndexLabelTypes.半角大文字アルファベット:
                case IndexLabelTypes.半角小文字アルファベット:
                case IndexLabelTypes.全角大文字アルファベット:
                case IndexLabelTypes.全角小文字アルファベット:
                    clbl = GetAlphabetIndexLabel(value, indexLabelType);
                    break;
            }
            return clbl;
        }

        /// <summary>
        /// This is the inverse of the letter branch of GetIndexLabelValue: 0 gives "A", 25 gives
        /// "Z" and 26 gives "AA". Each pass takes (n-1)%26 as the leftmost new letter and carries
        /// (n-1)/26. For 27, n=28: 27%26=1 gives 'B' and n becomes 1; then 0%26=0 gives 'A', so the
        /// result is "AB". A negative value gives an empty string.
        /// </summary>
        private static string GetAlphabetIndexLabel(int value, IndexLabelTypes indexLabelType)
        {
            string clbl = "";
            int alphabetCount = 26;
            int valueDiv = value;
            // The half-width upper-case type keeps the default 'A'. The other letter types take
            // their own range start, so the same arithmetic produces their letters.
            char c = 'A';
            switch (indexLabelType)
            {
                case IndexLabelTypes.半角小文字アルファベット:
                case IndexLabelTypes.全角大文字アルファベット:
                case IndexLabelTypes.全角小文字アルファベット:
                    c = GetIndexLabelStartChar(indexLabelType);
                    break;
            }
            // Adding one turns the zero-based value into the bijective count that the loop divides
            // down.
            valueDiv++;
            while (valueDiv > 0)
            {
                clbl = ((char)(c + ((valueDiv - 1) % alphabetCount))).ToString() + clbl;
                valueDiv = (valueDiv - 1) / alphabetCount;
            }
            return clbl;
        }

        /// <summary>
        /// インデックスラベル(半角数字)をカウントアップする
        /// </summary>
        public static string IncrementIndexLabel(string text)
        {
            // Uses half-width digits, so "page9" becomes "page10".
            return IncrementIndexLabel(text, IndexLabelTypes.半角数字);
        }

        /// <summary>
        /// インデックスラベルをカウントアップする
        /// </summary>
        public static string IncrementIndexLabel(string text, IndexLabelTypes indexLabelType)
        {
            string ret = "";
            int lgth = 0;
            // Only the last run of the chosen type is incremented, and the text before and after
            // it is kept.
            int pos = GetLastIndexLabelPosition(text, indexLabelType, out lgth);
            int end = pos + lgth - 1;
            // With no such run, the second label is appended, treating the bare text as the first:
            // "copy" becomes "copy2", or "copyB" for half-width capitals. A null text concatenates
            // as empty, giving just "2".
            if (pos < 0)
            {
                char c = '\0';
                switch (indexLabelType)
                {
                    case IndexLabelTypes.半角数字:
                        c = '2';
                        break;
                    case IndexLabelTypes.全角数字:
                        c = '２';
                        break;
                    case IndexLabelTypes.半角大文字アルファベット:
                        c = 'B';
                        break;
                    case IndexLabelTypes.半角小文字アルファベット:
                        c = 'b';
                        break;
                    case IndexLabelTypes.全角大文字アルファベット:
                        c = 'Ｂ';
                        break;
                    case IndexLabelTypes.全角小文字アルファベット:
                        c = 'ｂ';
                        break;
                }
                ret = text + c.ToString();
            }
            else
            {
                // Digits are incremented in place from right to left with carry, so the width and
                // leading zeros are kept: "a007" becomes "a008" and "x09" becomes "x10". A '9' or
                // '９' rolls to zero in its own width, and any other digit is bumped by one code
                // unit, which stops the carry.
                string label = text.Substring(pos, (end - pos) + 1);
                if (indexLabelType == IndexLabelTypes.半角数字 || indexLabelType == IndexLabelTypes.全角数字)
                {
                    //数字の場合は単純インクリメント
                    int i;
                    string sp;
                    for (i = label.Length - 1; i >= 0; i--)
                    {
                        sp = label.Substring(i, 1);
                        if (sp[0] == '9')
                        {
                            label = label.Remove(i, 1);
                            label = label.Insert(i, "0");
                        }
                        else if (sp[0] == '９')
                        {
                            label = label.Remove(i, 1);
                            label = label.Insert(i, "０");
                        }
                        else
                        {
                            char[] cs = label.ToCharArray(i, 1);
                            cs[0]++;
                            label = label.Remove(i, 1);
                            label = label.Insert(i, cs[0].ToString());
                            break;
                        }
                    }
                    // When every digit rolled over, a leading one is added in the same width as
                    // the label: "99" becomes "100" and "９９" becomes "１００".
                    if (i < 0)
                    {
                        sp = label.Substring(0, 1);
                        if (sp[0] >= '0' && sp[0] <= '9')
                        {
                            label = "1" + label;
                        }
                        else
                        {
                            label = "１" + label;
                        }
                    }
                }
                else
                {
                    // Letters go to their numeric value and back, so the label may grow: "Z" gives
                    // 25+1 and becomes "AA", and "AZ" gives 51+1 and becomes "BA". The run holds
                    // only one type, so the one-argument overload detects that type correctly.
                    label = GetIndexLabel(GetIndexLabelValue(label) + 1, indexLabelType);
                }
                // The new label is spliced between the untouched prefix and suffix, and it may be
                // longer than the old one.
                ret = text.Substring(0, pos) + label + text.Substring(end + 1);
            }
            return ret;
        }

        /// <summary>
        /// 最初にみつかったインデックスラベルの位置を返す
        /// </summary>
        public static int GetFirstIndexLabelPosition(string text, IndexLabelTypes indexLabelType, out int length)
        {
            // Both finders return the start index of a contiguous run of the given type and pass
            // its length out. With no run, or with a null or empty text, they return -1 and a
            // length of 0.
            int startPos = -1;
            int endPos = -1;
            length = 0;
            if (text != null && text.Length > 0)
            {
                int i;
                // In this forward scan, the first match fixes the start and the first mismatch
                // after a match ends the run. So "ab12c34" gives 2 with a length of 2.
                for (i = 0; i < text.Length; i++)
                {
                    if (GetIndexLabelType(text[i]) == indexLabelType)
                    {
                        if (startPos < 0)
                        {
                            startPos = i;
                        }
                        endPos = i;
                    }
                    else
                    {
                        if (endPos >= 0)
                        {
                            break;
                        }
                    }
                }
                if (startPos >= 0)
                {
                    length = (endPos - startPos) + 1;
                }
            }
            return startPos;
        }

        /// <summary>
        /// 最後にみつかったインデックスラベルの位置を返す
        /// </summary>
        public static int GetLastIndexLabelPosition(string text, IndexLabelTypes indexLabelType, out int length)
        {
            int startPos = -1;
            int endPos = -1;
            length = 0;
            if (text != null && text.Length > 0)
            {
                // In this backward scan, the first match from the end fixes the end, and the start
                // moves left until a mismatch. So "ab12c34" gives 5 with a length of 2.
                for (int i = text.Length - 1; i >= 0; i--)
                {
                    if (GetIndexLabelType(text[i]) == indexLabelType)
                    {
                        startPos = i;
                        if (endPos < 0)
                        {
                            endPos = i;
                        }
                    }
                    else
                    {
                        if (startPos >= 0)
                        {
                            break;
                        }
                    }
                }
                if (startPos >= 0)
                {
                    length = (endPos - startPos) + 1;
                }
            }
            return startPos;
        }

        /// <summary>
        /// Excelのクリップボード書式からTextの２次元の文字列を抽出する
        /// </summary>
        public static string[,] ToMatrixText(string clipboardText)
        {
            // One trailing newline is dropped so that a copied range ending in a newline does not
            // produce an extra empty row.
            if (clipboardText.Length >= Environment.NewLine.Length)
            {
                if (clipboardText.Substring(clipboardText.Length - Environment.NewLine.Length, Environment.NewLine.Length) == Environment.NewLine)
                {
                    clipboardText = clipboardText.Substring(0, clipboardText.Length - Environment.NewLine.Length);
                }
            }

            // Cells are split on tabs, and rows on CRLF or a lone LF. A CR not followed by LF
            // stays inside the cell.
            List<List<string>> rows = new List<List<string>>();
            List<string> cols = new List<string>();
            string cell = "";
            int i;
            char c;

            for (i = 0; i < clipboardText.Length; i++)
            {
                c = clipboardText[i];
                switch (c)
                {
                    case '\t':
                        cols.Add(cell);
                        cell = "";
                        break;
                    // Only a quote that opens a cell starts a quoted value. A quote anywhere else
                    // in a cell is kept as an ordinary character.
                    case '\"':
                        if (cell.Length == 0)
                        {
                            // The closing quote is searched for in this order: a quote before a
                            // tab, a quote before CRLF, the last quote before LF in the text, then
                            // the last quote in the text. If the quote is the final character, the
                            // rest of the text becomes the cell.
                            int fls = -1;
                            if (clipboardText.Length - i >= 2)
                            {
                                fls = clipboardText.IndexOf("\"\t", i + 1);
                                if (fls < 0)
                                {
                                    fls = clipboardText.IndexOf("\"\r\n", i + 1);
                                    if (fls < 0)
                                    {
                                        fls = clipboardText.LastIndexOf("\"\n", clipboardText.Length - 1);
                                        if (fls < 0)
                                        {
                                            fls = clipboardText.LastIndexOf('\"', clipboardText.Length - 1);
                                        }
                                    }
                                }
                            }
                            if (fls >= 0)
                            {
                                // The cell first keeps its quotes, and they are stripped only if
                                // it holds a tab or LF. A quoted value without either keeps its
                                // quote characters. Moving i to the closing quote makes the loop
                                // resume at the separator after it.
                                cell = clipboardText.Substring(i, (fls - i) + 1);
                                if (cell.IndexOf('\t', 0) >= 0 || cell.IndexOf('\n', 0) >= 0)
                                {
                                    cell = cell.Substring(1, cell.Length - 2);
                                }
                                i = fls;
                            }
                            else
                            {
                                cell = clipboardText.Substring(i, clipboardText.Length - i);
                                i = clipboardText.Length - 1;
                            }
                        }
                        else
                        {
                            cell += c;
                        }
                        break;
                    case '\r':
                        // IndexOf from i equals i only when an LF directly follows the CR. The i++
                        // then skips that LF so it does not end a second row.
                        if (clipboardText.IndexOf("\r\n", i) == i)
                        {
                            cols.Add(cell);
                            rows.Add(cols);
                            cols = new List<string>();
                            cell = "";
                            i++;
                        }
                        else
                        {
                            cell += c;
                        }
                        break;
                    case '\n':
                        cols.Add(cell);
                        rows.Add(cols);
                        cols = new List<string>();
                        cell = "";
                        break;
                    default:
                        cell += c;
                        break;
                }
            }
            // The last cell and row are always added, so empty input gives a 1×1 array holding an
            // empty string.
            cols.Add(cell);
            rows.Add(cols);

            int colMax = 0;
            for (i = 0; i < rows.Count; i++)
            {
                colMax = Math.Max(rows[i].Count, colMax);
            }
            // The array is indexed [column, row] and is as wide as the longest row, so shorter
            // rows leave null in their missing cells. For example, "a\tb\r\nc" gives [0,0]="a",
            // [1,0]="b", [0,1]="c" and [1,1]=null.
            string[,] ret = new string[colMax, rows.Count];
            for (i = 0; i < rows.Count; i++)
            {
                for (int j = 0; j < rows[i].Count; j++)
                {
                    ret[j, i] = rows[i][j];
                }
            }
            return ret;
        }

        /// <summary>
        /// Like VB.Strcomp function with vbNumberCompare option.
        /// </summary>
        public static int CompareNumberTo(string text1, string text2)
        {
            // Makes digit runs compare by numeric value by zero-padding paired runs to the same
            // width before an ordinary string.Compare. For example, "file9" and "file10" become
            // "file09" and "file10", so the result is negative.
            int ret = 0;

            List<TextNumberInfo> list1 = new List<TextNumberInfo>();
            int ptr = 0;
            int lgth;
            int index;
            // Collects the position and length of every half-width digit run in text1, and the
            // loop below does the same for text2. After a run, ptr++ skips the character that
            // follows it, which is never a digit because the run is maximal.
            while (ptr < text1.Length)
            {
                lgth = 0;
                index = GetFirstIndexLabelPosition(text1.Substring(ptr), IndexLabelTypes.半角数字, out lgth);
                if (index >= 0)
                {
                    list1.Add(new TextNumberInfo(ptr + index, lgth));
                    ptr = ptr + index + lgth;
                }
                else
                {
                    break;
                }
                ptr++;
            }

            List<TextNumberInfo> list2 = new List<TextNumberInfo>();
            ptr = 0;
            while (ptr < text2.Length)
            {
                lgth = 0;
                index = GetFirstIndexLabelPosition(text2.Substring(ptr), IndexLabelTypes.半角数字, out lgth);
                if (index >= 0)
                {
                    list2.Add(new TextNumberInfo(ptr + index, lgth));
                    ptr = ptr + index + lgth;
                }
                else
                {
                    break;
                }
                ptr++;
            }

            // When the counts differ, the leading runs of the longer list are dropped, so runs are
            // paired from the end: the last run of each text goes with the last run of the other.
            if (list1.Count < list2.Count)
            {
                list2.RemoveRange(0, list2.Count - list1.Count);
            }
            else if (list1.Count > list2.Count)
            {
                list1.RemoveRange(0, list1.Count - list2.Count);
            }

            if (list1.Count > 0)
            {
                // Pairs are rewritten from last to first because padding can lengthen a run.
                // Working backward keeps the stored positions of earlier runs valid.
                for (ptr = list1.Count - 1; ptr >= 0; ptr--)
                {
                    // Both values of a pair are formatted with as many zeros as the longer run.
                    // For example, "7" and "12" become "07" and "12", and "007" against "12"
                    // becomes "007" and "012". The numbers themselves come from
                    // ConvertValue.ToInt.
                    int zerofill = Math.Max(list1[ptr].Length, list2[ptr].Length);
                    text1 = (list1[ptr].Position > 0 ? text1.Substring(0, list1[ptr].Position) : "")
                        + ConvertValue.ToInt(text1.Substring(list1[ptr].Position, list1[ptr].Length)).ToString(new string('0', zerofill))
                        + (list1[ptr].Position + list1[ptr].Length < text1.Length ? text1.Substring(list1[ptr].Position + list1[ptr].Length) : "");
                    text2 = (list2[ptr].Position > 0 ? text2.Substring(0, list2[ptr].Position) : "")
                        + ConvertValue.ToInt(text2.Substring(list2[ptr].Position, list2[ptr].Length)).ToString(new string('0', zerofill))
                        + (list2[ptr].Position + list2[ptr].Length < text2.Length ? text2.Substring(list2[ptr].Position + list2[ptr].Length) : "");
                }
            }

            // string.Compare here is culture-sensitive. It returns a negative, zero or positive
            // value whose size carries no meaning.
            ret = string.Compare(text1, text2);

            return ret;
        }

        /// <summary>
        /// 文字のタイプ
        /// </summary>
        public enum IndexLabelTypes
        {
            /// <summary>
            /// None marks any character outside the tested ranges. The six other members match the
            /// six ranges checked in GetIndexLabelType.
            /// </summary>
            None,
            半角数字,
            全角数字,
            半角大文字アルファベット,
            半角小文字アルファベット,
            全角大文字アルファベット,
            全角小文字アルファベット
        }

        /// <summary>
        /// テキスト中の数字の位置情報
        /// </summary>
        private struct TextNumberInfo
        {
            /// <summary>
            /// These hold the start index and length of one digit run, measured in the text before
            /// any run was rewritten.
            /// </summary>
            public int Position;
            public int Length;
            public TextNumberInfo(int position, int length)
            {
                this.Position = position;
                this.Length = length;
            }
            public bool IsEmpty
            {
                get
                {
                    return (this.Length != 0);
                }
            }
        }
    }

    /// <summary>
    /// Dictionaryを2つ使って、キーとバリューを入れ替えたものと、両方からキーを検索できるようにしたクラス(Add以外の初期メソッドは一部非対応)
    /// </summary>
    public class KeyToKey<TKey1, TKey2>
    {
        /// <summary>
        /// Two dictionaries hold the same pairs in opposite directions. Every change must touch
        /// both so that lookups from either side agree.
        /// </summary>
        protected Dictionary<TKey1, TKey2> key1s = null;
        protected Dictionary<TKey2, TKey1> key2s = null;
        public KeyToKey()
        {
            key1s = new Dictionary<TKey1, TKey2>();
            key2s = new Dictionary<TKey2, TKey1>();
        }
        /// <summary>
        /// Count comes from the first dictionary alone. It matches the second only while both are
        /// changed together.
        /// </summary>
        public int Count
        {
            get
            {
                return (key1s.Count);
            }
        }
        public void Clear()
        {
            key1s.Clear();
            key2s.Clear();
        }
        public bool ContainsKey1(TKey1 key1)
        {
            return key1s.ContainsKey(key1);
        }
        public bool ContainsKey2(TKey2 key2)
        {
            return key2s.ContainsKey(key2);
        }
        /// <summary>
        /// key1 must be new in the first dictionary and key2 new in the second, because
        /// Dictionary.Add throws ArgumentException on a duplicate. The first dictionary is written
        /// before the second.
        /// </summary>
        public void Add(TKey1 key1, TKey2 key2)
        {
            key1s.Add(key1, key2);
            key2s.Add(key2, key1);
        }
        /// <summary>
        /// Both direct lookups throw KeyNotFoundException for an absent key.
        /// </summary>
        public TKey1 GetKey1(TKey2 key2)
        {
            return key2s[key2];
        }
        /// <summary>
        /// Each call copies all keys into a new array, so it takes time proportional to Count. The
        /// index follows the Dictionary's key enumeration order, and an index outside 0..Count-1
        /// throws IndexOutOfRangeException.
        /// </summary>
        public TKey1 GetKey1At(int index)
        {
            TKey1[] keys = new TKey1[key1s.Keys.Count];
            key1s.Keys.CopyTo(keys, 0);
            return keys[index];
        }
        public TKey2 GetKey2(TKey1 key1)
        {
            return key1s[key1];
        }
        public TKey2 GetKey2At(int index)
        {
            TKey2[] keys = new TKey2[key2s.Keys.Count];
            key2s.Keys.CopyTo(keys, 0);
            return keys[index];
        }
        /// <summary>
        /// Key1s and Key2s expose the live key collections, so they reflect later Add and Clear
        /// calls.
        /// </summary>
        public Dictionary<TKey1, TKey2>.KeyCollection Key1s
        {
            get
            {
                return key1s.Keys;
            }
        }
        public Dictionary<TKey2, TKey1>.KeyCollection Key2s
        {
            get
            {
                return key2s.Keys;
            }
        }
    }
}
