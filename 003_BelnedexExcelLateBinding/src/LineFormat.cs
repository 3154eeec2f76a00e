/*
 * Wraps an Excel line format object through late binding. It exposes its Visible state as a
 * three-state value and gives out the raw COM reference through ExcelObject. Visible reads and
 * writes the live object on every access. Dispose releases the reference once and clears it, after
 * which ExcelObject returns null.
 */
using System;
using System.Runtime.InteropServices;
using System.Reflection;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Excel.IlineFormat の機能を実装します. 
    /// </summary>
    public class LineFormat : IDisposable
    {
        // Disposeが呼びだされたかどうかのフラグ
        protected bool _disposed = false;

        // ExcelオブジェクトのIDispatch参照
        protected object _excelObject = null;

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="lineFormatObj"></param>
        public LineFormat(object lineFormatObj)
        {
            _excelObject = lineFormatObj;
        } // LineFormat

        /// <summary>
        /// 解放関数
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
        /// 解放関数の実体
        /// </summary>
        protected virtual void Dispose(bool disposing)
        {
            // 1重に呼び出されないように対策
            if (!_disposed)
            {
                // Release applies only to a runtime callable wrapper on the disposing path; the
                // field is cleared on both paths.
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

        /// <summary>
        /// パブリックオブジェクトへのアクセサ
        /// </summary>
        public object ExcelObject
        {
            // This hands out the same reference the wrapper owns. Callers should not release it
            // themselves, because this object's Dispose releases it.
            get { return _excelObject; }
        }

        public XlTriState Visible
        {
            get
            {
                object result = _excelObject.GetType().InvokeMember(
                "Visible",
                BindingFlags.GetProperty,
                null,
                _excelObject,
                null);

                // Convert.ToInt32 accepts any numeric boxed value whose number fits in an int,
                // unlike a direct unboxing cast; the int is then cast to the enum.
                return (XlTriState)Convert.ToInt32(result);

            }//get

            set
            {
                // The enum is sent boxed and not converted, unlike Window.View's setter, which
                // converts to int first.
                object[] paramArray = new object[] { value };
                _excelObject.GetType().InvokeMember(
                "Visible",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);

            }//set
        }//LineFormat.Visible
    }//class LineFormat
}
