/*
 * Copies application objects to the Windows Forms clipboard together with a text form, and reads
 * them back. SetData puts one DataObject on the clipboard holding the text, an
 * AppClipboardDataInfo marker that records the object's runtime type, and the object itself stored
 * under that type. GetData first reads the marker through GetDataInfo and then asks for the data
 * by the recorded type. Contains and DataType rely on the same marker, while GetText and
 * ContainsText read plain text only. SetText writes a marker with no type, so after a text copy
 * GetData, Contains and DataType report no object.
 */
using System;
using System.Windows.Forms;
using System.ComponentModel;

namespace Belsara.Utilitys {
    /// <summary>
    /// アプリェーケーションが使用するデータであることを表す構造体
    /// </summary>
    [Serializable()]
    public struct AppClipboardDataInfo {
        /// <summary>
        /// Runtime type of the stored object; null means the clipboard holds text only.
        /// </summary>
        public Type DataType;
        
        /// <summary>
        /// 現在のAppClipboardDataInfo構造の新しいインスタンスを初期化する
        /// </summary>
        /// <param name="dataType">使用するデータのType</param>
        public AppClipboardDataInfo(Type dataType) {
            this.DataType = dataType;
        }
    }

    /// <summary>
    /// アプリケーションのコピー機能に関する関数群を提供します。
    /// </summary>
    public class AppClipboard {
        /// <summary>
        /// AppClipboardDataInfoオブジェクトを取得する
        /// </summary>
        /// <param name="dataInfo">出力AppClipboardDataInfoオブジェクト</param>
        /// <returns>成功の場合は、True value。 それ以外の場合は、False value。</returns>
        protected static bool GetDataInfo(out AppClipboardDataInfo dataInfo) {
            bool ret = false;
            // The default value has DataType null, so a caller that ignores the false result still
            // sees no object.
            dataInfo = new AppClipboardDataInfo();

            System.Windows.Forms.IDataObject ido = System.Windows.Forms.Clipboard.GetDataObject();
            // The marker is read only when a data object exists and carries the marker's type; a
            // failed read or cast falls through to false.
            if (!(ido == null || !ido.GetDataPresent(typeof(AppClipboardDataInfo)))) {
                try {
                    dataInfo = (AppClipboardDataInfo)ido.GetData(typeof(AppClipboardDataInfo));
                    ret = true;
                } catch { }
            }


            return ret;
        }

        /// <summary>
        /// 指定した値でサポートされている形式に変換することができるテキストデータが
        /// クリップボードに格納されているかどうかを判断する
        /// </summary>
        /// <returns>データが存在する場合は、True。 それ以外の場合は、False。</returns>
        public static bool ContainsText() {
            bool ret = false;


            if (System.Windows.Forms.Clipboard.ContainsText()) {
                // Empty text counts as absent, so a copy of "" gives false.
                if (System.Windows.Forms.Clipboard.GetText().Length > 0) {
                    ret = true;
                }
            }

            return ret;
        }

        /// <summary>
        /// 指定したオブジェクトが格納されているかＩＤ'を判断する
        /// </summary>
        /// <param name="dataType">判断するオブジェクトの Type</param>
        /// <returns>データが存在する場合は、True。 それ以外の場合は、False。</returns>
        public static bool Contains(Type dataType) {
            bool ret = false;
            object obj = GetData();

            // The match is exact, so a stored subclass of dataType gives false. Text-only copies
            // also give false because GetData returns null.
            if (!(obj == null || !(obj.GetType() == dataType))) {
                ret = true;
            }

            return ret;
        }

        /// <summary>
        /// クリップボードからテキストを取得する
        /// </summary>
        /// <returns>クリップボードに存在した値。 存在しない場合は、null参照。</returns>
        public static string GetText() {
            // Goes straight to the framework clipboard, so it also returns text copied by other
            // programs; the framework gives an empty string when no text is present.
            return Clipboard.GetText();
        }

        /// <summary>
        /// クリップボードからデータを取得する
        /// </summary>
        /// <returns>クリップボードに存在した値。 存在しない場合は、null参照。</returns>
        public static object GetData() {
            object ret = null;

            AppClipboardDataInfo ddi;

            if (GetDataInfo(out ddi)) {
                // A marker written by SetText has no type, so nothing is fetched and null is
                // returned.
                if (ddi.DataType != null) {
                    System.Windows.Forms.IDataObject ido;
                    ido = System.Windows.Forms.Clipboard.GetDataObject();

                    try {
                        // Read failures are swallowed and leave null.
                        ret = ido.GetData(ddi.DataType);
                    } catch { }
                }
            }

            return ret;
        }

        /// <summary>
        /// クリップボードにあるオブジェクトのTypeを取得する。
        /// オブジェクトがない場合はNull
        /// </summary>
        public static Type DataType {
            get {
                Type ret = null;
                AppClipboardDataInfo ddi;
                if (GetDataInfo(out ddi)) {
                    ret = ddi.DataType;
                }
                return ret;
            }
        }

        /// <summary>
        /// テキストをクリップボードに格納する
        /// </summary>
        /// <param name="text">テキスト</param>
        public static void SetText(string text) {
            SetData(text, null);
        }

        /// <summary>
        /// データをクリップボードに格納する
        /// </summary>
        /// <param name="text">テキスト</param>
        /// <param name="data">格納するオブジェクト</param>
        public static void SetData(string text, object data) {
            AppClipboardDataInfo ddi = new AppClipboardDataInfo();

            DataObject dt = new DataObject();
            // Text is always stored, so ContainsText and GetText work whatever data is given.
            dt.SetData(text);

            // The whole clipboard content is replaced, so any object from an earlier SetData is
            // gone, and the typeless marker makes readers see no object.
            if (data == null) {
  //アプリ用データをクリアする
                dt.SetData(ddi);
            } else {
                //アプリ用データを設定
                ddi.DataType = data.GetType();
                dt.SetData(ddi);
                // The object is stored under its runtime type, the same Type saved in the marker,
                // which is what GetData looks up.
                dt.SetData(data);
            }

            //クリップボードにコピー
            bool result = false;

            try {
                // The true argument keeps the data on the clipboard after the program exits; any
                // exception, such as the clipboard being held by another process, is caught here.
                System.Windows.Forms.Clipboard.SetDataObject(dt, true);
                result = true;
            } catch {
                result = false;
            }

            // Failure is reported to the user in a warning box only; the caller gets no return
            // value or exception.
            if (!result) {
                string msg = "クリップボードにデータを設定できませんでした。" +
                                Environment.NewLine + "作業を再度行ってください。";

                MessageBox.Show(msg, Application.ProductName,
                                     MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
            }
        }
    }
}
