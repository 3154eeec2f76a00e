/*
 * Starts Excel through its ProgID with late binding and wraps the application object. Through
 * InvokeMember it reaches application settings, the active window, the workbook collection, Excel
 * 4 macro evaluation and shutdown. DisplayAlerts, UserControl and Visible keep a local copy of the
 * value last set through this wrapper and return that copy. ScreenUpdating, CutCopyMode,
 * PrintCommunication, ActivePrinter, Version and Hwnd instead read Excel's current value. Dispose
 * and Quit both end up calling Excel's Quit, releasing the application reference and marking the
 * wrapper disposed. Window and WorkBooks wrappers handed out here keep their own references and
 * are not released by this object.
 */
using System;
using System.Runtime.InteropServices;
using System.Reflection;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Excel.Applicationの機能を実装します。
    /// </summary>
    public class Excel : IDisposable
    {
       // Disposeが呼びだされたかどうかのフラグ
        protected bool _disposed = false;

        // ExcelオブジェクトのIDispatch参照
        protected object _excelObject = null;

        // 表示フラグ
        protected bool _displayAlerts = true;
        // ユーザーコントロールフラグ
        protected bool _userControl = false;
        // 表示フラグ
        protected bool _visible = false;

        /// <summary>
        /// コンストラクタ
        /// </summary>
        public Excel()
        {
            // CreateObject throws when no class is registered (or found beside the program) under
            // the ProgID, so the null check below only guards against a null result.
            object excelType = Microsoft.VisualBasic.Interaction.CreateObject("Excel.Application");
            if (excelType == null)
            {
                throw new Exception("Excelがインストールされていません。");
            }

            // From this point the wrapper owns the application reference, and either Dispose or
            // Quit ends Excel and releases it.
            _excelObject = excelType;

            if (_excelObject == null)
            {
                throw new Exception("Excelを起動できませんでした。");
            }

        } // Excel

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
        }

        /// <summary>
        /// デストラクタ処理の内容
        /// </summary>
        protected virtual void Dispose(bool disposing)
        {
            // 1重に呼び出されないように対策
            if (!_disposed)
            {
                // On the disposing path the release is delegated to Quit, which also asks Excel to
                // close. On the finalizer path Excel is left running and the reference is only
                // dropped.
                if (disposing)
                {
                    // ExcelオブジェクトがNULLでなければ解放を試みる
                    /*Excel部分のリファレンスカウント減算*/
                    if (_excelObject != null)
                    {
                        // Quit releases and clears the reference, then calls Dispose again. That
                        // inner Dispose(true) finds _disposed still false but _excelObject null,
                        // so it skips Quit and sets the flag. Control then returns here and the
                        // same fields are set again, so the recursion ends after one level.
                        Quit();
                    }
                }

                // ExcelオブジェクトをNULLにクリアしておく
                _excelObject = null;
                
                // Disposeを２重に呼び出さない対策
                _disposed = true;
            }//if
        }//dispose

        public System.IntPtr Hwnd
        {
            get
            {
                // The window handle is unboxed as int and widened into an IntPtr; a boxed value of
                // any other type throws InvalidCastException.
                return new System.IntPtr(
                    (int)_excelObject.GetType().InvokeMember(
                        "Hwnd",
                        BindingFlags.GetProperty,
                        null,
                        _excelObject,
                        null)
                        );
            }//get
        }//Hwnd

        /// <summary>
        /// 警告ダイアログを表示するか。
        /// </summary>
        public bool DisplayAlerts
        {
            get
            {
                // Returns the cached field, which starts as true, not a value read back from
                // Excel, so changes made in Excel by other means are not seen here.
                return this._displayAlerts;
            }

            set
            {
                // The cache is written before the COM call, so it holds the last value requested
                // through this wrapper.
                this._displayAlerts = value;
                object[] paramArray = new object[] { value };
                _excelObject.GetType().InvokeMember(
                "DisplayAlerts",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);
            }//set
        }//displayalerts

        /// <summary>
        /// アプリケーションがユーザーによって制御されているかどうかを判断する。
        /// </summary>
        public bool UserControl
        {
            get
            {
                // Cached in the same way as DisplayAlerts, but starting as false until a value is
                // set through this wrapper.
                return this._userControl;
            }

            set
            {
                this._userControl = value;
                object[] paramArray = new object[] { value };
                _excelObject.GetType().InvokeMember(
                "UserControl",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);
            }//set
        }//userControl

        /// <summary>
        /// 表示フラグ
        /// </summary>
        public bool Visible
        {
            get
            {
                // Cached and starting as false; this getter never asks Excel.
                return this._visible;
            }

            set
            {
                this._visible = value;
                object[] paramArray = new object[] { value };
                _excelObject.GetType().InvokeMember(
                "Visible",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);
            }//set
        }//Visible

        /// <summary>
        /// アプリケーションの画面更新中に表示される様子をコントロールする。
        /// </summary>
        public bool ScreenUpdating
        {
            get
            {
                // Unlike the cached flags above, this reads Excel's current value on every call
                // and unboxes it as bool.
                return (bool)
                    _excelObject.GetType().InvokeMember(
                    "ScreenUpdating",
                    BindingFlags.GetProperty,
                    null,
                    _excelObject,
                    null
                    );
            }//get

            set
            {
                object[] paramArray = new object[] { value };
                _excelObject.GetType().InvokeMember(
                "ScreenUpdating",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);
            }//set
        }//ScreenUpdating

        /// <summary>
        /// 検索とコピーモードを取得するか、
        /// 設定する。
        /// </summary>
        public bool CutCopyMode
        {
            get
            {
                // Convert.ToBoolean accepts either a bool or a numeric mode value.
                return Convert.ToBoolean(
                    _excelObject.GetType().InvokeMember(
                    "CutCopyMode",
                    BindingFlags.GetProperty,
                    null,
                    _excelObject,
                    null
                    ));
            }//get
            set
            {
                // The bool is sent as is, while the getter converts whatever Excel returns.
                object[] paramArray = new object[] { value };
                _excelObject.GetType().InvokeMember(
                "CutCopyMode",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);
            }//set
        }//CutCopyMode

        public Window ActiveWindow()
        {
            // Each call wraps a new reference in a new Window that the caller owns and disposes.
            object Window = _excelObject.GetType().InvokeMember(
                "ActiveWindow",
                BindingFlags.GetProperty,
                null,
                _excelObject,
                null
                );

            return new Window(Window);
        }//ActiveWindow

        public WorkBooks WorkBooks()
        {
            // The Excel member is spelled Workbooks. The returned collection goes into a new
            // WorkBooks wrapper owned by the caller.
            object books = _excelObject.GetType().InvokeMember(
                "Workbooks",
                BindingFlags.GetProperty,
                null,
                _excelObject,
                null
                );

            return new WorkBooks(books);
        }//WorkBooks

        /// <summary>
        /// アクティブなプリンタ名を取得および設定する
        /// </summary>
        public string ActivePrinter
        {
            get
            {
                // Read live from Excel; a null result stays null through the string cast.
                return (string)
                    _excelObject.GetType().InvokeMember(
                    "ActivePrinter",
                    BindingFlags.GetProperty,
                    null,
                    _excelObject,
                    null
                    );
            }//get

            set
            {
                object[] paramArray = new object[] { value };
            }
        }//ActivePrinter

        /// <summary>
        /// Excel 4.0 macro函数を実行する
        /// </summary>
        /// <returns></returns>
        public object ExecuteExcel4Macro(string text)
        {
            object[] paramArray = new object[] { text };
            // The macro text is the only argument. Excel's result comes back untyped, so the
            // caller has to convert it.
            return _excelObject.GetType().InvokeMember(
                    "ExecuteExcel4Macro",
                    BindingFlags.InvokeMethod,
                    null,
                    _excelObject,
                    paramArray
                    );

        }//ExecuteExcel4Macro

        /// <summary>
        /// Excelのバージョン取得
        /// </summary>
        public string Version
        {
            get
            {
                // Returned as the text Excel reports, without any parsing into numbers.
                return 
                    (string)_excelObject.GetType().InvokeMember(
                    "Version",
                    BindingFlags.GetProperty,
                    null,
                    _excelObject,
                    null
                    );

            }//get

        }//Version

        /// <summary>
        /// 印刷物書き出し状態
        /// </summary>
        public bool PrintCommunication
        {
            get
            {
                object result = _excelObject.GetType().InvokeMember(
                "PrintCommunication",
                BindingFlags.GetProperty,
                null,
                _excelObject,
                null);
                // Convert.ToBoolean accepts either a bool or a number, treating zero as false and
                // any other number as true.
                return Convert.ToBoolean(result);

            }//get

            set
            {
                object[] paramArray = new object[] { value };
                _excelObject.GetType().InvokeMember(
                "PrintCommunication",
                BindingFlags.SetProperty,
                null,
                _excelObject,
                paramArray);
                
            }//set

        }//PrintCommunication

        /// <summary>
        /// Excel終了処理
        /// </summary>
        public void Quit()
        {
            // Once the reference is cleared nothing happens, so calling Quit again, or after
            // Dispose, has no effect.
            if (_excelObject != null)
            {
                // Any exception from Excel's Quit is swallowed so that the release and disposal
                // below still run.
                try
                {
                    _excelObject.GetType().InvokeMember(
                    "Quit",
                    BindingFlags.InvokeMethod,
                    null,
                    _excelObject,
                    null);
                }
                catch
                {
                }
                // Checking IsComObject first keeps ReleaseComObject from throwing
                // ArgumentException on a plain managed object.
                if (Marshal.IsComObject(_excelObject)) Marshal.ReleaseComObject(_excelObject);
                _excelObject = null;
                // This marks the wrapper disposed. Because the reference is already null, the
                // nested Dispose does not reach Quit again.
                this.Dispose();
            }//if

        }//Quit


    }// class Excel

}
