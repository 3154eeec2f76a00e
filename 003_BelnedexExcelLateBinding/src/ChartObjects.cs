/*
 * Wraps the collection of chart containers on a sheet, reports how many there are, and turns a
 * zero-based position into the Chart held by the container at that position. Item fetches the
 * container, reads its Chart, releases the container immediately and returns a Chart wrapper that
 * the caller owns. Count and Item query the live collection on every call, so their results follow
 * changes made in Excel.
 */
using System;
using System.Runtime.InteropServices;
using System.Reflection;

namespace Belnedex.ExcelLateBinding
{
    public class ChartObjects : IDisposable
    {
        
        // Disposeが呼びだされたかどうかのフラグ
        protected bool _disposed = false;

        // ExcelオブジェクトのIDispatch参照
        protected object _excelObject = null;

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="chartObjectsObj"></param>
        public ChartObjects(object chartObjectsObj)
        {
            _excelObject = chartObjectsObj;

        } // ChartObjects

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
        }// Dispose

        protected virtual void Dispose(bool disposing)
        {
            // 1重に呼び出されないように対策
            if (!_disposed)
            {
                // Only the collection reference is released here. Charts returned by Item are
                // owned by their own wrappers.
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

        public int Count
        {
            get
            {
                // Read live each time; the cast expects a boxed int.
                return (int)_excelObject.GetType().InvokeMember(
                    "Count",
                    BindingFlags.GetProperty,
                    null,
                    _excelObject,
                    null);
            }//get
        }//Count

        public Chart Item(int index)
       {
            // Callers use zero-based positions while Excel collections start at 1. Item(0)
            // therefore asks Excel for item 1, and the highest valid argument is Count - 1.
            object[] paramArray = new object[] { index + 1 };
            
            object ChartObject =  _excelObject.GetType().InvokeMember(
                    "Item",
                    BindingFlags.InvokeMethod,
                    null,
                    _excelObject,
                    paramArray);
            
            // The chart reference is obtained before the container is released, so the chart is
            // held through its own reference.
            object chart = ChartObject.GetType().InvokeMember(
                    "Chart",
                    BindingFlags.GetProperty,
                    null,
                    ChartObject,
                    null);
            // The container serves only to reach its chart. Releasing it here leaves the caller
            // with just the Chart wrapper to dispose.
            if (Marshal.IsComObject(ChartObject)) Marshal.ReleaseComObject(ChartObject);
            return new Chart(chart);
        }//Item

    }//class ChartObjects
}
