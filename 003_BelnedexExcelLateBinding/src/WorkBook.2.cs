/*
 * Holds one Excel Workbook COM object and releases it on Dispose; it exposes no other members.
 */
using System;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Excelワークブッククラス
    /// </summary>
    public class WorkBook : IDisposable
    {
        protected bool _disposed = false;
        /// <summary>
        /// Owned Workbook reference, as returned by WorkBooks.Item, Add or Open.
        /// </summary>
        protected object _excelObject = null;

        #region コンストラクタ

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="workBookObj">ExcelインスタンスのWorkBook</param>
        public WorkBook(object workBookObj)
        {
            _excelObject = workBookObj;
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
                    // This release has no IsComObject check, so the stored object must be a COM
                    // object; ReleaseComObject throws ArgumentException for any other type.
                    if (_excelObject != null)
                    {
                        // Excelインスタンスをアンロードする
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(_excelObject);
                    }
                }

                // Reset after the release, so a second Dispose does nothing.
                _excelObject = null;
                _disposed = true;
            }
        }

        #endregion
    }

}
