/*
 * Wraps one Excel border object reached by late binding and exposes its Weight, LineStyle and
 * Color through reflection's InvokeMember, so no Excel interop types are needed at compile time.
 * The constructor stores the COM reference it is given, and each property get or set goes straight
 * to that live object by member name. Dispose releases the reference once and clears the field.
 * After that, any property access throws NullReferenceException. The Borders indexer creates these
 * wrappers, and whoever receives one owns it and disposes it.
 */
using System;
using System.Runtime.InteropServices;
using System.Reflection;

namespace Belnedex.ExcelLateBinding
{
    public class Border : IDisposable
    {
        // ExcelオブジェクトのIDispatch参照
        protected object _excelObject;

        // Disposeが呼びだされたかどうかのフラグ
        protected bool _disposed = false;

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="borderObj"></param>
        public Border(object borderObj)
        {
            // From here this wrapper owns the reference it was handed; it does not add a count of
            // its own, and its Dispose performs the release.
            _excelObject = borderObj;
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
        /// With disposing true, the reference is released only when Marshal.IsComObject says it is
        /// a runtime callable wrapper, so a plain managed object is simply dropped. With disposing
        /// false, nothing is released, but the field is still cleared and the flag is still set.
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
                        if (Marshal.IsComObject(_excelObject)) Marshal.ReleaseComObject(_excelObject);
                    }
                }
                // ExcelオブジェクトをNULLにクリアしておく
                _excelObject = null;

                // Disposeを２重に呼び出さない対策
                _disposed = true;
            }//if
        }//dispose

        public XlBorderWeight Weight
        {
            get
            {
                object obj = _excelObject.GetType().InvokeMember(
                "Weight",
                BindingFlags.GetProperty,
                null,
                _excelObject,
                null);
                // This unboxing cast succeeds only when Excel's value is boxed as the enum's
                // underlying type; any other boxed type throws InvalidCastException.
                XlBorderWeight weight = (XlBorderWeight)obj;
                return weight;
            }
            set
            {
                // The enum value is passed boxed as the single setter argument, without converting
                // it to int first.
                object[] paramArray = new object[] { value };
                _excelObject.GetType().InvokeMember(
                "Weight",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);

            }
        }


        public XlLineStyle LineStyle
        {
            get
            {
                    object obj = _excelObject.GetType().InvokeMember(
                    "LineStyle",
                    BindingFlags.GetProperty,
                    null,
                    _excelObject,
                    null);
                    XlLineStyle lineStyle = (XlLineStyle)obj;
                    return lineStyle;
            }
            set
            {
                object[] paramArray = new object[] { value };
                _excelObject.GetType().InvokeMember(
                "LineStyle",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);

            }
        }
        /// <summary>
        /// Kept as object, so whatever Excel returns passes through unconverted, and any value the
        /// caller assigns is forwarded unchanged.
        /// </summary>
        public object Color
        {
            get
            {
                    object obj = _excelObject.GetType().InvokeMember(
                    "Color",
                    BindingFlags.GetProperty,
                    null,
                    _excelObject,
                    null);
                    return obj;
            }
            set
            {
                object[] paramArray = new object[] { value };
                _excelObject.GetType().InvokeMember(
                "Color",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);

            }
        }
    }//class Border
}
