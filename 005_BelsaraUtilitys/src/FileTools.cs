/*
 * File helpers built on System.IO streams. One probes whether a file can currently be opened for
 * reading and writing. The other compares two files byte by byte in 1024-byte blocks, and both
 * close the streams they open.
 */
using System.IO;

namespace Belsara.Utilitys {
    /// <summary>
    /// ファイル操作のための関数群を提供します。 このクラスは継承できません。
    /// </summary>
    public static class FileTools {
        /// <summary>
        /// 指定されたファイルが開かれているか取得する
        /// </summary>
        /// <param name="filePath">ファイルパス</param>
        /// <returns>開かれている場合はTrue</returns>
        public static bool IsFileOpen(string filePath) {
            bool ret = false;
            System.IO.FileStream stream = null;

     //ファイルが存在しているか
            if (System.IO.File.Exists(filePath)) {
                //FileStreamに渡して開けなかった場合は例外になるので
                //その例外が返したら使用中とする
                //いけそうならいけるはず
                try {
                    // Any failure to open for read-write, including a read-only file or missing
                    // permission, is reported as open. A missing file gives false without any
                    // attempt.
                    stream = System.IO.File.Open(
                                    filePath,
                                    System.IO.FileMode.Open,
                                    System.IO.FileAccess.ReadWrite);
                } catch {
                    ret = true;
                }

                if (stream != null) {
                    // The probe stream is closed at once, so the check does not itself keep the
                    // file locked.
                    stream.Close();
                }
            }
            
            return ret;
        }

        /// <summary>
        /// 指定されたファイル同士が完全に一致するか比較する。 実行はかなり遅い。
        /// </summary>
        /// <param name="filePath1">ファイルパス1</param>
        /// <param name="filePath2">ファイルパス2</param>
        /// <returns>一致していればTrue</returns>
        public static bool CompareFile(string filePath1, string filePath2) {
            bool ret = false;
            FileStream fs1 = null;
            FileStream fs2 = null;

            try {
                // A missing or unreadable file throws out of this method after the finally block
                // has closed whatever was opened.
                fs1 = new FileStream(filePath1, FileMode.Open, FileAccess.Read);
                fs2 = new FileStream(filePath2, FileMode.Open, FileAccess.Read);

                // Files of different length give false without reading any content.
                if (fs1.Length == fs2.Length) {
                    int b1;
                    int b2;
                    //でーたばっふぁー
                    byte[] data1 = new byte[1024];
                    byte[] data2 = new byte[1024];
                    ret = true;

                    do {
                        //Byte配列へ読み込む
                        b1 = fs1.Read(data1, 0, 1024);
                        fs2.Read(data2, 0, 1024);
                        //両Byte配列cmpするcmp
                        for (int i = 0; i < b1; i++) {
                            if (data1[i] != data2[i]) {
                                //ファイルの内容が違う時、
                                //False値を返して繰返し文を抜ける
                                ret = false;
                                break;
                            }
                        }
                        //最後に読み込んだindexが1024でなければ
                        //読み込み終了したとして繰返し文を抜ける
                    } while( (b1 == 1024) && ret);
                }
            } finally {
                if (fs1 != null) {
                    fs1.Close();
                    fs1.Dispose();
                }
                if (fs2 != null) {
                    fs2.Close();
                    fs2.Dispose();
                }
            }

            return ret;
        }
    }
}
