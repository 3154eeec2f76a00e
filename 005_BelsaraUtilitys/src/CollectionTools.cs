/*
 * Element-wise equality checks for one-dimensional arrays and generic lists. Lengths must match,
 * then elements are compared in order with Equals, and the first mismatch ends the loop.
 */
using System;
using System.Collections.Generic;

namespace Belsara.Utilitys {
    /// <summary>
    /// コレクション操作のための関数群を提供します。 このクラスは継承できません。
    /// </summary>
    public static class CollectionTools {
        /// <summary>
        /// 指定された配列同士が一致しているか比較する
        /// </summary>
        /// <param name="a">配列A</param>
        /// <param name="b">配列B</param>
        /// <returns>一致していた場合</returns>
        public static bool Compare(Array a, Array b) {
            bool ret = false;

            // Two empty arrays give true; GetValue(i) takes a single index, so only
            // one-dimensional arrays fit.
            if (a.Length == b.Length) {
                ret = true;

                for (int i = 0; i < a.Length; i++) {
                    if (!a.GetValue(i).Equals(b.GetValue(i))) {
                        ret = false;

                        break;
                    }
                }
            }

            return ret;
        }

        /// <summary>
        /// 指定されたList同士が一致しているか比較する
        /// </summary>
        /// <param name="a">List A</param>
        /// <param name="b">List B</param>
        /// <returns>一致していた場合</returns>
        public static bool Compare<T>(List<T> a, List<T> b) {
            bool ret = false;

            if (a.Count == b.Count) {
                ret = true;

                for (int i = 0; i < a.Count; i++) {
                    // Equals is the element's own override; for reference types without one it
                    // compares identity, so two lists of distinct but equal-looking objects give
                    // false.
                    if (!a[i].Equals(b[i])) {
                        ret = false;

                        break;
                    }
                }
            }

            return ret;
        }
    }
}
