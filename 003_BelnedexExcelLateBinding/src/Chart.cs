/*
 * Wraps an Excel chart reached by late binding and gives access to its series collection and its
 * title. Each is returned as a new wrapper around the COM object Excel hands back.
 * ChartObjects.Item produces Chart wrappers. The Chart owns its reference and releases it once on
 * Dispose. The SeriesCollection and ChartTitle wrappers it returns hold their own references and
 * are not released by this object.
 */
using System;
using System.Runtime.InteropServices;
using System.Reflection;

namespace Belnedex.ExcelLateBinding
{
    public class Chart : IDisposable
    {
        // Disposeが呼びだされたかどうかのフラグ
        protected bool _disposed = false;

        // ExcelオブジェクトのIDispatch参照
        protected object _excelObject = null;

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="chartObj"></param>
        public Chart(object chartObj)
        {
            _excelObject = chartObj;

        }// Chart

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
        }//Dispose

        /// <summary>
        /// デストラクタ実体
        /// </summary>
        protected virtual void Dispose(bool disposing)
        {
            // 1重に呼び出されないように対策
            if (!_disposed)
            {
                // Disposing releases only the chart reference, and only if it is a runtime
                // callable wrapper. Series collections and titles fetched earlier stay alive until
                // their own wrappers are disposed.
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
        }

        /// <summary>
        /// シリーズ群取得
        /// </summary>
        /// <returns></returns>
        public SeriesCollection SeriesCollection()
        {
            // SeriesCollection is read as a property with no arguments, so Excel returns the whole
            // collection rather than one series.
            object obj = _excelObject.GetType().InvokeMember(
                "SeriesCollection",
                BindingFlags.GetProperty,
                null,
                _excelObject,
                null);
            return new SeriesCollection(obj);
        }//SeriesCollection

        /// <summary>
        /// チャートタイトル
        /// </summary>
        public ChartTitle ChartTitle()
        {
            object value = _excelObject.GetType().InvokeMember(
                "ChartTitle",
                BindingFlags.GetProperty,
                null,
                _excelObject,
                null);
            // Every call creates a new ChartTitle wrapper, so calling twice leaves two references
            // for the caller to dispose.
            return new ChartTitle(value);
        }//ChartTitle

    }//class Chart
}
