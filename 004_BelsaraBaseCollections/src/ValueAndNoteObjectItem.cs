/*
 * Holds one value and a note with a saved flag that clears when either one changes, and reads or
 * writes both as the XML attributes Value and Note.
 */
using System;
using System.Xml;
using Belsara.Utilitys;

namespace Belsara.BaseCollections
{
    [Serializable]
    public class ValueAndNoteObjectItem<TValue>
    {
        #region コンストラクタ
        /// <summary>
        /// The note defaults to an empty string.
        /// </summary>
        public ValueAndNoteObjectItem(TValue value) : this(value, "")
        {
        }

        /// <summary>
        /// 作成、上書き用コンストラクタ
        /// </summary>
        public ValueAndNoteObjectItem(TValue value, string note)
        {
            _value = value;
            _note = note;
        }
        #endregion

        #region 変数
        protected TValue _value = default(TValue);
        protected string _note = "";
        /// <summary>
        /// Starts true, so a new item counts as saved; only the Value and Note setters clear it,
        /// and Saved can set it back.
        /// </summary>
        protected bool _saved = true;
        #endregion

        #region プロパティ
        public virtual TValue Value
        {
            get { return _value; }
            set
            {
                // object.Equals copes with null on either side; for example, assigning null over
                // null counts as no change.
                if (!object.Equals(_value, value))
                {
                    _value = value;
                    _saved = false;
                }
            }
        }

        public virtual string Note
        {
            get { return _note; }
            set
            {
                if (_note != value)
                {
                    _note = value;
                    _saved = false;
                }
            }
        }

        public virtual bool Saved
        {
            get { return _saved; }
            set { _saved = value; }
        }
        #endregion

        /// <summary>
        /// Copies both fields directly, leaving _saved as it is.
        /// </summary>
        public virtual void Import(ValueAndNoteObjectItem<TValue> item)
        {
            _value = item._value;
            _note = item._note;
        }

        /// <summary>
        /// XMLファイルから変数を取得します。
        /// </summary>
        /// <param name="parent">親要素</param>
        public virtual void LoadXml(XmlElement parent)
        {
            // The conversion depends on TValue: string and bool have their own readers, and any
            // other type is read as an int. For a TValue such as long or decimal, the unboxing
            // cast throws InvalidCastException.
            if (typeof(TValue) == typeof(string))
            {
                _value = (TValue)(object)XmlTools.GetAttributeValueString(parent, "Value");
            }
            else if (typeof(TValue) == typeof(bool))
            {
                _value = (TValue)(object)XmlTools.GetAttributeValueBoolean(parent, "Value");
            }
            else
            {
                _value = (TValue)(object)XmlTools.GetAttributeValueInteger(parent, "Value");
            }
            _note = XmlTools.GetAttributeValueString(parent, "Note");
        }

        /// <summary>
        /// XMLファイルに変数を書き出します。
        /// </summary>
        /// <param name="parent">親要素</param>
        public virtual void AppendXml(XmlElement parent)
        {
            // Uses the same three-way choice as LoadXml, so a value written here is read back with
            // the matching reader.
            if (typeof(TValue) == typeof(string))
            {
                XmlTools.AppendAttribute(parent, "Value", (string)(object)_value);
            }
            else if (typeof(TValue) == typeof(bool))
            {
                XmlTools.AppendAttribute(parent, "Value", (bool)(object)_value);
            }
            else
            {
                XmlTools.AppendAttribute(parent, "Value", (int)(object)_value);
            }
            XmlTools.AppendAttribute(parent, "Note", _note);
        }
    }
}
