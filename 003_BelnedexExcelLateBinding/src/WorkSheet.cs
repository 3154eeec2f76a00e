/*
 * Wraps an Excel Worksheet COM object and gives late-bound access to its cells, rows, columns,
 * page setup, shapes, charts, printing, copying, naming and protection. Every call goes through
 * InvokeMember on the object's runtime type. Each member that yields a sub-object wraps it in a
 * new wrapper (Range, PageSetup, ChartObjects, Shapes) that the caller owns and must dispose.
 * Range(row1, col1, row2, col2) builds two temporary cell wrappers, asks the sheet for the range
 * between them, then disposes the temporaries. The wrapper owns one COM reference until Dispose
 * releases it, after which every member throws NullReferenceException.
 */
using System;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Excelシートクラス
    /// </summary>
    public class WorkSheet : IDisposable
    {
        protected bool _disposed = false;
        /// <summary>
        /// Owned Worksheet reference. Other code reads it through WorkSheetObj, and Copy reads it
        /// directly from another instance.
        /// </summary>
        protected object _excelObject = null;

        #region コンストラクタ

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="workSheetObj">ExcelインスタンスのWorkSheet</param>
        public WorkSheet(object workSheetObj)
        {
            // Takes ownership: Dispose releases this reference.
            _excelObject = workSheetObj;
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
                    // Releases only a COM object; a second Dispose finds _disposed set and skips
                    // this.
                    if (_excelObject != null)
                    {
                        // Excelインスタンスをアンロードする
                        if (System.Runtime.InteropServices.Marshal.IsComObject(_excelObject)) System.Runtime.InteropServices.Marshal.ReleaseComObject(_excelObject);
                    }
                }

                _excelObject = null;
                _disposed = true;
            }
        }

        #endregion

        #region WorkSheetオブジェクトのメソッド

        /// <summary>
        /// シートをアクティブにします
        /// </summary>
        public void Activate()
        {
            // Called with no arguments.
            _excelObject.GetType().InvokeMember("Activate",
                System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, null);
        }

        #endregion

        #region プロパティ

        /// <summary>
        /// ExcelオブジェクトインスタンスのWorkSheet
        /// </summary>
        public object WorkSheetObj
        {
            // Returns the raw COM object without adding a reference; it stays owned by this
            // wrapper, so callers should not release it.
            get { return _excelObject; }
        }

        #endregion

        #region WorkSheetオブジェクトのメソッド

        /// <summary>
        /// アクティブシートの印刷を行います
        /// </summary>
        public void PrintOut()
        {
            // 印刷
            PrintOut(null, null, null, null, null, null, null, null);
        }

        /// <summary>
        /// アクティブシートの印刷を行います
        /// </summary>
        /// <param name="from">印刷を開始するページ番号（印刷開始ページが定義されていない場合はInt.Missing</param>
        /// <param name="to">印刷を終了するページ番号（印刷終了ページが定義されていない場合はInt.Missing）</param>
        /// <param name="copies">印刷部数（省略した場合は1）</param>
        /// <param name="preview">true:印刷プレビューを行を行ってから印刷（省略した場合はfalse）</param>
        /// <param name="activePrinter">印刷に使用するプリンタの名前（省略した場合はExcelの規定のプリンタが対象）</param>
        /// <param name="printToFile">true：ファイルに印刷（省略するとfalse）</param>
        /// <param name="collate">true:部単位で印刷する（省略した場合true）</param>
        /// <param name="prToFileName">ファイルに印刷する場合、印刷出力先のファイル名を含むパスを指定する（省略可能）</param>
        public void PrintOut(
            object from, object to, object copies, object preview, object activePrinter,
            object printToFile, object collate, object prToFileName)
        {
            // すべてnullだったら、Parameterにnullをセットする（nullが混在するときはそのまま）
            object[] Parameters = new Object[8] { from, to, copies, preview, activePrinter, printToFile, collate, prToFileName };

            // Scans for any supplied argument; the first non-null one ends the scan.
            bool all_null = true;
            foreach (object parameter in Parameters)
            {
                if (parameter != null)
                {
                    all_null = false;
                    break;
                }
            }

            // If no argument was supplied, a null argument array calls PrintOut with no arguments
            // at all, so Excel uses every default. If even one argument was supplied, all eight
            // slots are sent, nulls included.
            if (all_null)
            {
                Parameters = null;
            }

            // 印刷
            try
            {
                // Any exception from the print call is caught and discarded, so the method returns
                // normally even when printing fails.
                _excelObject.GetType().InvokeMember("PrintOut",
                 System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, Parameters);
            }
            catch
            { }
        }
        /// <summary>
        /// PageSetupオブジェクトを返します。
        /// </summary>
        /// <returns>PageSetup</returns>
        public PageSetup PageSetup()
        {
            // Returns a PageSetup wrapper that owns a new COM reference.
            object pageSetup = _excelObject.GetType().InvokeMember("PageSetup",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            return new PageSetup(pageSetup);
        }
        /// <summary>
        /// 使用されているセルの範囲を返します。
        /// </summary>
        /// <returns>Range</returns>
        public Range UsedRange()
        {
            object usedrange = _excelObject.GetType().InvokeMember("UsedRange",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            // The caller owns the returned Range and should dispose it.
            return new Range(usedrange);
        }

        /// <summary>
        /// シートのRangeを取得する。
        /// </summary>
        /// <param name="cell1"></param>
        /// <returns></returns>
        public Range Range(Range cell1)
        {
            // Only cell1's COM object is passed; cell1 itself stays with the caller, who still
            // disposes it.
            object[] Parameters = new Object[1] { cell1.ExcelObject };

            object range = _excelObject.GetType().InvokeMember("Range",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, Parameters);

            return new Range(range);
        }

        /// <summary>
        /// シートのRangeを取得する。
        /// </summary>
        /// <returns></returns>
        public Range Range(Range cell1, Range cell2)
        {
            // Excel returns the rectangle spanning both cells, whichever corner each one is.
            object[] Parameters = new Object[2] { cell1.ExcelObject, cell2.ExcelObject };

            object range = _excelObject.GetType().InvokeMember("Range",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, Parameters);

            return new Range(range);
        }

        /// <summary>
        /// シートのRangeを取得する。
        /// </summary>
        /// <returns></returns>
        public Range Range(int rowIndex1, int columnIndex1, int rowIndex2, int columnIndex2)
        {
            // For example, Range(1, 1, 3, 2) fetches cells A1 and B3 and returns the six-cell
            // range A1:B3.
            Range cell1 = Cells(rowIndex1, columnIndex1);
            Range cell2 = Cells(rowIndex2, columnIndex2);
            Range range = Range(cell1, cell2);

            // The corner wrappers are released once the range is built; the returned range holds
            // its own reference and is unaffected.
            cell1.Dispose();
            cell2.Dispose();

            return range;
        }

        /// <summary>
        /// シートのセル領域を取得する。
        /// </summary>
        public Range Cells()
        {
            // All cells of the sheet, as a Range the caller owns.
            object cells = _excelObject.GetType().InvokeMember("Cells",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            return new Range(cells);
        }

        /// <summary>
        /// シートのセル領域を取得する。
        /// </summary>
        /// <param name="rowIndex"></param>
        /// <param name="columnIndex"></param>
        /// <returns></returns>
        public Range Cells(int rowIndex, int columnIndex)
        {
            // The indexes are Excel's 1-based sheet coordinates and are passed unchanged: Cells(2,
            // 3) is C2.
            object[] Parameters = new Object[2] { rowIndex, columnIndex };

            object cells = _excelObject.GetType().InvokeMember("Cells",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, Parameters);

            return new Range(cells);
        }

        /// <summary>
        /// シートの行の取得
        /// </summary>
        /// <returns></returns>
        public Range Rows()
        {
            object rows = _excelObject.GetType().InvokeMember("Rows",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            return new Range(rows);
        }

        /// <summary>
        /// シートの行の取得
        /// </summary>
        /// <param name="rowIndex"></param>
        /// <returns></returns>
        public Range Rows(int rowIndex)
        {
            // The 1-based row number is passed straight to Excel.
            object[] Parameters = new Object[1] { rowIndex };

            object rows = _excelObject.GetType().InvokeMember("Rows",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, Parameters);

            return new Range(rows);
        }

        /// <summary>
        /// シートの行の取得
        /// </summary>
        /// <param name="firstRow"></param>
        /// <param name="lastRow"></param>
        /// <returns></returns>
        public Range Rows(int firstRow, int lastRow)
        {
            // Builds an address such as "3:10" for Rows(3, 10). The "#######" format prints every
            // digit of a nonzero number but gives an empty string for 0, so Rows(0, 5) sends ":5".
            string rowPara = firstRow.ToString("#######") + ":" + lastRow.ToString("#######");

            object[] Parameters = new Object[1] { rowPara };

            object rows = _excelObject.GetType().InvokeMember("Rows",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, Parameters);

            return new Range(rows);
        }

        /// <summary>
        /// シートの列の取得
        /// </summary>
        /// <returns></returns>
        public Range Columns()
        {
            object columns = _excelObject.GetType().InvokeMember("Columns",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            return new Range(columns);
        }

        /// <summary>
        /// シートの列の取得
        /// </summary>
        /// <param name="columnIndex"></param>
        /// <returns></returns>
        public Range Columns(int columnIndex)
        {
            // The 1-based column number, as Excel counts it.
            object[] Parameters = new Object[1];
            Parameters[0] = columnIndex;

            object columns = _excelObject.GetType().InvokeMember("Columns",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, Parameters);

            return new Range(columns);
        }
               
        /// <summary>
        ///  対象オブジェクトの選択
        ///  セルを選択した場合は セル上にカーソルを移動し
        ///  シートを選択した場合 は シートのA1セルにカーソルが移動し シートのアクティブ化が行われる
        /// </summary>
        /// <param name="replace">現在の選択範囲をクリアする場合は True。</param>
        public void Select(bool replace)
        {
            // replace is sent as Select's single argument.
            object[] Parameters = new Object[] {replace};
            _excelObject.GetType().InvokeMember("Select",
                System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, Parameters);
        }
       
        /// <summary>
        /// ChartObjectsオブジェクトを返します。
        /// </summary>
        /// <returns>ChartObjects</returns>
        public ChartObjects ChartObjects()
        {
            object chartObjects = _excelObject.GetType().InvokeMember("ChartObjects",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            // The caller owns the returned ChartObjects wrapper.
            return new ChartObjects(chartObjects);
        }
    
        /// <summary>
        /// シェイプオブジェクトを返します。
        /// </summary>
        /// <returns></returns>
        public Shapes Shapes()
        {
            object shapes = _excelObject.GetType().InvokeMember("Shapes",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            // Shapes receives this sheet wrapper along with the COM object.
            return new Shapes(this, shapes);
        }

        /// <summary>
        ///  ワークシートのコピー
        /// </summary>
        /// <param name="workSheet"></param>
        /// <param name="position"></param>
        public void Copy(WorkSheet workSheet, SheetPosition position)
        {
            // A null target sheet makes the method do nothing.
            if (workSheet != null)
            {
                object[] Parameters = null;
                
                // Copy takes Before and After positionally. The unused slot gets Missing.Value so
                // Excel treats it as omitted, and the copy of this sheet is placed next to
                // workSheet. A position that is neither Before nor After copies nothing.
                if (position == SheetPosition.Before)
                {
                    // Beforeにコピー
                    Parameters = new Object[] { workSheet._excelObject, System.Reflection.Missing.Value };

                    _excelObject.GetType().InvokeMember("Copy",
                        System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, Parameters);
                }
                else if (position == SheetPosition.After)
                {
                    // Afterにコピー
                    Parameters = new Object[] { System.Reflection.Missing.Value, workSheet._excelObject };

                    _excelObject.GetType().InvokeMember("Copy",
                        System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, Parameters);
                }
            }
        }

        /// <summary>
        /// シート名の取得と設定
        /// </summary>
        public string Name
        {
            get
            {
                // Direct cast to string; it throws InvalidCastException if Excel returns any other
                // type.
                return (string)_excelObject.GetType().InvokeMember("Name",
                    System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);
            }
            set
            {
                string oldName = Name;

                object[] Parameters = new Object[1] { value };
                // Renaming goes straight to Excel; any error Excel raises surfaces as an exception
                // from InvokeMember.
                _excelObject.GetType().InvokeMember("Name",
                    System.Reflection.BindingFlags.SetProperty, null, _excelObject, Parameters);
            }

        }

        /// <summary>
        /// シートの削除
        /// </summary>
        public void Delete()
        {
            // After Delete the wrapper still holds its COM reference, so it should still be
            // disposed.
            string sheetName = (string)_excelObject.GetType().InvokeMember("Name",
                    System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            // シートを削除する
            _excelObject.GetType().InvokeMember("Delete",
                System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, null);
        }

        /// <summary>
        /// シートの保護
        /// </summary>
        public void Protect()
        {
            // Protect is called with no arguments, so no password is set and Excel's defaults
            // apply.
            string sheetName = (string)_excelObject.GetType().InvokeMember("Name",
                    System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            // シートを保護
            _excelObject.GetType().InvokeMember("Protect",
                System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, null);
        }
        /// <summary>
        /// シートの保護解除
        /// </summary>
        public void UnProtect()
        {
            // Called without arguments, so no password is supplied.
            string sheetName = (string)_excelObject.GetType().InvokeMember("Name",
                    System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

            // シートを保護解除
            _excelObject.GetType().InvokeMember("UnProtect",
                System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, null);
        }
        #endregion
    }
}
