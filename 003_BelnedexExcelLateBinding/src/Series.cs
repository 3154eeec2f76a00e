/*
 * Wraps one chart series through late binding. It reads and writes the series values, category
 * values, name and plot order, and can delete the series. Every property goes straight to the live
 * Excel object by member name, and nothing is cached. The wrapper owns the reference it is given
 * and releases it once on Dispose. Even after Delete, that reference still has to be disposed.
 */
using System;
using System.Runtime.InteropServices;
using System.Reflection;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Excel.Iseriesの機能を実装します。
    /// </summary>
    public class Series : IDisposable
    {
        // ExcelオブジェクトのIDispatch参照
        protected object _excelObject;

        // Disposeが呼びだされたかどうかのフラグ
        protected bool _disposed = false;


        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="seriesObj"></param>
        ///
        public Series(object seriesObj)
        {
            // The wrapper takes over this reference; Dispose releases it.
            _excelObject = seriesObj;
        }

        /// <summary>
        /// デストラクタ
        /// </summary>
        public void Dispose()
        {
            /*
             * 呼出先の対策をとっているので
             * Disposeメソッドが呼び出させる毎に
             * Excelオブジェクトは解放される。
             */
            Dispose(true);
            // ファイナライズを抑止（デストラクタを呼ばせない）
            GC.SuppressFinalize(this);

        }// dispose

        /// <summary>
        /// デストラクタの実体
        /// </summary>
        /// <param name="disposing"></param>
        protected virtual void Dispose(bool disposing)
        {
            // 1重に呼び出されないように対策
            if (!_disposed)
            {
                // Only the disposing path calls ReleaseComObject, and only for a runtime callable
                // wrapper. A second Dispose does nothing because of the flag.
                if (disposing)
                {
                    // ExcelオブジェクトがNULLでなければ解放を試みる
                    if (_excelObject != null)
                    {
                        if (Marshal.IsComObject(_excelObject)) Marshal.ReleaseComObject(_excelObject);
                    }
                }
                // ExcelオブジェクトをNULLにクリアしておく
                _excelObject = null;

                // Disposeを２重に呼び出さない対策
                _disposed = true;
            }//if
        }//dispose

        // シリースの値
        public System.Array Values
        {
            get
            {
                object objVal= _excelObject.GetType().InvokeMember(
                "Values",
                BindingFlags.GetProperty,
                null,
                _excelObject,
                null);
                // The result must be an array or null; any other value throws InvalidCastException
                // here.
                return (System.Array)objVal;
            }
            set
            {
                // The whole array is passed as the single argument to the Values setter, so all
                // values are supplied at once.
                object[] paramArray = new object[] { value };
                _excelObject.GetType().InvokeMember(
                "Values",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);
            }
        }// Values

        public System.Array XValues
        {
            get
            {
                object obj = _excelObject.GetType().InvokeMember(
                "XValues",
                BindingFlags.GetProperty,
                null,
                _excelObject,
                null);
                // The same rule as Values applies: a non-array result throws InvalidCastException
                // and null stays null.
                System.Array val= (Array)obj;
                return val;
            }
            set
            {
                // The array is forwarded unchanged as the single setter argument.
                object[] paramArray = new object[] { value };
                _excelObject.GetType().InvokeMember(
                "XValues",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);

            }//set
        }//XValues


        /// <summary>
        /// シリーズの名前
        /// </summary>
        public string Name
        {
            get
            {
                object obj = _excelObject.GetType().InvokeMember(
                "Name",
                BindingFlags.GetProperty,
                null,
                _excelObject,
                null);
                // ToString turns whatever Excel returns into text. A null result throws
                // NullReferenceException here instead of returning null.
                return obj.ToString();
            }
            set
            {
                object[] paramArray = new object[] { value };
                _excelObject.GetType().InvokeMember(
                "Name",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);
            }//set
        }//Name

        public int PlotOrder
        {
            get
            {
                object obj = _excelObject.GetType().InvokeMember(
                "PlotOrder",
                BindingFlags.GetProperty,
                null,
                _excelObject,
                null);
                // This unboxing cast needs the value boxed as int, otherwise it throws
                // InvalidCastException.
                int PlotOrderVal= (int)obj;
                return PlotOrderVal;
            }
            set
            {
                // The number is sent unchanged, with no offset, unlike the +1 applied in
                // ChartObjects.Item and FormatConditions.item.
                object[] paramArray = new object[] { value };
                _excelObject.GetType().InvokeMember(
                "PlotOrder",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);

            }//set
        }//PlotOrder

        /// <summary>
        /// データ系列を削除する
        /// </summary>
        public void Delete()
        {
            // This removes the series from the chart in Excel. The wrapper keeps its reference
            // until Dispose.
            _excelObject.GetType().InvokeMember(
                "Delete",
                BindingFlags.InvokeMethod,
                null,
                _excelObject,
                null);
        }
    }//class of series
}
