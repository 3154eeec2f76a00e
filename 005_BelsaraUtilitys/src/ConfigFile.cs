/*
 * Keeps a tree of named keys, values and attributes in an in-memory XmlDocument and writes it to
 * one file on Save. Public calls resolve a slash-separated key path through FindKey, then a value
 * by name or position, then an attribute, all through FindChild. Setters pass create = true so
 * missing levels are built; getters pass false and fall back to the caller's default. Data is
 * stored as invariant-culture text in a Text attribute and converted back with Convert.ChangeType.
 * After Dispose, calls that reach the document throw.
 */
using System;
using System.IO;
using System.Xml;
using System.Globalization;

namespace Belsara.Utilitys {
    /// <summary>
    /// キーと値と属性を XML ファイルに保存する設定ファイルです。
    /// </summary>
    /// <remarks>
    /// キーは KeySeparator で区切って階層にできます。キーは名前付きの値を順に持ち、値は文字列と名前付きの属性を持ちます。
    /// ファイルの形式:
    /// &lt;Config&gt;&lt;Key Name="..."&gt;&lt;Value Name="..." Text="..."&gt;&lt;Attr Name="..." Text="..."/&gt;&lt;/Value&gt;&lt;/Key&gt;&lt;/Config&gt;
    /// </remarks>
    public class ConfigFile : IDisposable {
        /// <summary>キー名の区切り文字</summary>
        public static readonly string KeySeparator = "/";

        /// <summary>値に付ける属性</summary>
        public class AttrItem {
            /// <summary>コンストラクタ</summary>
            public AttrItem(string name, string value) {
                Name = name;
                Value = value;
            }
            /// <summary>属性名</summary>
            public string Name { get; private set; }
            /// <summary>属性値</summary>
            public string Value { get; private set; }
        }

        private readonly string _path;
        private readonly bool _isNextInstance;
        /// <summary>
        /// Reassigned by the constructor on a parse error and set to null by Dispose, so it cannot
        /// be readonly.
        /// </summary>
        private XmlDocument _document = new XmlDocument();

        /// <summary>
        /// コンストラクタ。ファイルがあれば読み込みます。
        /// </summary>
        /// <param name="path">ファイルパス</param>
        /// <param name="isNextInstance">後から起動したインスタンスなら真。読み込むだけで保存しません。</param>
        public ConfigFile(string path, bool isNextInstance) {
            _path = path;
            _isNextInstance = isNextInstance;
            // A missing file is not an error; the document stays empty and the check below seeds
            // it.
            if (File.Exists(path)) {
                try {
                    _document.Load(path);
                } catch (XmlException) {
                    // A broken file is replaced with an empty configuration on the next save.
                    _document = new XmlDocument();
                }
            }
            // Covers both a missing file and a broken one that was replaced, adding a declaration
            // and a Config root so FindKey has a DocumentElement to start from.
            if (_document.DocumentElement == null) {
                _document.AppendChild(_document.CreateXmlDeclaration("1.0", "utf-8", null));
                _document.AppendChild(_document.CreateElement("Config"));
            }
        }

        #region 値

        /// <summary>値を取得します。無ければ、又は既定値の型に変換できなければ既定値を返します。</summary>
        public T GetValue<T>(string key, string valueName, T defaultValue) {
            // Passes create = false at every level, so a null anywhere flows through to
            // defaultValue and reading never changes the document.
            XmlElement value = FindValue(FindKey(key, false), valueName, false);
            return ToValue(value, defaultValue);
        }

        /// <summary>値を設定します。</summary>
        public void SetValue<T>(string key, string valueName, T value) {
            // Creates any missing key levels and the value, then overwrites Text. When names are
            // duplicated, only the first matching Value is updated.
            FindValue(FindKey(key, true), valueName, true).SetAttribute("Text", ToText(value));
        }

        /// <summary>キーが持つ値の数を取得します(下位のキーは数えません)。</summary>
        public int GetValueCount(string key) {
            XmlElement keyElement = FindKey(key, false);
            // SelectNodes("Value") matches only direct children, so Values under nested Keys are
            // not counted.
            return keyElement == null ? 0 : keyElement.SelectNodes("Value").Count;
        }

        /// <summary>名前の付いた値を属性とともに追加します。同じ名前の値があっても追加します。</summary>
        public void AddValueAttr(string key, string valueName, AttrItem[] items) {
            // Always appends a new Value, even when the name already exists, so index-based calls
            // see one more entry. If items repeats an attribute name, FindAttr returns the first
            // Attr and the later Text overwrites it.
            XmlElement value = _document.CreateElement("Value");
            value.SetAttribute("Name", valueName);
            FindKey(key, true).AppendChild(value);
            foreach (AttrItem item in items) {
                FindAttr(value, item.Name, true).SetAttribute("Text", item.Value);
            }
        }

        /// <summary>キーを下位のキーとともに削除します。</summary>
        public void DeleteKey(string key) {
            // Removing the Key element also removes all of its descendants; a missing key is
            // ignored.
            XmlElement keyElement = FindKey(key, false);
            if (keyElement != null) {
                keyElement.ParentNode.RemoveChild(keyElement);
            }
        }

