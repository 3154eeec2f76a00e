/*
 * Wraps a late-bound Excel Characters object and exposes only its Text, which is read and written
 * by name on the live object through InvokeMember. The constructor takes over the COM reference it
 * is given. Dispose releases that reference once and clears it, so any later Text access throws
 * NullReferenceException.
 */
using System;
using System.Runtime.InteropServices;
using System.Reflection;

namespace Belnedex.ExcelLateBinding
{
    public class Characters : IDisposable
    {
        // Disposeが呼びだされたかどうかのフラグ
        protected bool _disposed = false;

        // ExcelオブジェクトのIDispatch参照
        protected object _excelObject = null;

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="charactersObj"></param>
        public Characters(object charactersObj)
        {
            _excelObject = charactersObj;
        }// Characters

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

        protected virtual void Dispose(bool disposing)
        {
            // 1重に呼び出されないように対策
            if (!_disposed)
            {
                // Only the disposing path calls ReleaseComObject, and only for a runtime callable
                // wrapper. Either path clears the field and sets the flag, so a repeated Dispose
                // does nothing.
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

        public string Text
        {
            get
            {
                object ret= _excelObject.GetType().InvokeMember(
                "Text",
                BindingFlags.GetProperty,
                null,
                _excelObject,
                null);
                // A null result stays null through this cast; a non-string result throws
                // InvalidCastException.
                return (string)ret;
            }
            set
            {
                // The string is sent as the single setter argument exactly as given, and null is
                // forwarded too.
                object[] paramArray = new object[] {  value };
                _excelObject.GetType().InvokeMember(
                "Text",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);
            }
        }
    }//class Characters
}
