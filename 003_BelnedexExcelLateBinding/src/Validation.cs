/*
 * Wraps an Excel Validation COM object so that a range's data-validation rule can be added or
 * removed through late-bound InvokeMember calls. The nested enums supply Add's numeric arguments,
 * which are forwarded unchanged. An instance normally comes from Range.Validation and owns that
 * one COM reference until Dispose releases it.
 */
using System;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Excel入力規則（データの入力規則）クラス
    /// </summary>
    public class Validation : IDisposable
    {
        protected bool _disposed = false;
        /// <summary>
        /// The late-bound Validation object; null after Dispose, after which Add and Delete throw
        /// NullReferenceException.
        /// </summary>
        protected object _excelObject = null;

        #region ネストされた型

        /// <summary>
        /// 文字検証型の列挙
        /// </summary>
        public enum XlDVTypeEnum
        {
            /// <summary>
            /// Members are listed out of numeric order. The numbers matter, not the order, because
            /// they are what Excel receives.
            /// </summary>
            xlValidateCustom = 7,
            xlValidateDate = 4,
            xlValidateDecimal = 2,
            xlValidateInputOnly = 0,
            xlValidateList = 3,
            xlValidateTextLength = 6,
            xlValidateTime = 5,
            xlValidateWholeNumber = 1
        }

        /// <summary>
        /// 検証エラーメッセージの表示スタイルの列挙
        /// </summary>
        public enum XlDVAlertStyleEnum
        {
            /// <summary>
            /// Used as Add's alert-style argument, so the values must match Excel's alert-style
            /// constants.
            /// </summary>
            xlValidAlertInformation = 3,
            xlValidAlertStop = 1,
            xlValidAlertWarning = 2
        }

        /// <summary>
        /// 入力規則条件の演算子の列挙
        /// </summary>
        public enum XlFormatConditionOperatorEnum
        {
            /// <summary>
            /// Sent as Add's third argument, the comparison operator.
            /// </summary>
            xlBetween = 1,
            xlEqual = 3,
            xlGreater = 5,
            xlGreaterEqual = 7,
            xlLess = 6,
            xlLessEqual = 8,
            xlNotBetween = 2,
            xlNotEqual = 4
        }

        #endregion

        #region コンストラクタ

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="validationObj">ExcelインスタンスのValidation</param>
        public Validation(object validationObj)
        {
            // Takes ownership: Dispose releases this reference.
            _excelObject = validationObj;
        }

        #endregion

        #region When Disposed

        public void Dispose()
        {
            // C#のガベージコレクション対象から除外しない（ファイナライザを実行する）
            Dispose(true);

            // C#のガベージコレクション対象から除外する（ファイナライザを実行しない）
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// クリーンアップ
        /// </summary>
        /// <param name="disposing"></param>
        protected virtual void Dispose(bool disposing)
        {
            if (!_disposed)
            {
                if (disposing)
                {
                    if (_excelObject != null)
                    {
                        // Excelインスタンスをアンロードする
                        if (System.Runtime.InteropServices.Marshal.IsComObject(_excelObject)) System.Runtime.InteropServices.Marshal.ReleaseComObject(_excelObject);
                    }
                }

                _excelObject = null;
                _disposed = true;
            }
        }

        #endregion

        #region プロパティ

        /// <summary>
        /// ExcelオブジェクトインスタンスのValidation
        /// </summary>
        public object ExcelObject
        {
            get { return _excelObject; }
        }

        #endregion

        #region Validationオブジェクトのメソッド

        /// <summary>
        /// このオブジェクトのデータ検証ルールを追加します。
        /// </summary>
        /// <param name="XlDVType"></param>
        /// <param name="XlDVAlertStyle"></param>
        /// <param name="XlFormatConditionOperator"></param>
        /// <param name="Formula1"></param>
        /// <param name="Formula2"></param>
        public void Add(XlDVTypeEnum XlDVType, 
                        XlDVAlertStyleEnum XlDVAlertStyle, 
                        XlFormatConditionOperatorEnum XlFormatConditionOperator, 
                        string Formula1, string Formula2)
        {
            // The five arguments are positional, in Excel's order: type, alert style, operator,
            // Formula1, Formula2. For example, Add(xlValidateWholeNumber, xlValidAlertStop,
            // xlBetween, "1", "10") passes enums whose values are 1, 1 and 1, followed by "1" and
            // "10".
            object[] Parameters = new Object[5] { XlDVType, XlDVAlertStyle, XlFormatConditionOperator, Formula1, Formula2 };

            _excelObject.GetType().InvokeMember("Add",
                System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, Parameters);
        }

        /// <summary>
        /// このオブジェクトのデータ検証ルールを削除します。
        /// </summary>
        public void Delete()
        {
            // Removes the rule; no arguments are passed.
            _excelObject.GetType().InvokeMember("Delete",
                System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, null);
        }

        #endregion
    }
}
