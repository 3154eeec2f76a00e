/*
 * Wraps one Excel conditional format through late binding. It reads and writes the number format
 * and the stop-if-true setting, reads the condition type, the first formula and the range it
 * applies to, hands out Font and Interior wrappers, and can modify or delete the condition. The
 * two nested enums supply the numeric codes sent to and read from Excel, so their numbers must
 * match Excel's constants. FormatConditions.item and FormatConditions.Add create these wrappers.
 * Each wrapper owns the reference it was given and releases it once on Dispose. The Font, Range
 * and Interior objects it returns hold separate references.
 */
using System;
using System.Runtime.InteropServices;
using System.Reflection;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Excel.IFormatCondition の機能を実装します。
    /// </summary>
    public class FormatCondition : IDisposable
    {
        // Disposeが呼びだされたかどうかのフラグ
        protected bool _disposed = false;

        // ExcelオブジェクトのIDispatch参照
        protected object _excelObject = null;

        /// <summary>
        /// XlFormatConditionType
        /// </summary>
        public enum XlFormatConditionType
        {
            /// <summary>セルの値</summary>
            xlCellValue = 1,
            /// <summary>式</summary>
            xlExpression = 2,
            /// <summary>カラースケール</summary>
            xlColorScale = 3,
            /// <summary>
            /// Like the documented members above, each number is the code Excel uses for that type.
            /// Codes not listed, such as 7, still unbox into this enum but match no named member.
            /// </summary>
            xlDatabar = 4,
            xlTop10 = 5,
            XlIconSet = 6,
            xlUniqueValues = 8,
            xlTextString = 9,
            xlBlanksCondition = 10,
            xlTimePeriod = 11,
            xlAboveAverageCondition = 12,
            xlNoBlanksCondition = 13,
            xlErrorsCondition = 16,
            xlNoErrorsCondition = 17,
        }

        /// <summary>
        /// 演算子
        /// </summary>
        public enum XlFormatConditionOperator
        {
            /// <summary>
            /// Only the assigned numbers reach Excel, not the order of the listing. Reordering
            /// members changes nothing, but renumbering them changes what Modify sends.
            /// </summary>
            xlBetween = 1,
            xlNotBetween = 2,
            /// <summary>等しい</summary>
            xlEqual = 3,
            /// <summary>等しくない</summary>
            xlNotEqual = 4,
            /// <summary>より大きい</summary>
            xlGreater = 5,
            xlGreaterEqual =7,
            xlLess = 6,
            xlLessEqual = 8,
        }// XlFormatConditionOperator

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="formatConditionObj"></param>
        public FormatCondition(object formatConditionObj)
        {
            // The wrapper takes over the reference given here; Dispose releases it.
            _excelObject = formatConditionObj;

        } // FormatCondition

        /// <summary>
        /// デストラクタオブジェクトを解放する関数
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

        /// <summary>
        /// オブジェクトを解放する関数の実体
        /// </summary>
        /// <param name="disposing"></param>
        protected virtual void Dispose(bool disposing)
        {
            // 1重に呼び出されないように対策
            if (!_disposed)
            {
                // Disposing releases only this condition's reference. Font, Range and Interior
                // objects obtained from it are unaffected.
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

        public Font Font()
        {
            // Each call creates a new Font wrapper around a fresh reference.
            object obj = _excelObject.GetType().InvokeMember(
                "Font",
                BindingFlags.GetProperty,
                null,
                _excelObject,
                null);
            return new Font(obj);

        }//Font

        public object NumberFormat
        {
            get
            {
                // Returned untyped as Excel reports it, and the setter forwards any value the
                // caller supplies.
                object value = _excelObject.GetType().InvokeMember(
                    "NumberFormat",
                    BindingFlags.GetProperty,
                    null,
                    _excelObject,
                    null);
                return value;

            }//get
            set
            {
                object[] paramArray = new object[] { value };
                _excelObject.GetType().InvokeMember(
                "NumberFormat",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);

            }//set
        }//NumberFormat

        public object StopIfTrue
        {
            get
            {
                // Left as object rather than bool, so the caller converts the result.
                object value = _excelObject.GetType().InvokeMember(
                    "StopIfTrue",
                    BindingFlags.GetProperty,
                    null,
                    _excelObject,
                    null);
                return value;

            }//get
            set
            {
                object[] paramArray = new object[] { value };
                _excelObject.GetType().InvokeMember(
                "StopIfTrue",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);

            }// set
        }//StopIfTrue

        public FormatCondition.XlFormatConditionType Type
        {
            get
            {
                object value = _excelObject.GetType().InvokeMember(
                    "Type",
                    BindingFlags.GetProperty,
                    null,
                    _excelObject,
                    null);

                // This unboxing cast needs the value boxed as int, the enum's underlying type,
                // otherwise it throws InvalidCastException. An unlisted code converts without
                // error.
                return (FormatCondition.XlFormatConditionType)value;
            }//get
        }//Type

        public Range AppliesTo
        {
            get
            {
                object obj = _excelObject.GetType().InvokeMember(
                    "AppliesTo",
                    BindingFlags.GetProperty,
                    null,
                    _excelObject,
                    null);
                // Each read creates a new Range wrapper for the area the condition covers.
                return new Range(obj);
            }//get
        }//AppliesTo

        public Interior Interior
        {
            get
            {
                object obj = _excelObject.GetType().InvokeMember(
                    "Interior",
                    BindingFlags.GetProperty,
                    null,
                    _excelObject,
                    null);

                // Each read creates a new Interior wrapper around a fresh reference.
                return new Interior(obj);
            }//get
        }//Interior 

        public string Formula1
        {
            get
            {
                object obj = _excelObject.GetType().InvokeMember(
                    "Formula1",
                    BindingFlags.GetProperty,
                    null,
                    _excelObject,
                    null);
                    // A null result stays null; a non-string result throws InvalidCastException.
                    return (string)obj;
            }//get
        }//Formula1

        public void Modify(
            FormatCondition.XlFormatConditionType type,
            object formula1 = null
            )
        {
            // The operator argument is always xlEqual; a null formula is still passed positionally.
            object[] paramArray = new object[] { type, (int)XlFormatConditionOperator.xlEqual, formula1 };
            // Worked example: Modify(XlFormatConditionType.xlExpression, "=A1>0") sends the boxed
            // type 2, the operator 3 and the formula string, in that positional order.
            _excelObject.GetType().InvokeMember(
                    "Modify",
                    BindingFlags.InvokeMethod,
                    null,
                    _excelObject,
                    paramArray);

        }//Modify

        /// <summary>
        /// 条件式の削除
        /// </summary>
        public void Delete()
        {
            // This removes the condition in Excel, but the wrapper keeps its reference, so Dispose
            // is still needed afterwards.
            _excelObject.GetType().InvokeMember(
                "Delete",
                BindingFlags.InvokeMethod,
                null,
                _excelObject,
                null);
        }
    }// class FormatCondition

}
