/*
 * Image helpers using System.Drawing. One flattens a bitmap onto a background color while keeping
 * fully transparent pixels transparent. The others load and save images through in-memory byte
 * buffers, so the file is touched only by one whole read or write.
 */
using System.IO;

namespace Belsara.Utilitys {
    /// <summary>
    /// 画像操作のための関数群を提供します。 このクラスは継承できません。
    /// </summary>
    public static class ImageTools {
        /// <summary>
        /// 透明度を指定して、画像を合成します。
        /// </summary>
        /// <param name="drawImage">重ね合わせる画像</param>
        /// <param name="backgroundColor">背景色</param>
        /// <returns>作成された画像</returns>
        public static System.Drawing.Image GetSynthesizeImage(
                        System.Drawing.Image drawImage, System.Drawing.Color backgroundColor) {
            System.Drawing.Image returnImage = null;

            if (drawImage is System.Drawing.Bitmap) {
                System.Drawing.Bitmap srcBitmap = (System.Drawing.Bitmap)drawImage;
                // A new bitmap is built, so the source image is never modified.
                System.Drawing.Bitmap destBitmap = new System.Drawing.Bitmap(srcBitmap.Width, srcBitmap.Height);

                // 背景色を適用する
                System.Drawing.Graphics g = System.Drawing.Graphics.FromImage(destBitmap);
                g.Clear(backgroundColor);
                // Drawing blends each source pixel with the background by its alpha, so
                // half-transparent pixels pick up the background color.
                g.DrawImage(srcBitmap, 0, 0, srcBitmap.Width, srcBitmap.Height);

                g.Dispose();

                for (int y = 0; y <= srcBitmap.Height - 1; y++) {
                    for (int x = 0; x <= srcBitmap.Width - 1; x++) {
                        // Pixels with alpha 0 are reset to Color.Empty, whose ARGB value is 0, so
                        // they stay fully transparent instead of taking the background color. Each
                        // pixel goes through GetPixel, so the time grows with width times height.
                        if (srcBitmap.GetPixel(x, y).A == 0) {
                            destBitmap.SetPixel(x, y, System.Drawing.Color.Empty);
                        }
                    }
                }

                returnImage = destBitmap;
            } else {
                // Non-bitmap images such as metafiles are returned unchanged, as the same
                // instance.
                returnImage = drawImage;
            }

            return returnImage;
        }

        /// <summary>
        /// 指定されたファイルから画像をロードします。
        /// </summary>
        /// <param name="filePath">ファイルパス</param>
        /// <returns>画像</returns>
        public static System.Drawing.Image LoadFile(string filePath) {
            System.Drawing.Image image = null;
            MemoryStream mS = null;

            try {
                // The file is read in full first, so the image is decoded from memory and the file
                // is not kept open afterwards.
                byte[] bytes = System.IO.File.ReadAllBytes(filePath);
                mS = new MemoryStream(bytes);

                // Any failure, such as a missing file or an unrecognised format, leaves image
                // null, and null is returned.
                image = System.Drawing.Image.FromStream(mS);
            } catch { }

            // 画像はストリームを必要とするため、ロードに失敗した場合のみ閉じる
            if (mS != null && image == null) {
                mS.Close();
                mS.Dispose();
            }

            return image;
        }

        /// <summary>
        /// 指定された画像を、指定されたファイルに出力します。
        /// </summary>
        /// <param name="image">画像</param>
        /// <param name="filePath">ファイルパス</param>
        /// <param name="format">フォーマット</param>
        /// <returns>成功の場合、True。 エラーの場合、False。</returns>
        public static bool SaveFile(System.Drawing.Image image,
                                            string filePath, System.Drawing.Imaging.ImageFormat format) {
            bool result = true;
            MemoryStream mS = null;

            try {
                mS = new MemoryStream();
                // Encoding into memory first means an encoding error leaves the target file
                // untouched; WriteAllBytes then replaces any existing file.
                image.Save(mS, format);

                System.IO.File.WriteAllBytes(filePath, mS.ToArray());
            } catch {
                // Every exception from encoding or writing becomes a false result.
                result = false;
            }

            if (mS != null) {
                mS.Close();
                mS.Dispose();
            }

            return result;
        }
    }
}
