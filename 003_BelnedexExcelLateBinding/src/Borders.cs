/*
 * Wraps an Excel collection of borders and hands out single Border wrappers by border index, all
 * through late-bound InvokeMember calls. Count reads the live collection size. The indexer asks
 * Excel for Item with the index converted to int and wraps the result. Each indexer read returns a
 * new Border that owns its own COM reference and must be disposed separately. This object's
 * Dispose releases only the collection reference.
 */
using System;
using System.Runtime.InteropServices;
using System.Reflection;

namespace Belnedex.ExcelLateBinding
{
    public class Borders : IDisposable
    {
        // Disposeが呼びだされたかどうかのフラグ
        protected bool _disposed = false;

        // ExcelオブジェクトのIDispatch参照
        protected object _excelObject = null;

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="BorderCollectionObj"></param>
        public Borders(object BorderCollectionObj)
        {
            _excelObject = BorderCollectionObj;
        } // Borders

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
        /// デストラクタ
        /// </summary>
        protected virtual void Dispose(bool disposing)
        {
            // 1重に呼び出されないように対策
            if (!_disposed)
            {
                if (disposing)
                {
                    // ExcelオブジェクトがNULLでなければ解放を試みる
                    if (_excelObject != null)
                    {
                        // Release happens only for a runtime callable wrapper. Border objects
                        // taken from the indexer keep their own references and are not released
                        // here.
                        if (Marshal.IsComObject(_excelObject)) Marshal.ReleaseComObject(_excelObject);
                    }
                }
                // ExcelオブジェクトをNULLにクリアしておく
                _excelObject = null;

                // Disposeを２重に呼び出さない対策
                _disposed = true;
            }//if
        }//dispose

        /// <summary>
        /// 罫線数を取得する
        /// </summary>
        public int Count
        {
            get
            {
                // The cast assumes Excel returns the count boxed as int; any other boxed type
                // throws InvalidCastException.
                return (int)_excelObject.GetType().InvokeMember(
                    "Count",
                    BindingFlags.GetProperty,
                    null,
                    _excelObject,
                    null);
            }//get
        }//Count

        /// <summary>
        /// 罫線を取得する
        /// </summary>
        /// <param name="index"></param>
        /// <returns></returns>
        public Border this[XlBordersIndex index]
        {
            get
            {
                // The enum is turned into a plain int so Excel receives an integer index. No 1 is
                // added, because the value is a border index constant, not a zero-based position
                // as in ChartObjects.Item.
                object[] paramArray = new object[] { (int)index };
                object obj = _excelObject.GetType().InvokeMember(
                    "Item",
                    BindingFlags.GetProperty,
                    null,
                    _excelObject,
                    paramArray );
                // A new wrapper is made on every read, so reading the same index twice gives two
                // Border objects, and each needs its own Dispose.
                return new Border(obj);
            }//get
        }//this
    }//Borders
}
