/*
 * Wraps Excel's Workbooks collection and turns its lookups, workbook creation and file opening
 * into WorkBook wrappers through late-bound InvokeMember calls. Each call that yields a workbook
 * wraps the new COM reference in a fresh WorkBook, which the caller must dispose separately from
 * this collection. Item(int) takes a zero-based index and shifts it to Excel's one-based
 * numbering, while name lookups pass the string unchanged. Open with a password switches from a
 * one-argument call to a positional five-argument call.
 */
using System;
using Belnedex.ExcelLateBinding;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Excelワークブックコレクションクラス
    /// </summary>
    public class WorkBooks : IDisposable
    {
        protected bool _disposed = false;
        /// <summary>
        /// Late-bound Workbooks collection; null after Dispose.
        /// </summary>
        protected object _excelObject = null;

        #region コンストラクタ

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="workBooksObj">ExcelインスタンスのWorkBooks</param>
        public WorkBooks(object workBooksObj)
        {
            _excelObject = workBooksObj;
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
                    // Releases only a COM object; repeated Dispose calls skip this block.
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
        /// Excelインスタンスの総数
        /// </summary>
        public int Count
        {
            get
            {
                // Unboxing cast, valid only if Excel returns a boxed int.
                int count = (int)_excelObject.GetType().InvokeMember("Count",
                    System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);
                return count;
            }
        }

        #endregion

        #region WorkBooksオブジェクトのメソッド

        /// <summary>
        /// オブジェクトの作成
        /// </summary>
        /// <param name="index">インスタンスを特定するための索引（0始まり）</param>
        /// <returns name="WorkBook">WorkBook</returns>
        public WorkBook Item(int index)
        {
            // Converts the zero-based index to Excel's one-based one: Item(0) asks Excel for
            // Item(1), the first workbook, and Item(Count - 1) asks for the last.
            object[] Parameters = new Object[1] { index + 1 };

            object book = _excelObject.GetType().InvokeMember("Item",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, Parameters);

            return new WorkBook(book);
        }

        /// <summary>
        /// オブジェクトの作成
        /// </summary>
        /// <param name="name">インスタンスを特定するための名前</param>
        /// <returns name="WorkBook">WorkBook</returns> 
        public WorkBook Item(string name)
        {
            // The name is passed as given; if Excel cannot resolve it, the call throws.
            object[] Parameters = new Object[1] { name};

            object book = _excelObject.GetType().InvokeMember("Item",
                System.Reflection.BindingFlags.GetProperty, null, _excelObject, Parameters);

            return new WorkBook(book);
        }

        /// <summary>
        /// 新しいブックの作成（defaultテンプレートが利用される）
        /// </summary>
        /// <returns>WorkBook</returns>
        public WorkBook Add()
        {
            object book = _excelObject.GetType().InvokeMember("Add",
                System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, null);

            return new WorkBook(book);
        }

        /// <summary>
        /// ファイルを指定した新しいブックの作成
        /// </summary>
        /// <param name="fullPath">ブックのフルネーム</param>
        /// <returns>WorkBook</returns>
        public WorkBook Add(string fullPath)
        {
            // The path is forwarded as Add's only argument, which Excel uses as the template for
            // the new book.
            object[] Parameters = new Object[1] { fullPath };

            object book = _excelObject.GetType().InvokeMember("Add",
                System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, Parameters);

            return new WorkBook(book);
        }

        /// <summary>
        /// ファイルを開く
        /// </summary>
        /// <param name="fillPath">フルパス</param>
        /// <returns>WorkBook</returns>
        public WorkBook Open(string fillPath)
        {
            // Delegates with a null password, which selects the one-argument form below.
            return Open(fillPath, null);
        }

        /// <summary>
        /// ファイルを開く
        /// </summary>
        /// <param name="fillPath">フルパス</param>
        /// <param name="readPassword">PW</param>
        /// <returns>WorkBook</returns>
        public WorkBook Open(string fillPath, string readPassword)
        {
            object[] Parameters = null;

            // A null password sends only the path, leaving every other Open argument at Excel's
            // defaults.
            if (readPassword == null)
            {
                Parameters = new Object[1] { fillPath };
            }
            else
            {
                // Open's arguments are positional and the password is the fifth, so the three
                // slots between the path and the password are filled with null.
                Parameters = new Object[5] { fillPath, null, null, null, readPassword };
            }
 
            object book = _excelObject.GetType().InvokeMember("Open",
                System.Reflection.BindingFlags.InvokeMethod, null, _excelObject, Parameters);

            // The caller owns the returned wrapper and its COM reference.
            return new WorkBook(book);
        
        }

        #endregion
    }

}