        /// <summary>index 番目(0 から)の値を削除します。後ろの値は一つずつ前に詰まります。</summary>
        public void DeleteValue(string key, int index) {
            // The index counts direct Value children only; a negative or out-of-range index finds
            // nothing, and nothing is removed.
            XmlElement value = FindValue(FindKey(key, false), index);
            if (value != null) {
                value.ParentNode.RemoveChild(value);
            }
        }

        /// <summary>名前の値をすべて削除します。</summary>
        public void DeleteValue(string key, string valueName) {
            XmlElement value;
            // The lookup is repeated after each removal until nothing matches, so three duplicates
            // take three removals and a fourth lookup that returns null.
            while ((value = FindValue(FindKey(key, false), valueName, false)) != null) {
                value.ParentNode.RemoveChild(value);
            }
        }

        #endregion

        #region 属性

        /// <summary>index 番目(0 から)の値の属性を取得します。</summary>
        public T GetAttr<T>(string key, int index, string attrName, T defaultValue) {
            // Any missing level (key, out-of-range index or attribute) yields defaultValue.
            return ToValue(FindAttr(FindValue(FindKey(key, false), index), attrName, false), defaultValue);
        }

        /// <summary>名前の値の属性を取得します。</summary>
        public T GetAttr<T>(string key, string valueName, string attrName, T defaultValue) {
            return ToValue(FindAttr(FindValue(FindKey(key, false), valueName, false), attrName, false), defaultValue);
        }

        /// <summary>名前の値の属性を設定します。値が無ければ作ります。</summary>
        public void SetAttr<T>(string key, string valueName, string attrName, T value) {
            FindAttr(FindValue(FindKey(key, true), valueName, true), attrName, true).SetAttribute("Text", ToText(value));
        }

        #endregion

        #region 保存・破棄

        /// <summary>ファイルに保存します。後から起動したインスタンスでは保存しません。</summary>
        public void Save() {
            // A later instance returns here without writing, so its changes stay in memory only.
            if (_isNextInstance) {
                return;
            }
            // GetDirectoryName gives an empty string for a bare file name, which means the current
            // directory. CreateDirectory also builds any missing parent folders.
            string folder = Path.GetDirectoryName(_path);
            if (folder.Length != 0) {
                Directory.CreateDirectory(folder);
            }
            _document.Save(_path);
        }

        /// <summary>保持している内容を解放します。保存はしません。</summary>
        public void Dispose() {
            // Unsaved changes are discarded, so Save must come first if they are to be kept.
            _document = null;
        }

        #endregion

        #region 内部

        private XmlElement FindKey(string key, bool create) {
            XmlElement current = _document.DocumentElement;
            // StringSplitOptions.None keeps empty segments, so "a//b" walks three levels: a, ""
            // and b.
            foreach (string name in key.Split(new string[] { KeySeparator }, StringSplitOptions.None)) {
                current = FindChild(current, "Key", name, create);
                if (current == null) {
                    return null;
                }
            }
            return current;
        }

        private static XmlElement FindValue(XmlElement keyElement, string valueName, bool create) {
            return keyElement == null ? null : FindChild(keyElement, "Value", valueName, create);
        }

        private static XmlElement FindValue(XmlElement keyElement, int index) {
            if (keyElement == null) {
                return null;
            }
            XmlNodeList values = keyElement.SelectNodes("Value");
            return index >= 0 && index < values.Count ? (XmlElement)values[index] : null;
        }

        private static XmlElement FindAttr(XmlElement value, string attrName, bool create) {
            return value == null ? null : FindChild(value, "Attr", attrName, create);
        }

        /// <summary>
        /// Only element nodes are compared, and both the tag and the Name attribute must match
        /// exactly (ordinal). The first match in document order wins, and a new child is appended
        /// after any existing siblings.
        /// </summary>
        private static XmlElement FindChild(XmlElement parent, string elementName, string name, bool create) {
            foreach (XmlNode node in parent.ChildNodes) {
                XmlElement element = node as XmlElement;
                if (element != null && element.Name == elementName && element.GetAttribute("Name") == name) {
                    return element;
                }
            }
            if (!create) {
                return null;
            }
            XmlElement child = parent.OwnerDocument.CreateElement(elementName);
            child.SetAttribute("Name", name);
            parent.AppendChild(child);
            return child;
        }

        private static T ToValue<T>(XmlElement element, T defaultValue) {
            // An empty but present Text still goes to conversion. Read as int, for example, it
            // fails to parse and also returns the default.
            if (element == null || !element.HasAttribute("Text")) {
                return defaultValue;
            }
            try {
                // Uses the invariant culture to mirror ToText, so "1.5" round-trips as a double
                // under any current culture. Exceptions other than these two, such as
                // InvalidCastException, propagate to the caller.
                return (T)Convert.ChangeType(element.GetAttribute("Text"), typeof(T), CultureInfo.InvariantCulture);
            } catch (FormatException) {
                return defaultValue;
            } catch (OverflowException) {
                return defaultValue;
            }
        }

        private static string ToText<T>(T value) {
            // The invariant culture keeps decimal separators independent of the machine's culture,
            // and a null value is written as an empty string.
            return Convert.ToString(value, CultureInfo.InvariantCulture);
        }

        #endregion
    }
}
