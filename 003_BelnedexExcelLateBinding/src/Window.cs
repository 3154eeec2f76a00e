/*
 * Wraps an Excel window through late binding and exposes only its view mode, which is read and
 * written by name on the live object. Excel.ActiveWindow creates these wrappers. Each wrapper owns
 * its COM reference and releases it once on Dispose, after which View throws
 * NullReferenceException.
 */
using System;
using System.Runtime.InteropServices;
using System.Reflection;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// ウィンドウクラス
    /// </summary>
    public class Window:IDisposable
    {
        // Disposeが呼びだされたかどうかのフラグ
        protected bool _disposed = false;

        // ExcelオブジェクトのIDispatch参照
        protected object _excelObject = null;

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="windowObj"></param>
        public Window(object windowObj)
        {
            _excelObject = windowObj;
        } // Window

        /// <summary>
        /// デストラクタ処理呼出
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
        /// デストラクタ処理実体
        /// </summary>
        protected virtual void Dispose(bool disposing)
        {
            // 1重に呼び出されないように対策
            if (!_disposed)
            {
                // Only a runtime callable wrapper is released, and only when disposing is true;
                // the field is cleared either way.
                if (disposing)
                {
                    // ExcelオブジェクトがNULLでなければ解放を試みる
                    if (_excelObject != null)
                    {
                        if (Marshal.IsComObject(_excelObject)) Marshal.ReleaseComObject(_excelObject);
                    }
                }//if
                
                // ExcelオブジェクトをNULLにクリアしておく
                _excelObject = null;

                // Disposeを２重に呼び出さない対策
                _disposed = true;
            }//if
        }//dispose


        /// <summary>
        /// 現在のウインドウの表示方法を取得する。
        /// </summary>
        public XlWindowView View
        {
            get
            {

                // This unboxing cast needs the value boxed as the enum's underlying type; any
                // other boxed type throws InvalidCastException.
                return (XlWindowView)
                    _excelObject.GetType().InvokeMember(
                    "View",
                    BindingFlags.GetProperty,
                    null,
                    _excelObject,
                    null);
            }//get

            set
            {
                // Converting to int first sends Excel a plain integer instead of a boxed enum, the
                // same approach the Borders indexer takes.
                object[] paramArray = new object[] { Convert.ToInt32(value) };
                _excelObject.GetType().InvokeMember(
                "View",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);
            }//set

           
        }// View
    }//class Window

}
