/*
 * Collects a control tree into a flat array depth-first. Each child is added before its own
 * descendants, and the starting control itself is never included.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;

namespace Belsara.Utilitys {
    /// <summary>
    /// コントロール操作のための関数群を提供します。 このクラスは継承できません。
    /// </summary>
    public static class ControlTools {
        /// <summary>
        /// 指定されたForm上に存在する全部のコントロールを取得する
        /// </summary>
        /// <param name="topControl">最上位コントロール</param>
        /// <returns>取得されたコントロール</returns>
        public static Control[] GetAllControls(Control topControl) {
            return GetAllControls(topControl, null);
        }

        /// <summary>
        /// 指定されたForm上に存在する全部のコントロールを取得する
        /// </summary>
        /// <param name="topControl">最上位コントロール</param>
        /// <param name="type">取得するコントロールタイプ</param>
        /// <returns>取得されたコントロール</returns>
        public static Control[] GetAllControls(Control topControl, Type type) {
            List<Control> controlList = new List<Control> ();

            foreach (Control con in topControl.Controls) {
                // The type match is exact, so controls of a derived type are skipped; a null type
                // takes every control.
                if (type == null || object.ReferenceEquals(con.GetType(), type)) {
                    controlList.Add(con);
                }

                // A nested Form is itself added if it matches, but its children are not walked.
                if (!(con is Form)) {
                    controlList.AddRange(GetAllControls(con, type));
                }
            }

            return controlList.ToArray();
        }
    }
}
