/*
 * Converts objects to and from byte arrays with BinaryFormatter, and makes deep copies by
 * serializing to memory and deserializing the bytes. Every object in the graph must be marked
 * serializable; otherwise the formatter throws and the exception reaches the caller.
 */
using System;
using System.IO;
using System.Runtime.Serialization.Formatters.Binary;

namespace Belsara.Utilitys {
    /// <summary>
    /// オブジェクトをシリアル化および逆シリアル化するクラス
    /// </summary>
    public static class SerializeTools {
        /// <summary>
        /// オブジェクトを Byte 配列にシリアル化する
        /// </summary>
        /// <param name="obj">シリアル化するオブジェクト</param>
        /// <returns>シリアル化された値が格納された Byte 配列</returns>
        public static byte[] Serialize(object obj) {

            BinaryFormatter formatter = new BinaryFormatter();
            MemoryStream stream = new MemoryStream();


            // The whole object graph reachable from obj is written, so shared references and
            // cycles are kept.
            formatter.Serialize(stream, obj);

            byte[] result = stream.ToArray();

            stream.Close();
            stream.Dispose();
            stream = null;

            return result;
        }

        /// <summary>
        /// Byte 配列からシリアル化されたオブジェクトを逆シリアル化する
        /// </summary>
        /// <param name="objectBytes">逆シリアル化するオブジェクトを格納した Byte 配列</param>
        /// <returns>逆シリアル化されたオブジェクト</returns>
        public static object Deserialize(byte[] objectBytes) {

            BinaryFormatter formatter = new BinaryFormatter();
            MemoryStream stream = new MemoryStream(objectBytes);
            // The bytes must hold a BinaryFormatter stream, such as one made by Serialize;
            // otherwise the formatter throws.
            object result = formatter.Deserialize(stream);

            stream.Close();
            stream.Dispose();
            stream = null;

            return result;
        }

        /// <summary>
        /// ディープコピーを行う
        /// </summary>
        /// <param name="obj"></param>
        /// <returns>ディープコピーされたオブジェクト</returns>
        public static object DeepClone(object obj) {
            BinaryFormatter formatter = new BinaryFormatter();
            MemoryStream stream = new MemoryStream();

            formatter.Serialize(stream, obj);

            byte[] sObj = stream.ToArray();
            stream.Close();

            // The copy comes from a fresh stream over the saved bytes, so it shares no object with
            // the original.
            stream = new MemoryStream(sObj);
            Object result = formatter.Deserialize(stream);
            stream.Close();

            return result;
        }
    }
}
