using System;
using System.Windows.Forms;

namespace Belsara.Utilitys {
    /// <summary>
    /// ユーザー操作、および言語機能へのアクセスに関連する関数群を提供します。
    /// </summary>
    public class Interaction {
        /// <summary>
        /// ダイアログボックスを表示して、ユーザー入力を促します。
        /// </summary>
        /// <param name="promte">最大 1024 文字長の文字列式で、ダイアログボックス内のメッセージとして表示されます。 
        /// 複数の行を表示する場合は、各行の間に、改行文字 (Chr(13))、改行文字と ﾞﾜ行（Chr(13) と Chr(10)）、
        /// またはﾞﾜ行文字 ( Chr(10) ) のいずれかの区切り文字を使用できます。</param>
        /// <param name="title">省略可能です。どんな文字列式でも結構です。ダイアログボックスのタイトルバー
        /// に表示される文字列を指定します。title を省略した場合は、アプリケーション名がタイトルバーに表示されます。</param>
        /// <param name="defaultResponse">省略可能です。どんな文字列式でも結構です。ユーザーが何ら入力をしなかったときに
        /// 入力ボックスの入力欄に表示される文字列を指定します。defaultResponse を省略した場合は、入力欄は空白になります。</param>
        /// <param name="xPos">省略可能です。整数式で、ダイアログボックスの左端と画面の左端との距離を表します。x を省略した場合は、
        /// 入力ボックスは水平方向の中心に配置されます。</param>
        /// <param name="yPos">省略可能です。整数式で、ダイアログボックスの上端と画面の上端との距離を表します。y を省略した場合は、
        /// 入力ボックスは垂直方向の約 3 分の 1 の距離に配置されます。</param>
        /// <returns>れた InputBox ダイアログボックスにユーザーが入力した文字列。ユーザーが Cancel ボタンを
        /// クリックすると、InputBox 関数は長さ 0 (すなわち、空の) 文字列を返します。</returns>
        public static string InputBox(string promte, string title, string defaultResponse, int xPos, int yPos) {
            InputBoxForm boxForm = new InputBoxForm();
            boxForm.Prompt = promte;
            boxForm.Text = title;
            boxForm.Response = defaultResponse;

            if (xPos >= 0) {
                boxForm.Left = xPos;
            }
            if (yPos >= 0) {
                boxForm.Top = yPos;
            }

            string sRet = "";

            if (boxForm.ShowDialog() == DialogResult.OK) {
                sRet = boxForm.Response;
            }

            return sRet;
        }

        /// <summary>
        /// アプリケーションの前面表示フォームを最後に開いたフォームに設定する
        /// </summary>
        /// <returns>フォーカスが設定されたフォーム</returns>
        public static Form SetForegroundApplication() {
            Form ret = null;

            for (int i = Application.OpenForms.Count - 1; i >= 0; i--) {
                Form form = Application.OpenForms[i];
                if (form.CanFocus) {
                    form.Activate();
                    ret = form;

                    break;
                }
            }

            return ret;
        }

        /// <summary>
        /// ランタイムのBit数を取得する
        /// </summary>
        /// <returns></returns>
        public static int GetRuntimeBit() {
            int ret = System.Runtime.InteropServices.Marshal.SizeOf(System.IntPtr.Zero);

            return ret * 8;
        }
    }
}
