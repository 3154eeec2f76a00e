/*
 * Wraps an Excel Range COM object and exposes its properties and methods through late-bound
 * InvokeMember calls on the object's runtime type. Getters turn Excel's boxed results into .NET
 * types: unboxing casts for integers, Convert for floats and booleans, and a DBNull check where a
 * property can report mixed state. Members that reach a sub-object (Cells, Rows, Columns, Font,
 * Borders, Interior, Validation, FormatConditions) fetch a new COM object and hand it to a fresh
 * wrapper, which the caller then owns and should dispose. Disposing a range releases only its own
 * reference; wrappers derived from it keep theirs.
 */
using System;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Excelセル領域クラス
    /// </summary>
    public class Range : IDisposable
    {
        /// <summary>
        /// Set by Dispose so that a second Dispose does not release the same reference again.
        /// </summary>
        protected bool _disposed = false;
        /// <summary>
        /// The late-bound Range; null after Dispose, so any member used afterwards throws
        /// NullReferenceException.
        /// </summary>
        protected object _excelObject = null;

        #region ネストされた型

        /// <summary>
        /// 改ページの列挙
        /// </summary>
        public enum XlPageBreak
        {
            /// <summary>
            /// The PageBreak setter passes these numbers straight to Excel, so they must equal
            /// Excel's own page-break constants.
            /// </summary>
            xlPageBreakAutomatic = -4105,
            xlPageBreakManual = -4135,
            xlPageBreakNone = -4142
        }

        #endregion

        #region コンストラクタ

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="rangeObj">ExcelインスタンスのRange</param>
        public Range(object rangeObj)
        {
            // No null check is made here; a null reference fails only when a member is first used.
            _excelObject = rangeObj;
        }

        #endregion

        #region When Disposed

        public void Dispose()
        {
            // C#のガベージコレクション対象から除外しない（ファイナライザを実行する）
            Dispose(true);

            // C#のガベージコレクション対象から除外する（ファイナライザを実行しない）
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// クリーンアップ
        /// </summary>
        /// <param name="disposing"></param>
        protected virtual void Dispose(bool disposing)
        {
            if (!_disposed)
            {
                if (disposing)
                {
                    // Release happens only when disposing is true and only for a COM object; any
                    // other object is just dropped.
                    if (_excelObject != null)
                    {
                        // Excelインスタンスをアンロードする
                        if (System.Runtime.InteropServices.Marshal.IsComObject(_excelObject)) System.Runtime.InteropServices.Marshal.ReleaseComObject(_excelObject);
                    }
                }

                // Cleared whether or not a release took place, which leaves the wrapper unusable
                // from here on.
                _excelObject = null;
                _disposed = true;
            }
        }

        #endregion

        #region プロパティ

        /// <summary>
        /// ExcelオブジェクトインスタンスのRange
        /// </summary>
        public object ExcelObject
        {
            // Exposes the raw COM object so it can be passed as an argument, as Copy and
            // WorkSheet.Range do. It stays owned by this wrapper, so callers should not release
            // it.
            get { return _excelObject; }
        }
        
        #endregion

        #region Rangeオブジェクトの属性

        /// <summary>
        /// 指定した範囲のセル数
        /// </summary>
        public int Count
        {
            get
            {
                // Unboxing cast: it succeeds only if Excel returns a boxed int, and throws
                // InvalidCastException for any other boxed type.
                int count = (int)_excelObject.GetType().InvokeMember("Count",
                    System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);
                return count;
            }
        }

        #endregion

        #region Rangeオブジェクトの公開メソッド

        /// <summary>
        /// 指定されたRange オブジェクト上のセルを表します。
        /// </summary>
        /// <returns>Range</returns>
        public Range Cells()
        {
            // Without arguments, Cells returns every cell of this range as a new COM object, owned
            // by the returned wrapper.
            object cells = _excelObject.GetType().InvokeMember("Cells",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            return new Range(cells);
        }

        /// <summary>
        /// 指定されたRange オブジェクト上のセルを表します。
        /// </summary>
        /// <returns>Range</returns>
        public Range Cells(int rowIndex, int columnIndex)
        {
            // The indexes are relative to this range and are passed unchanged, so they are
            // 1-based: Cells(1, 1) is this range's top-left cell.
            object[] Parameters = new Object[2] { rowIndex, columnIndex };
            object cells = _excelObject.GetType().InvokeMember("Cells",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, Parameters);

            return new Range(cells);
        }

        /// <summary>
        /// 指定された範囲上の行を返します。
        /// </summary>
        /// <returns>Range</returns>
        public Range Rows()
        {
            object rows = _excelObject.GetType().InvokeMember("Rows",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            return new Range(rows);
        }

        /// <summary>
        /// 指定された範囲上の行を返します。
        /// </summary>
        /// <returns>Range</returns>
        public Range Rows(int rowIndex)
        {
            // The row number is 1-based and relative to this range. Unlike WorkBooks.Item, no
            // index shift is applied.
            object[] Parameters = new Object[1] { rowIndex };
            object rows = _excelObject.GetType().InvokeMember("Rows",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, Parameters);

            return new Range(rows);
        }

        /// <summary>
        /// 指定された範囲上の列を返します。
        /// </summary>
        /// <returns>Range</returns>
        public Range Columns()
        {
            object column = _excelObject.GetType().InvokeMember("Columns",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            return new Range(column);
        }

        /// <summary>
        /// 指定された範囲上の列を返します。
        /// </summary>
        /// <returns>Range</returns>
        public Range Columns(int columnIndex)
        {
            // As with Rows(int), the 1-based column index goes to Excel unchanged.
            object[] Parameters = new Object[1] { columnIndex };
            object column = _excelObject.GetType().InvokeMember("Columns",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, Parameters);

            return new Range(column);
        }

        /// <summary>
        /// Fontオブジェクトを返します。
        /// </summary>
        /// <returns>Font</returns>
        public Font Font()
        {
            // The returned Font wrapper holds its own COM reference and must be disposed
            // separately from this range.
            object font = _excelObject.GetType().InvokeMember("Font",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            return new Font(font);
        }

        #endregion

        #region Rangeオブジェクトの属性
        /// <summary>
        /// 行の番号を取得します。 
        /// </summary>
        public int Row
        {
            get
            {
                // Unboxing cast, so Excel must return a boxed int; the value is the row of the
                // range's first cell.
                int row = (int)_excelObject.GetType().InvokeMember("Row",
                    System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);
                return row;
            }
        }

        /// <summary>
        /// 列の番号を返します。 
        /// </summary>
        public int Column
        {
            get
            {
                // Same unboxing rule as Row, applied to the first cell's column.
                int column = (int)_excelObject.GetType().InvokeMember("Column",
                    System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);
                return column;
            }
        }

        /// <summary>
        /// 範囲の幅を返します。
        /// </summary>
        public float Width
        {
            get
            {
                object objWidth = _excelObject.GetType().InvokeMember("Width",
                    System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);
                // Convert.ToSingle accepts Excel's numeric result, for example a boxed double, and
                // narrows it to float.
                float width = Convert.ToSingle(objWidth);
                return width;
            }
        }
       
        /// <summary>
        /// 範囲の高さを返します。
        /// </summary>
        public float Height
        {
            get
            {
                object objHeight = _excelObject.GetType().InvokeMember("Height",
                    System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);
                float height = Convert.ToSingle(objHeight);
                return height;
            }
        }

        /// <summary>
        /// 値を取得または設定します。
        /// </summary>
        public object Value
        {
            get
            {
                // Returned unconverted, so the caller must handle whatever boxed type Excel
                // returns.
                object value = _excelObject.GetType().InvokeMember("Value",
                        System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

                return value;
            }
            set
            {
                // The value is wrapped in a one-element argument array, as InvokeMember requires
                // for SetProperty.
                object[] Parameters = new Object[1] { value };
                _excelObject.GetType().InvokeMember("Value",
                        System.Reflection.BindingFlags.SetProperty, null, _excelObject, Parameters);
            }
        }

        /// <summary>
        /// 設定されている列幅に収まるように、文字のサイズを自動的に調整するかどうかを示す値。
        /// </summary>
        public bool ShrinkToFit
        {
            get
            {
                object shrinkToFit = _excelObject.GetType().InvokeMember("ShrinkToFit",
                        System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

                // If Excel answers DBNull, the case WrapText checks for, Convert.ToBoolean throws
                // InvalidCastException here, because this property has no null result.
                return Convert.ToBoolean(shrinkToFit);
            }
            set
            {
                object[] Parameters = new Object[1] { value };
                _excelObject.GetType().InvokeMember("ShrinkToFit",
                        System.Reflection.BindingFlags.SetProperty, null, _excelObject, Parameters);
            }
        }

        /// <summary>
        /// 水平方向のセルの配置を示す定数。
        /// </summary>
        public XlHorizontalAlignment HorizontalAlignment
        {
            get
            {
                object horizontalAlignment = _excelObject.GetType().InvokeMember("HorizontalAlignment",
                        System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

                // The result is passed through Convert.ToInt32 before the enum cast, so a boxed
                // double or short still maps onto the enum.
                return (XlHorizontalAlignment)Convert.ToInt32(horizontalAlignment);
            }
            set
            {
                // The enum is boxed as its own type and sent without an int conversion, unlike the
                // PageBreak setter.
                object[] Parameters = new Object[1] { value };
                _excelObject.GetType().InvokeMember("HorizontalAlignment",
                        System.Reflection.BindingFlags.SetProperty, null, _excelObject, Parameters);
            }
        }

        /// <summary>
        /// セルの垂直方向の配置を示す定数。
        /// </summary>
        public XlVerticalAlignment VerticalAlignment
        {
            get
            {
                object verticalAlignment = _excelObject.GetType().InvokeMember("VerticalAlignment",
                        System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

                return (XlVerticalAlignment)Convert.ToInt32(verticalAlignment);
            }
            set
            {
                object[] Parameters = new Object[1] { value };
                _excelObject.GetType().InvokeMember("VerticalAlignment",
                        System.Reflection.BindingFlags.SetProperty, null, _excelObject, Parameters);
            }
        }

        /// <summary>
        /// 指定したセルまたは罫線オブジェクト。
        /// </summary>
        public Borders Borders()
        {
            object borders = _excelObject.GetType().InvokeMember("Borders",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            return new Borders(borders);
        }

        /// <summary>
        /// 指定したセル範囲の名前を取得または設定します。 
        /// </summary>
        public string Name
        {
            get
            {
                object name = _excelObject.GetType().InvokeMember("Name",
                        System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

                // Excel may answer with a Name object rather than text; in that case the code
                // reads that object's own Name property to get the string.
                if (name != null && System.Runtime.InteropServices.Marshal.IsComObject(name))
                {
                    object nameObj = name;
                    try
                    {
                        name = nameObj.GetType().InvokeMember("Name",
                                System.Reflection.BindingFlags.GetProperty, null, nameObj, null);
                    }
                    finally
                    {
                        // The intermediate Name object is released in finally, so its reference is
                        // dropped even if reading it throws.
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(nameObj);
                    }
                }

                // A null result becomes an empty string.
                return Convert.ToString(name);
            }
            set
            {
                object[] Parameters = new Object[1] { value };
                _excelObject.GetType().InvokeMember("Name",
                        System.Reflection.BindingFlags.SetProperty, null, _excelObject, Parameters);
            }
        }

        /// <summary>
        /// 値が、設定した列幅で折り返して表示されているかどうかを示す値。
        ///  nullは混在状態
        /// </summary>
        public bool? WrapText
        {
            get
            {
                object wrapText = _excelObject.GetType().InvokeMember("WrapText",
                        System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

                // Excel answers Null (DBNull here) when the cells differ.
                return wrapText is DBNull ? (bool?)null : Convert.ToBoolean(wrapText);
            }
            set
            {
                object[] Parameters = new Object[1] { value };
                _excelObject.GetType().InvokeMember("WrapText",
                        System.Reflection.BindingFlags.SetProperty, null, _excelObject, Parameters);
            }
        }

        /// <summary>
        /// オブジェクトがロックされているかどうかを示す値。
        /// </summary>
        public bool Locked
        {
            get
            {
                object locked = _excelObject.GetType().InvokeMember("Locked",
                        System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

                return Convert.ToBoolean(locked);
            }
            set
            {
                object[] Parameters = new Object[1] { value };
                _excelObject.GetType().InvokeMember("Locked",
                        System.Reflection.BindingFlags.SetProperty, null, _excelObject, Parameters);
            }
        }

        /// <summary>
        /// マージセルかどうかを示す値。
        ///  nullは混在状態
        /// </summary>
        public bool? MergeCells
        {
            get
            {
                object mergeCells = _excelObject.GetType().InvokeMember("MergeCells",
                        System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

                // Uses the same DBNull rule as WrapText: null means Excel reported a mix;
                // otherwise the boxed result is converted to bool.
                return mergeCells is DBNull ? (bool?)null : Convert.ToBoolean(mergeCells);
            }
            set
            {
                object[] Parameters = new Object[1] { value };
                _excelObject.GetType().InvokeMember("MergeCells",
                        System.Reflection.BindingFlags.SetProperty, null, _excelObject, Parameters);
            }
        }
        #endregion

        #region Rangeオブジェクトの公開メソッド

        /// <summary>
        /// 指定された範囲の内容を、指定された範囲またはその左上隅から始まるクリップボードにコピーします。
        /// </summary>
        public void Copy(Range destRange)
        {
            // Passes the destination's raw COM object; a null destRange throws
            // NullReferenceException before Excel is called.
            object[] Parameters = new Object[1] { destRange.ExcelObject };

            _excelObject.GetType().InvokeMember("Copy",
                System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, Parameters);
        }
    
        /// <summary>
        ///  指定された範囲への挿入。
        /// </summary>
        public void Insert()
        {
            // Called with no arguments, so every optional argument of Excel's Insert keeps its
            // default.
            _excelObject.GetType().InvokeMember("Insert",
                System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, null);
        }

        /// <summary>
        /// 削除。
        /// </summary>
        public void Delete()
        {
            // Also called without arguments, so Excel's defaults apply.
            _excelObject.GetType().InvokeMember("Delete",
                System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, null);
        }

        /// <summary>
        /// Interiorオブジェクトを返します。
        /// </summary>
        /// <returns>Interior</returns>
        public Interior Interior()
        {
            // The Interior wrapper receives its own COM reference and needs its own Dispose.
            object interior = _excelObject.GetType().InvokeMember("Interior",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            return new Interior(interior);
        }
        /// <summary>
        /// Validationオブジェクトを返します。
        /// </summary>
        /// <returns>Validation</returns>
        public Validation Validation()
        {
            // As with Interior, the caller owns and disposes the returned Validation wrapper.
            object validation = _excelObject.GetType().InvokeMember("Validation",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            return new Validation(validation);
        }

        /// <summary>
        /// FormatConditionオブジェクトを返します。
        /// </summary>
        public FormatConditions FormatConditions()
        {
            // The returned FormatConditions wrapper likewise owns a separate reference.
            object formatConditions = _excelObject.GetType().InvokeMember("FormatConditions",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            return new FormatConditions(formatConditions);
        }

        /// <summary>
        /// 対象オブジェクトの選択。
        /// </summary>
        public void Select()
        {
            // No arguments are passed to Excel's Select.
            _excelObject.GetType().InvokeMember("Select",
                System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, null);
        }
        #endregion

        #region Rangeオブジェクトの属性
        /// <summary>
        /// 改ページの位置を調整します。
        /// </summary>
        public XlPageBreak PageBreak
        {
            get
            {
                object pagebreak = _excelObject.GetType().InvokeMember("PageBreak",
                        System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

                // Direct unboxing to the enum works only if Excel returns a boxed int, the enum's
                // underlying type; any other boxed type throws InvalidCastException.
                XlPageBreak retPageBreak = (XlPageBreak)pagebreak;
                return retPageBreak;
            }
            set
            {
                // Cast to int so Excel receives a plain integer rather than a boxed .NET enum.
                object[] Parameters = new Object[1] { (int)value };
                _excelObject.GetType().InvokeMember("PageBreak",
                        System.Reflection.BindingFlags.SetProperty, null, _excelObject, Parameters);
            }
        }

        /// <summary>
        /// オブジェクトの全列の列幅を表す値。 
        /// </summary>
        public float ColumnWidth
        {
            get
            {
                object width = _excelObject.GetType().InvokeMember("ColumnWidth",
                        System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);
                // The result is converted to float, so any precision beyond float is lost on read.
                return Convert.ToSingle(width);
            }
            set
            {
                object[] Parameters = new Object[1] { Convert.ToSingle(value) };
                _excelObject.GetType().InvokeMember("ColumnWidth",
                        System.Reflection.BindingFlags.SetProperty, null, _excelObject, Parameters);
            }
        }

        /// <summary>
        /// オブジェクトの高さ (行のフォント サイズに対する倍数)。 
        /// </summary>
        public float RowHeight
        {
            get
            {
                object height = _excelObject.GetType().InvokeMember("RowHeight",
                        System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);
                // As with ColumnWidth, Excel's numeric result is narrowed to float.
                return Convert.ToSingle(height);
            }
            set
            {
                object[] Parameters = new Object[1] { Convert.ToSingle(value) };
                _excelObject.GetType().InvokeMember("RowHeight",
                        System.Reflection.BindingFlags.SetProperty, null, _excelObject, Parameters);
            }
        }

        #endregion

        /// <summary>
        /// セルの結合。
        /// </summary>
        public void Merge()
        {
            // Merges all cells of this range; no arguments are passed, so Excel's default applies
            // to the optional Across argument.
            _excelObject.GetType().InvokeMember("Merge",
                System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, null);
        }

    }
}
