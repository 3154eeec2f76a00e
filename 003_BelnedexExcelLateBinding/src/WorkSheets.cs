/*
 * Wraps Excel's Worksheets collection. It returns WorkSheet wrappers for lookups and for new
 * sheets placed before or after an existing one, and it forwards printing and print preview for
 * the whole collection. All work goes through late-bound InvokeMember calls on the stored COM
 * object. Lookups by number take a zero-based index and add one before asking Excel. Every
 * returned WorkSheet owns a new reference that the caller must dispose.
 */
using System;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Excelシートコレクションクラス
    /// </summary>
    public class WorkSheets : IDisposable
    {
        protected bool _disposed = false;
        /// <summary>
        /// Owned Worksheets reference; null after Dispose, so later member calls throw
        /// NullReferenceException.
        /// </summary>
        protected object _excelObject = null;

        #region コンストラクタ

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="workSheetsObj">ExcelインスタンスのWorkSheets</param>
        public WorkSheets(object workSheetsObj)
        {
            _excelObject = workSheetsObj;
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
                    // Releases only a COM object, and only on the first Dispose.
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

        #region WorkSheetsオブジェクトの属性

        /// <summary>
        /// シートの総数
        /// </summary>
        public int Count
        {
            get
            {
                // Unboxing cast: Excel must return a boxed int.
                int count = (int)_excelObject.GetType().InvokeMember("Count",
                    System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);
                return count;
            }
        }

        #endregion

        #region WorkSheetsオブジェクトのメソッド

        /// <summary>
        /// オブジェクトの作成
        /// </summary>
        /// <param name="index">インスタンスを特定するための索引（0始まり）</param>
        /// <returns name="WorkSheet">WorkSheet</returns> 
        public WorkSheet Item(int index)
        {
            // Converts zero-based to one-based: Item(0) requests Excel's sheet 1, the first in tab
            // order, and Item(Count - 1) requests the last.
            object[] Parameters = new Object[1] { index + 1 };

            object sheet = _excelObject.GetType().InvokeMember("Item",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, Parameters);

            return new WorkSheet(sheet);
        }

        /// <summary>
        /// オブジェクトの作成
        /// </summary>
        /// <param name="name">インスタンスを特定するための名前</param>
        /// <returns name="WorkSheet">WorkSheet</returns> 
        public WorkSheet Item(string name)
        {
            // The sheet name goes to Excel unchanged; an unknown name makes the call throw.
            object[] Parameters = new Object[1] { name };

            object sheet = _excelObject.GetType().InvokeMember("Item",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, Parameters);

            return new WorkSheet(sheet);
        }

        /// <summary>
        ///  ワークシートの追加
        /// </summary>
        /// <param name="workSheet">追加ワークシート</param>
        /// <param name="position">before or after</param>
        /// <returns></returns>
        public WorkSheet Add(WorkSheet workSheet, SheetPosition position)
        {
            // ワークシートの追加
            object sheet = null;

            // Add's first two arguments are Before and After. The unused one is Missing.Value so
            // Excel treats it as omitted, and the new sheet is placed next to workSheet. A null
            // workSheet throws NullReferenceException when WorkSheetObj is read.
            if (position == SheetPosition.Before)
            {
                // workSheetの前に追加
                object[] Parameters = new Object[2] { workSheet.WorkSheetObj, System.Reflection.Missing.Value };
                sheet = _excelObject.GetType().InvokeMember("Add",
                    System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, Parameters);
            }
            else if (position == SheetPosition.After)
            {
                // workSheetの後に追加
                object[] Parameters = new Object[2] { System.Reflection.Missing.Value, workSheet.WorkSheetObj };
                sheet = _excelObject.GetType().InvokeMember("Add",
                    System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, Parameters);
            }

            // If position is neither Before nor After, no sheet is added and the returned wrapper
            // holds null.
            return new WorkSheet(sheet);
        }

        /// <summary>
        /// ワークシートの印刷
        /// </summary>
        public void PrintOut()
        {
            // Prints every sheet in the collection with Excel's default print options, since no
            // arguments are passed.
            _excelObject.GetType().InvokeMember("PrintOut",
                System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, null);
        }

        /// <summary>
        /// ワークシートの印刷プレビュー
        /// </summary>
        /// <param name="enableChanges"></param>
        public void PrintPreview(bool enableChanges)
        {
            // enableChanges is forwarded as PrintPreview's only argument.
            object[] Parameters = new Object[1] { enableChanges };

            _excelObject.GetType().InvokeMember("PrintPreview",
                System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, Parameters);
        }

        #endregion
    }
}
