/*
 * Wraps an Excel Font COM object and reads or writes its Name, Size and Color through late-bound
 * reflection, so no Excel interop assembly is needed at compile time. Each property asks the
 * wrapped object's runtime type to get or set a member by name with InvokeMember. The wrapper owns
 * the one COM reference handed to its constructor, and Dispose releases it. After Dispose the
 * field is null, so any property access throws NullReferenceException.
 */
using System;

namespace Belnedex.ExcelLateBinding
{
    /// <summary>
    /// Excelフォントクラス
    /// </summary>
    public class Font : IDisposable
    {
        protected bool _disposed = false;
        /// <summary>
        /// Late-bound Font object, for example the one fetched by Range.Font; set to null once the
        /// wrapper is disposed.
        /// </summary>
        protected object _excelObject = null;

        #region コンストラクタ

        /// <summary>
        /// コンストラクタ
        /// </summary>
        /// <param name="fontObj">ExcelインスタンスのFont</param>
        public Font(object fontObj)
        {
            // Takes ownership of the reference: Dispose releases it, so the caller should not
            // release it again.
            _excelObject = fontObj;
        }

        #endregion

        #region When Disposed

        /// <summary>
        /// A second call does nothing, because the _disposed check skips the body.
        /// </summary>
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
                    // Releases only a COM object; any other object passed to the constructor is
                    // simply dropped.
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
        /// ExcelオブジェクトインスタンスのFont
        /// </summary>
        public object ExcelObject
        {
            get { return _excelObject; }
        }

        /// <summary>
        /// オブジェクトの名前
        /// </summary>
        public string Name
        {
            get
            {
                object name = _excelObject.GetType().InvokeMember("Name",
                        System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

                // Convert.ToString turns a null result into an empty string instead of throwing.
                return Convert.ToString(name);
            }
            set
            {
                object[] Parameters = new Object[1] { value };
                _excelObject.GetType().InvokeMember("Name",
                        System.Reflection.BindingFlags.SetProperty, null, _excelObject, Parameters);
            }
        }


        /// <summary>
        /// Fontサイズ
        /// </summary>
        public double Size
        {
            get
            {
                double size = 0;

                object objSize = _excelObject.GetType().InvokeMember("Size",
                        System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

                // The value is round-tripped through text. If parsing fails, size stays 0, so 0
                // can mean either a real zero or an unreadable result. A DBNull result, whose text
                // is empty, also gives 0, while a null result would throw at ToString.
                double.TryParse(objSize.ToString(), out size);
                
                return size;
            }
            set
            {
                // The double is boxed into a one-element argument array, which InvokeMember
                // requires for SetProperty.
                object[] Parameters = new Object[1] { value };
                _excelObject.GetType().InvokeMember("Size",
                        System.Reflection.BindingFlags.SetProperty, null, _excelObject, Parameters);
            }
        }

        /// <summary>
        /// オブジェクトの文字の色を定義
        /// </summary>
        public object Color
        {
            get
            {
                object color = _excelObject.GetType().InvokeMember("Color",
                        System.Reflection.BindingFlags.GetProperty, null, _excelObject, null);

                // Returned as whatever boxed value Excel gives, with no conversion.
                return color;
            }
            set
            {
                object[] Parameters = new Object[1] { value };
                _excelObject.GetType().InvokeMember("Color",
                        System.Reflection.BindingFlags.SetProperty, null, _excelObject, Parameters);
            }
        }

        #endregion
    }
}
