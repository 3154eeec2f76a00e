/*
 * Wraps an Excel collection of conditional formats. It counts them, fetches one by zero-based
 * position, adds a new one and deletes all of them, each through a late-bound InvokeMember call on
 * the live collection. item and Add return new FormatCondition wrappers that own the reference
 * Excel gave back. That reference is separate from the collection reference that this object's
 * Dispose releases. The two small enums here hold only the codes offered to Add.
 */
using System;
using System.Runtime.InteropServices;
using System.Reflection;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Excel.IFormatConditions の機能を実装します。
    /// </summary>
    public class FormatConditions : IDisposable
    {
        /// <summary>
        /// XlFormatConditionTypeEnum;
        /// </summary>
        public enum XlFormatConditionTypeEnum
        {
            /// <summary>
            /// These numbers match the first two FormatCondition.XlFormatConditionType members.
            /// Casting between the two enum types therefore keeps the code that Excel receives.
            /// </summary>
            xlCellValue = 1,
            xlExpression = 2
        };//XlFormatConditionTypeEnum

        /// <summary>
        /// XlFormatConditionOperatorEnum;
        /// </summary>
        public enum XlFormatConditionOperatorEnum
        {
            /// <summary>
            /// This is the only operator offered to Add. Its number matches
            /// FormatCondition.XlFormatConditionOperator.xlLess.
            /// </summary>
            xlLess = 6
        };//XlFormatConditionOperatorEnum

        // Disposeが呼びだされたかどうかのフラグ
        protected bool _disposed = false;

        // ExcelオブジェクトのIDispatch参照
        protected object _excelObject = null;

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="formatConditionCollectionObj"></param>
        public FormatConditions(object formatConditionCollectionObj)
        {
            _excelObject = formatConditionCollectionObj;
        } // FormatConditions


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
        /// デストラクタ実体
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
                        // Only the collection reference is released; conditions taken from item or
                        // Add stay with their own wrappers.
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
        /// 条件を取得する
        /// </summary>
        public int Count
        {
            get
            {
                // The cast expects the count boxed as int, otherwise it throws
                // InvalidCastException.
                int count= (int)_excelObject.GetType().InvokeMember(
                    "Count",
                    BindingFlags.GetProperty,
                    null,
                    _excelObject,
                    null);
                return count;
            }//get

        }

        public FormatCondition item(int index)
        {
            // Zero-based like ChartObjects.Item: item(0) asks Excel for its first condition, and
            // the highest valid argument is Count - 1.
            object[] paramArray = new object[] { index + 1 };
            object fc = _excelObject.GetType().InvokeMember(
                    "Item",
                    BindingFlags.InvokeMethod,
                    null,
                    _excelObject,
                    paramArray);
            return new FormatCondition(fc);

        }//item

        /// <summary>
        /// 条件式を追加する
        /// </summary>
        public FormatCondition Add(
            FormatConditions.XlFormatConditionTypeEnum XlType,
            FormatConditions.XlFormatConditionOperatorEnum xlCalc,
            object Formula1, object Formula2)
        {
            object fc = null;
            // The four values go positionally in the order type, operator, first formula, second
            // formula, with the enums boxed. For example, Add(xlCellValue, xlLess, "=10", null)
            // sends 1, 6, "=10" and null.
            object[] paramArray = new object[] { XlType, xlCalc, Formula1, Formula2 };
            fc = _excelObject.GetType().InvokeMember(
                "Add",
                BindingFlags.InvokeMethod,
                null,
                _excelObject,
                paramArray);
            // Excel returns the newly added single condition.
            return new FormatCondition(fc);
        }//Add

        /// <summary>
        /// すべての条件式の削除
        /// </summary>
        public void Delete()
        {
            // This deletes every condition in the collection. FormatCondition wrappers obtained
            // earlier still hold references and still need Dispose.
            _excelObject.GetType().InvokeMember(
                "Delete",
                BindingFlags.InvokeMethod,
                null,
                _excelObject,
                null);
        }

    }//class FormatConditions
}
