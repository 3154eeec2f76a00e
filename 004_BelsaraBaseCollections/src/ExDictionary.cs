/*
 * Generic collection and item base classes built on FixedKeyObjectItemBase and
 * FixedKeyCollectionBase. ExDictionary pairs a key list with a dictionary so each entry can be
 * reached by key or by its insertion position. The Data layers add Text and Note fields that
 * round-trip through XML attributes, the Node layers add a parent key for tree display, and the
 * CountKey collections hand out increasing integer keys. Property stores one string value, raises
 * ValueChanged when it changes and offers int, bool and decimal views of it. Each Import and XML
 * override here runs its base version first and then handles only the fields its own layer adds.
 */
using System;
using System.Collections.Generic;

namespace Belsara.BaseCollections
{
    #region 拡張Dictionaryクラス
    /// <summary>
    /// Keeps keys in insertion order in _items and the key-to-value map in _keyItems. Every member
    /// that changes contents updates both stores, so index-based access (KeyAt, ValueAt,
    /// Remove(int)) and key-based access stay in step. Only the non-generic IEnumerable is
    /// implemented.
    /// </summary>
    [Serializable]
    public class ExDictionary<TKey,TValue> : System.Collections.IEnumerable, IDisposable
    {
        /// <summary>
        /// Guards Dispose(bool) so that the fields are released only on the first call.
        /// </summary>
        protected bool _disposed = false;

        /// <summary>
        /// Keys in the order they were added; position i here is the index that KeyAt, ValueAt and
        /// Remove(int) use.
        /// </summary>
        protected List<TKey> _items = null;
        
        /// <summary>
        /// Key-to-value lookup; Count and the enumerator read from this store, not from the list.
        /// </summary>
        protected Dictionary<TKey, TValue> _keyItems = null;

        public ExDictionary()
            : base()
        {
            // Both stores start empty and must exist before any other member is used.
            _items = new List<TKey>();
            _keyItems = new Dictionary<TKey, TValue>();
        }

        public void Dispose()
        {
            // SuppressFinalize stops the runtime from finalizing an object that has already been
            // disposed explicitly.
            Dispose(true);
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Once this runs, both stores are null and the instance is no longer usable; a repeated
        /// call does nothing because the flag is set.
        /// </summary>
        protected virtual void Dispose(bool disposing)
        {
            if (!_disposed)
            {
                _items = null;
                _keyItems = null;
                _disposed = true;
            }
        }

        /// <summary>
        /// アイテム個数を取得します。
        /// </summary>
        public virtual int Count
        {
            get
            {
                // Taken from the dictionary; after a normal Add or Remove it equals the number of
                // keys in _items.
                return _keyItems.Count;
            }
        }

        /// <summary>
        /// Clears first, so the result is an exact copy rather than a merge. Keys are copied in the
        /// source's order, so KeyAt(i) on this instance matches KeyAt(i) on the source. The
        /// source's protected fields can be read directly because it is the same generic type.
        /// </summary>
        public virtual void Import(ExDictionary<TKey, TValue> exDic)
        {
            this.Clear();

            foreach (TKey key in exDic._items)
            {
                this._items.Add(key);
            }

            // The source dictionary holds no duplicate keys and this dictionary was just cleared,
            // so these Add calls cannot collide.
            foreach (KeyValuePair<TKey, TValue> item in exDic._keyItems)
            {
                this._keyItems.Add(item.Key, item.Value);
            }
        }

        /// <summary>
        /// 全てのアイテムを削除します。
        /// </summary>
        public virtual void Clear()
        {
            // Both stores are cleared together so that positions and keys cannot drift apart.
            _items.Clear();
            _keyItems.Clear();
        }

        /// <summary>
        /// アイテムを追加します。
        /// </summary>
        /// <param name="key">登録するキー</param>
        /// <param name="value">登録する値</param>
        /// <exception cref="System.ArgumentException">
        /// 登録に失敗した時に発行されます。
        /// key が Noting の時
        /// key が既に存在する時
        /// </exception>
        public virtual void Add(TKey key, TValue value)
        {
            // The new key goes to the end of the list, so after a successful call KeyAt(Count - 1)
            // returns it.
            _items.Add(key);
            _keyItems.Add(key, value);
        }

        /// <summary>
        /// 指定したキーのアイテムを取得します。
        /// </summary>
        /// <param name="key">キー</param>
        /// <returns>アイテム</returns>
        public virtual TValue this[TKey key]
        {
            get
            {
                // Reads through the Dictionary indexer, which throws KeyNotFoundException when the
                // key is absent; this getter never adds anything.
                return _keyItems[key];
            }
            set
            {
                // Setting an absent key appends it to the key list as well, so KeyAt, ValueAt and
                // Remove(int) see it just as Count does.
                if (!_keyItems.ContainsKey(key))
                {
                    _items.Add(key);
                }
                _keyItems[key] = value;
            }
        }

        /// <summary>
        /// 指定されたキーを持っているかどうか
        /// </summary>
        /// <param name="key">調べるキー</param>
        /// <returns>指定されたキーがあればTrue</returns>
        public virtual bool ContainsKey(TKey key)
        {
            return _keyItems.ContainsKey(key);
        }

        /// <summary>
        /// 指定したキーのアイテムを削除します。
        /// </summary>
        /// <param name="key">キー</param>
        public virtual void Remove(TKey key)
        {
            // List.Remove drops the first matching key, and keys after it each move down one
            // position. Removing an absent key changes neither store, because both Remove calls
            // simply return false.
            _items.Remove(key);
            _keyItems.Remove(key);
        }

        /// <summary>
        /// 指定した位置のアイテムを削除します。
        /// </summary>
        /// <param name="index">位置</param>
        public virtual void Remove(int index)
        {
            // The key is read before RemoveAt, because after RemoveAt the same index points at the
            // next key. Example: with keys [a, b, c], Remove(1) removes b from the dictionary and
            // then from the list, leaving [a, c]. An out-of-range index throws
            // ArgumentOutOfRangeException from the list indexer before the dictionary is touched.
            _keyItems.Remove(_items[index]);
            _items.RemoveAt(index);
        }

        /// <summary>
        /// 指定した位置のキーを取得します。
        /// </summary>
        /// <param name="index">位置</param>
        public virtual TKey KeyAt(int index)
        {
            return _items[index];
        }

        /// <summary>
        /// 指定した位置の値を取得します。
        /// </summary>
        /// <param name="index">位置</param>
        public virtual TValue ValueAt(int index)
        {
            // Goes from position to key to value. Example: with keys [a, b] mapped to 10 and 20,
            // ValueAt(1) reads key b and returns 20.
            return _keyItems[_items[index]];
        }

        /// <summary>
        /// 繰り返し処理を行うための列挙子を返します。
        /// </summary>
        /// <returns>列挙子</returns>
        public virtual System.Collections.IEnumerator GetEnumerator()
        {
            // Yields boxed KeyValuePair<TKey, TValue> entries in whatever order the dictionary
            // gives; the order in _items is not used here.
            return _keyItems.GetEnumerator();
        }
    }
    #endregion

    #region DataFixedKeyCollectionBase(DataFixedKeyObjectItem用)
    /// <summary>
    /// データとして使用するFixedKeyObjectItemのベースクラスです。
    /// </summary>
    [Serializable]
    public abstract class DataFixedKeyObjectItemBase<TCollection, TKey, TItem>
        : FixedKeyObjectItemBase<TCollection, TKey, TItem>
        where TCollection : DataFixedKeyCollectionBase<TCollection, TKey, TItem>
        where TKey : struct
        where TItem : DataFixedKeyObjectItemBase<TCollection, TKey, TItem>
    {
        #region 変数
        /// <summary>アイテムの名前</summary>
        protected string _text = "";
        /// <summary>備考</summary>
        protected string _note = "";
        #endregion

        /// <summary>
        /// Passes the owner and key straight to FixedKeyObjectItemBase; _text and _note start as
        /// empty strings.
        /// </summary>
        public DataFixedKeyObjectItemBase(TCollection ownerCollection, TKey key)
            : base(ownerCollection, key)
        {
        }

        #region プロパティ
        
        /// <summary>
        /// コントロールで表示する文字列です。
        /// </summary>
        /// <returns>Text</returns>
        public override string ToString()
        {
            // Returns the raw name, so an item without a name shows as an empty string.
            return _text;
        }

        /// <summary>アイテムの名前</summary>
        public virtual string Text
        {
            get { return _text; }
            set
            {
                // _saved, from the base class, is cleared only on a real change, so writing the
                // same text does not mark the item unsaved.
                if (_text != value)
                {
                    _text = value;
                    _saved = false;
                }
            }
        }

        /// <summary>備考</summary>
        public virtual string Note
        {
            get { return _note; }
            set
            {
                // Uses the same change check as Text, so assigning the current note leaves _saved
                // unchanged.
                if (_note != value)
                {
                    _note = value;
                    _saved = false;
                }
            }
        }

        /// <summary>
        /// When an owner is set, the owning collection's GetUniqueText produces the text. Without
        /// an owner, the prefix is returned unchanged.
        /// </summary>
        public virtual string GetUniqueText(string prefixText)
        {
            string text = prefixText;
            if (this._ownerCollection != null)
            {
                 text = this._ownerCollection.GetUniqueText(prefixText);
            }
            return text;
        }

        #endregion

        #region パブリックメソッド
        /// <summary>
        /// The fields are copied directly rather than through the setters, so these two lines leave
        /// _saved as it is.
        /// </summary>
        public override void Import(TItem item)
        {
            base.Import(item);
            this._text = item._text;
            this._note = item._note;
        }
        #endregion

        #region プロテクトメソッド
        /// <summary>
        /// XMLファイルからメンバを取得します。
        /// </summary>
        /// <param name="parent">親要素</param>
        /// <param name="args">各XML入出力時に渡させる引数</param>
        public override void LoadXml(System.Xml.XmlElement parent, XmlIOArgs args)
        {
            // The base members load first; then the Text and Note attributes on the same element
            // fill the two fields.
            base.LoadXml(parent, args);
            this._text = Belsara.Utilitys.XmlTools
                .GetAttributeValueString(parent, "Text");
            this._note = Belsara.Utilitys.XmlTools
                .GetAttributeValueString(parent, "Note");
        }

        /// <summary>
        /// XMLファイルにメンバを書き出します。
        /// </summary>
        /// <param name="parent">親要素</param>
        /// <param name="args">各XML入出力時に渡させる引数</param>
        public override void AppendXml(System.Xml.XmlElement parent, XmlIOArgs args)
        {
            // The attribute names must match the ones that LoadXml reads, or the values would not
            // come back on load.
            base.AppendXml(parent, args);
            Belsara.Utilitys.XmlTools.AppendAttribute(parent, "Text", this._text);
            Belsara.Utilitys.XmlTools.AppendAttribute(parent, "Note", this._note);
        }

        /// <summary>
        /// XMLファイルにメンバを書き出します。
        /// </summary>
        /// <param name="writer">書き出し先</param>
        /// <param name="args">各XML入出力時に渡させる引数</param>
        public override void WriteXmlAttribute(System.Xml.XmlWriter writer, XmlIOArgs args)
        {
            // The streaming counterpart of AppendXml; it writes the same two attribute names after
            // the base attributes.
            base.WriteXmlAttribute(writer, args);
            Belsara.Utilitys.XmlTools.WriteAttribute(writer, "Text", this._text);
            Belsara.Utilitys.XmlTools.WriteAttribute(writer, "Note", this._note);
        }
        #endregion
    }
    /// <summary>
    /// データとして使用するFixedKeyObjectItemです。
    /// </summary>
    [Serializable]
    public class DataFixedKeyObjectItem<TCollection, TKey>
        : DataFixedKeyObjectItemBase<TCollection, TKey, DataFixedKeyObjectItem<TCollection, TKey>>
        where TCollection : DataFixedKeyCollectionBase<TCollection, TKey, DataFixedKeyObjectItem<TCollection, TKey>>
        where TKey : struct
    {
        #region コンストラクタ

        /// <summary>
        /// 指定したコレクションに関連付けられたDataFixedKeyObjectItemオブジェクトの新しいインスタンスを初期化します。
        /// </summary>
        /// <param name="ownerCollection">items をコレクションとして持つCollectionBase</param>
        /// <param name="key">アイテムの特定キー</param>
        public DataFixedKeyObjectItem(TCollection ownerCollection, TKey key)
            : base(ownerCollection, key)
        {
        }
        #endregion
    }
    #endregion

    #region CountKeyCollectionInvokeクラス
    /// <summary>
    /// Reaches a collection whose type is known only at run time by calling its members by name
    /// through Type.InvokeMember. Binding happens on each call, so a collection that lacks a member
    /// with the expected name and signature fails only when that member is used. Keys are int,
    /// matching CountKeyCollectionBase.
    /// </summary>
    public class CountKeyCollectionInvoke
    {
        #region 変数
        /// <summary>
        /// The target collection and its runtime type; the type is looked up once in the
        /// constructor and reused for every call.
        /// </summary>
        protected object _collection = null;
        protected Type _collectionType = null;
        #endregion

        public CountKeyCollectionInvoke(object collection)
        {
            _collection = collection;
            // GetType needs a non-null collection; a null argument throws NullReferenceException
            // here.
            _collectionType = collection.GetType();
        }

        #region プロパティ
        /// <summary>コレクションのItemの型です。</summary>
        public Type ItemType
        {
            get
            {
                // Reads the collection's ItemType property and casts the returned object to Type.
                return (Type)_collectionType.InvokeMember("ItemType",
                    System.Reflection.BindingFlags.GetProperty,
                    null, _collection, null);
            }
        }
        #endregion

        #region メソッド（パブリック）
        /// <summary>
        /// キーを持っているかどうか
        /// </summary>
        /// <param name="key">調べるキー</param>
        /// <returns>指定されたキーがあればTrue</returns>
        public bool Contains(int key)
        {
            // The key is boxed into the argument array, and the returned object is unboxed to
            // bool.
            return (bool)_collectionType.InvokeMember("Contains",
                System.Reflection.BindingFlags.InvokeMethod,
                null, _collection, new object[] { key });
        }

        /// <summary>
        /// 指定したキーのアイテムを取得します。
        /// </summary>
        /// <param name="key">キー</param>
        /// <returns>アイテム</returns>
        public object this[int key]
        {
            get
            {
                // Reads the property named Item with the key as its index argument, which is how
                // reflection reaches a C# indexer under its default name.
                return _collectionType.InvokeMember("Item",
                    System.Reflection.BindingFlags.GetProperty,
                    null, _collection, new object[] { key });
            }
        }

        /// <summary>
        /// アイテムを追加します。
        /// </summary>
        /// <returns>追加したアイテム</returns>
        public object Add()
        {
            // Calls Add with no arguments. On a CountKeyCollectionBase-derived collection this is
            // the parameterless Add(), which takes its key from CreateKey.
            return _collectionType.InvokeMember("Add",
                System.Reflection.BindingFlags.InvokeMethod,
                null, _collection, null);
        }

        /// <summary>
        /// 指定したキーのアイテムを削除します。
        /// </summary>
        /// <param name="key">キー</param>
        public void Remove(int key)
        {
            // Calls Remove with the boxed int key; any return value is discarded.
            _collectionType.InvokeMember("Remove",
                System.Reflection.BindingFlags.InvokeMethod,
                null, _collection, new object[] { key });
        }
        #endregion
    }
    #endregion

    #region CountKeyCollectionBase
    /// <summary>
    /// キーに数値を使ったオブジェクトコレクションを定義する抽象基本クラス。
    /// </summary>
    [Serializable]
    public abstract class CountKeyCollectionBase<TCollection, TItem>
        : FixedKeyCollectionBase<TCollection, int, TItem>
        where TCollection : CountKeyCollectionBase<TCollection, TItem>
        where TItem : CountKeyObjectItemBase<TCollection, TItem>
    {
        #region 変数
        /// <summary>キーの開始番号</summary>
        protected int _startKey = 1;
        /// <summary>新規作成時のキー番号</summary>
        protected int _newKey = 1;
        #endregion

        #region コンストラクタ
        /// <summary>
        /// 規定の初期化子リストで、CountKeyCollectionBaseクラスの新しいインスタンスを初期化します。
        /// </summary>
        public CountKeyCollectionBase()
            : this(1)
        {
        }

        /// <summary>
        /// キーの開始番号を指定して、CountKeyCollectionBaseクラスの新しいインスタンスを初期化します。
        /// </summary>
        /// <param name="startKey">キーの開始番号</param>
        public CountKeyCollectionBase(int startKey)
        {
            // The first CreateKey call returns startKey, and Clear resets the counter back to this
            // value.
            _startKey = startKey;
            _newKey = startKey;
        }
        #endregion

        #region オーバーライドメソッド
        /// <summary>
        /// 全てのアイテムを削除します。
        /// </summary>
        public override void Clear()
        {
            // After Clear the counter restarts at _startKey, so keys handed out earlier can be
            // handed out again.
            base.Clear();
            _newKey = _startKey;
        }
        #endregion

        #region プロパティ

        /// <summary>新規作成時のキー番号</summary>
        public virtual int NewKey
        {
            get
            {
                return _newKey;
            }
        }
        #endregion

        #region メソッド
        /// <summary>
        /// 新規の作成時に呼ばれます。
        /// </summary>
        /// <returns>新規の作成時のキー番号</returns>
        public virtual int CreateKey()
        {
            // Returns the current counter and then advances it. With a start of 1, successive
            // calls return 1, 2 and 3. Each call uses up a key even if no item is ever stored
            // under it.
            int newKey = NewKey;
            _newKey++;
            return newKey;
        }

        /// <summary>
        /// Keeps the counter above every key that has been added, including keys chosen explicitly.
        /// Example: with _newKey 3, adding an item with key 7 sets _newKey to 8, so the next
        /// CreateKey returns 8 instead of colliding later; adding key 2 leaves the counter at 3.
        /// </summary>
        protected override void Add(TItem item)
        {
            base.Add(item);

            // キーが大きければ新規の作成時のキー番号を読込めるように設定する
            if (item.Key >= _newKey)
            {
                _newKey = item.Key + 1;
            }
        }

        /// <summary>
        /// アイテムを追加します。
        /// </summary>
        /// <returns>追加したアイテム</returns>
        public virtual TItem Add()
        {
            // The key comes from CreateKey and is passed to the base Add(int).
            return base.Add(CreateKey());
        }

        public override TItem Add(int key)
        {
            return base.Add(key);
        }

        public override TItem Add(int key, System.Drawing.Image image)
        {
            return base.Add(key, image);
        }

        #endregion

        #region パブリックメソッド
        /// <summary>
        /// Takes the source's start and next key as well, so CreateKey on this collection continues
        /// from the source's counter.
        /// </summary>
        public override void Import(TCollection collection)
        {
            base.Import(collection);
            _startKey = collection._startKey;
            _newKey = collection._newKey;
        }
        #endregion
    }
    #endregion

    #region DataFixedKeyCollectionクラス
    /// <summary>
    /// データを使用するFixedKeyObjectItemを格納するコレクションの標準の処理を定義します。
    /// </summary>
    [Serializable]
    public class DataFixedKeyCollection<TCollection, TKey>
        : DataFixedKeyCollectionBase<TCollection, TKey, DataFixedKeyObjectItem<TCollection, TKey>>
        where TCollection : DataFixedKeyCollection<TCollection, TKey>
        where TKey : struct
    {
        #region コンストラクタ
        /// <summary>
        /// Concrete collection whose items are DataFixedKeyObjectItem; it adds nothing beyond its
        /// base.
        /// </summary>
        public DataFixedKeyCollection()
            : base()
        {
        }
        #endregion
    }
    #endregion

    #region NodeFixedKeyObjectItemBaseクラス
    /// <summary>
    /// 階層情報を使用するキー管理を行うクラスを定義します。
    /// </summary>
    [Serializable]
    public abstract partial class NodeFixedKeyObjectItemBase<TCollection, TKey, TItem>
        : DataFixedKeyObjectItemBase<TCollection, TKey, TItem>
        where TCollection : NodeFixedKeyCollectionBase<TCollection, TKey, TItem>
        where TKey : struct
        where TItem : NodeFixedKeyObjectItemBase<TCollection, TKey, TItem>
    {
        #region 変数
        /// <summary>
        /// Starts as default(TKey), the zero value of the key type, until it is set or loaded.
        /// </summary>
        protected TKey _parentItemKey = default(TKey);
        #endregion

        public NodeFixedKeyObjectItemBase(TCollection ownerCollection, TKey key)
            : base(ownerCollection, key)
        {
        }

        #region プロパティ
        
        /// <summary>
        /// コントロールで表示する文字列です。
        /// </summary>
        /// <returns>Text</returns>
        public override string ToString()
        {
            return _text;
        }

        /// <summary>
        /// Plain stored value; nothing here checks that an item with this key exists in the
        /// collection.
        /// </summary>
        public TKey ParentItemKey
        {
            get
            {
                return _parentItemKey;
            }
            set
            {
                _parentItemKey = value;
            }
        }
        #endregion

        #region パブリックメソッド
        /// <summary>
        /// The base Import copies key data, Text and Note; the parent key is copied after it.
        /// </summary>
        public override void Import(TItem item)
        {
            base.Import(item);
            this._parentItemKey = item._parentItemKey;
        }
        #endregion

        #region プロテクトメソッド
        /// <summary>
        /// XMLファイルからメンバを取得します。
        /// </summary>
        /// <param name="parent">親要素</param>
        /// <param name="args">各XML入出力時に渡させる引数</param>
        public override void LoadXml(System.Xml.XmlElement parent, XmlIOArgs args)
        {
            base.LoadXml(parent, args);
            // The ParentItemKey attribute is read as a string and turned into TKey by
            // ConvertStringToTKey. The write methods below use ConvertTKeyToString under the same
            // attribute name.
            _parentItemKey = ConvertStringToTKey(Belsara.Utilitys.XmlTools.GetAttributeValueString(parent, "ParentItemKey"));
        }

        /// <summary>
        /// XMLファイルにメンバを書き出します。
        /// </summary>
        /// <param name="parent">親要素</param>
        /// <param name="args">各XML入出力時に渡させる引数</param>
        public override void AppendXml(System.Xml.XmlElement parent, XmlIOArgs args)
        {
            base.AppendXml(parent, args);
            // Written after the base attributes, under the same name that LoadXml reads.
            Belsara.Utilitys.XmlTools.AppendAttribute(parent, "ParentItemKey", ConvertTKeyToString(_parentItemKey));
        }

        /// <summary>
        /// XMLファイルにメンバを書き出します。
        /// </summary>
        /// <param name="writer">書き出し先</param>
        /// <param name="args">各XML入出力時に渡させる引数</param>
        public override void WriteXmlAttribute(System.Xml.XmlWriter writer, XmlIOArgs args)
        {
            base.WriteXmlAttribute(writer, args);
            // Streaming counterpart of AppendXml for the parent key.
            Belsara.Utilitys.XmlTools.WriteAttribute(writer, "ParentItemKey", ConvertTKeyToString(_parentItemKey));
        }
        #endregion
    }

    /// <summary>
    /// 階層情報を使用するキー管理を行うクラスのデフォルト処理を定義します。
    /// </summary>
    [Serializable]
    public class NodeFixedKeyObjectItem<TCollection, TKey>
        : NodeFixedKeyObjectItemBase<TCollection, TKey, NodeFixedKeyObjectItem<TCollection, TKey>>
        where TCollection : NodeFixedKeyCollectionBase<TCollection, TKey, NodeFixedKeyObjectItem<TCollection, TKey>>
        where TKey : struct
    {
        #region コンストラクタ

        /// <summary>
        /// 指定したキーとの関連付けに使うNodeFixedKeyObjectItemクラスの新しいインスタンスを初期化します。
        /// </summary>
        /// <param name="ownerCollection">items をコレクションとして持つCollectionBase</param>
        /// <param name="key">アイテムの特定キー</param>
        public NodeFixedKeyObjectItem(TCollection ownerCollection, TKey key)
            : base(ownerCollection, key)
        {
        }
        #endregion
    }
    #endregion

    #region DataCountKeyCollectionBaseクラス
    /// <summary>
    /// データを使用するCountKeyObjectItemを1種類以上使用している場合に、各CountKeyObjectItemの共通処理を定義します。
    /// </summary>
    [Serializable]
    public abstract class DataCountKeyCollectionBase<TCollection, TItem>
        : CountKeyCollectionBase<TCollection, TItem>
        where TCollection : DataCountKeyCollectionBase<TCollection, TItem>
        where TItem : DataCountKeyObjectItemBase<TCollection, TItem>
    {
        #region コンストラクタ
        
        /// <summary>
        /// 規定の初期化子リストで、DataCountKeyCollectionBaseクラスの新しいインスタンスを初期化します。
        /// </summary>
        public DataCountKeyCollectionBase() : this(1)
        {
        }

        /// <summary>
        /// 指定した番号をキー識別のため始めの数として使う、指定した初期化子リストで、DataCountKeyCollectionBaseクラスの新しいインスタンスを初期化します。
        /// </summary>
        /// <param name="startKey">キー識別のための番号</param>
        public DataCountKeyCollectionBase(int startKey)
            : base(startKey)
        {
        }
        #endregion

        #region 新規の作成時のメソッド

        /// <summary>
        /// アイテムを追加します。
        /// </summary>
        /// <param name="text">アイテムに設定するText</param>
        /// <returns>追加したアイテム</returns>
        public virtual TItem Add(string text)
        {
            // Takes the next key from CreateKey and passes it to Add(int, string). Example: on a
            // new collection with a start of 1, Add("A") creates key 1 with Text "A", and the next
            // call uses key 2.
            return Add(CreateKey(), text);
        }

        /// <summary>
        /// 指定したキーでアイテムを追加します。
        /// </summary>
        /// <param name="key">キー</param>
        /// <param name="text">アイテムに設定するText</param>
        /// <returns>追加したアイテム</returns>
        public virtual TItem Add(int key, string text)
        {
            // The item is created through the base Add(int) first. Text is then assigned through
            // its setter, so a non-empty text clears the new item's saved flag.
            TItem returnItem = base.Add(key);
            returnItem.Text = text;
            return returnItem;
        }


        /// <summary>
        /// アイテムを追加します。
        /// </summary>
        /// <param name="text">アイテムに設定するText</param>
        /// <param name="image">アイテムに設定するImage</param>
        /// <returns>追加したアイテム</returns>
        public virtual TItem Add(string text, System.Drawing.Image image)
        {
            // Same as Add(string), but the item is created with an image as well.
            return Add(CreateKey(), text, image);
        }

        /// <summary>
        /// 指定したキーでアイテムを追加します。
        /// </summary>
        /// <param name="key">キー</param>
        /// <param name="text">アイテムに設定するText</param>
        /// <param name="image">アイテムに設定するImage</param>
        /// <returns>追加したアイテム</returns>
        public virtual TItem Add(int key, string text, System.Drawing.Image image)
        {
            // Creates the item with its image through the base, then sets its text.
            TItem returnItem = base.Add(key, image);
            returnItem.Text = text;
            return returnItem;
        }
        #endregion

        #region メソッド
        /// <summary>
        /// Textが指定した文字列のアイテムを取得します
        /// </summary>
        /// <param name="text">検索するText</param>
        /// <returns>アイテム</returns>
        public virtual TItem ItemOfText(string text)
        {
            // default(TItem) is null here because TItem is a class type, and null is returned when
            // no item has the text.
            TItem returnItem = default(TItem);
            
            // 指定Textと同じアイテムを返す
            foreach (TItem item in this)
            {
                // The string == comparison is ordinal and case-sensitive; the first match in
                // enumeration order wins.
                if (item.Text == text)
                {
                    returnItem = item;
                    break;
                }
            }
            return returnItem;
         }

        /// <summary>
        /// 新規作成時に記載するものに使用される、 この画面で未使用のテキストを生成します。
        /// </summary>
        /// <returns>作成したテキスト</returns>
        public virtual string GetUniqueText(string prefixText)
        {
            string returnText = prefixText;

            // Keeps calling IncrementIndexLabel until no item has the candidate text. A prefix
            // that is not yet in use is returned unchanged.
            while (ItemOfText(returnText) != null)
            {
                returnText = Belsara.Utilitys.TextTools.IncrementIndexLabel(returnText);
            }

            return returnText;
        }
        #endregion
    }
    #endregion

    #region NodeCountKeyCollectionBaseクラス
    /// <summary>
    /// 値でツリー表示を行うためのクラスの各プロパティのIndexを管理するための、処理を定義する抽象クラスです。
    /// </summary>
    [Serializable]
    public abstract class NodeCountKeyCollectionBase<TCollection, TItem>
        : DataCountKeyCollectionBase<TCollection, TItem>
        where TCollection : NodeCountKeyCollectionBase<TCollection, TItem>
        where TItem : NodeCountKeyObjectItemBase<TCollection, TItem>
    {
        #region 新規の作成時のメソッド
 
        /// <summary>
        /// アイテムを追加します。
        /// </summary>
        /// <param name="parentItem">セットする親ノード</param>
        /// <param name="text">アイテムに設定するText</param>
        /// <returns>追加したアイテム</returns>
        public virtual TItem Add(TItem parentItem, string text)
        {
            // The key comes from CreateKey, then the explicit-key overload below does the work.
            return Add(parentItem, CreateKey(), text);
        }

        /// <summary>
        /// 指定したキーでアイテムを追加します。
        /// </summary>
        /// <param name="key">キー</param>
        /// <param name="parentItem">セットする親ノード</param>
        /// <param name="text">アイテムに設定するText</param>
        /// <returns>追加したアイテム</returns>
        public virtual TItem Add(TItem parentItem, int key, string text)
        {
            // The item is created and registered through the base Add(int) before its parent key
            // and text are set.
            TItem returnItem = base.Add(key);

            // A null parent stores 0 as the parent key; otherwise the parent's own Key is stored.
            if (parentItem == null)
            {
                returnItem.ParentItemKey = 0;
            }
            else
            {
                returnItem.ParentItemKey = parentItem.Key;
            }
            
            // Text goes through its setter, so a non-empty text clears the item's saved flag.
            returnItem.Text = text;

            return returnItem;
        }

        /// <summary>
        /// アイテムを追加します。
        /// </summary>
        /// <param name="parentItem">セットする親ノード</param>
        /// <param name="key">キー</param>
        /// <param name="text">アイテムに設定するText</param>
        /// <param name="image">アイテムに設定するImage</param>
        /// <returns>追加したアイテム</returns>
        public virtual TItem Add(TItem parentItem, int key, string text, System.Drawing.Image image)
        {
            // Same steps as the overload without an image, with creation going through the base
            // Add(int, Image).
            TItem returnItem = base.Add(key, image);
            
            if (parentItem == null)
            {
                returnItem.ParentItemKey = 0;
            }
            else
            {
                returnItem.ParentItemKey = parentItem.Key;
            }

            returnItem.Text = text;
            return returnItem;
        }
        #endregion
    }
    #endregion

    #region FixedKeyObjectItemクラス
    /// <summary>
    /// Keyに列挙体、数値以外の型を使用するクラスの標準の処理を定義します。
    /// </summary>
    [Serializable]
    public class FixedKeyObjectItem<TCollection, TKey>
        : FixedKeyObjectItemBase<TCollection, TKey, FixedKeyObjectItem<TCollection, TKey>>
        where TCollection : FixedKeyCollectionBase<TCollection, TKey, FixedKeyObjectItem<TCollection, TKey>>
        where TKey : struct
    {
        #region コンストラクタ

        /// <summary>
        /// 指定したキーとの関連付けに使うTFixedKeyObject派生クラスの新しいインスタンスを初期化します。
        /// </summary>
        /// <param name="ownerCollection">items をコレクションとして持つCollectionBase</param>
        /// <param name="key">アイテムの特定キー</param>
        public FixedKeyObjectItem(TCollection ownerCollection, TKey key)
            : base(ownerCollection, key)
        {
        }
        #endregion
    }
    #endregion

    #region Propertyクラス
    /// <summary>
    /// Keyに列挙体、数値以外の型を使用するクラスの標準の処理を定義します。
    /// </summary>
    [Serializable]
    public class Property<TCollection, TKey>
        : FixedKeyObjectItemBase<TCollection, TKey, Property<TCollection, TKey>>
        where TCollection : FixedKeyCollectionBase<TCollection, TKey, Property<TCollection, TKey>>
        where TKey : struct
    {
        #region 変数
        /// <summary>値</summary>
        protected string _value = "";
        #endregion

        #region コンストラクタ

        /// <summary>
        /// 指定したキーとの関連付けに使うTFixedKeyObject派生クラスの新しいインスタンスを初期化します。
        /// </summary>
        /// <param name="ownerCollection">items をコレクションとして持つCollectionBase</param>
        /// <param name="key">アイテムの特定キー</param>
        public Property(TCollection ownerCollection, TKey key)
            : base(ownerCollection, key)
        {
        }
        #endregion

        #region Disposeの処理
        /// <summary>
        /// Dispose処理を行います。
        /// </summary>
        /// <param name="disposing">明示的にDisposeを行っているか</param>
        protected override void Dispose(bool disposing)
        {
            // The guard skips the work if the object is already disposed. Clearing the event drops
            // every subscriber before the base releases its state.
            if (!_disposed)
            {
                ValueChanged = null;

                base.Dispose(disposing);
            }
        }
        #endregion

        #region  プロパティ変更のイベント制御
        /// <summary>
        /// Raised only by the Value setter when the text actually changes. Import and LoadXml write
        /// _value directly and do not raise it.
        /// </summary>
        public event System.EventHandler ValueChanged;

        //イベントを発生させる場合に呼び出されるメソッド
        //これを呼び出せばイベントが発生し、イベントを受け取る各メソッドが呼ばれる
        protected void OnValueChanged(System.EventArgs e)
        {
            if (ValueChanged != null)
            {
                //イベントを受け取るメソッドを実行する
                ValueChanged(this, e);
            }
        }
        #endregion

        #region プロパティ
        /// <summary>
        /// 値
        /// </summary>
        public virtual string Value
        {
            get
            {
                return _value;
            }
            set
            {
                // The field and _saved are updated before the event fires, so handlers already see
                // the new value and the unsaved state.
                if (_value != value)
                {
                    _value = value;
                    _saved = false;
                    OnValueChanged(new System.EventArgs());
                }
            }
        }

        /// <summary>
        /// Reads by converting _value with ConvertValue.ToInt. Writes go through Value, so the same
        /// change check and event apply.
        /// </summary>
        public int ValueInt
        {
            get
            {
                return Belsara.Utilitys.ConvertValue.ToInt(_value);
            }
            set
            {
                Value = value.ToString();
            }
        }

        /// <summary>
        /// Sets or clears the given bits in the integer value. Example: with value "5" (binary
        /// 101), flags 2 with status true gives 7; flags 4 with status false gives 1. The result is
        /// written back through ValueInt, so an unchanged result raises no event.
        /// </summary>
        public void SetFlagsValue(int flags, bool status)
        {
            int targetValue = ValueInt;
            if (status)
            {
                targetValue = targetValue | flags;
            }
            else
            {
                targetValue = targetValue & (~flags);
            }
            ValueInt = targetValue;
        }

        public bool ValueBool
        {
            get
            {
                return Belsara.Utilitys.ConvertValue.ToBool(_value);
            }
            set
            {
                // bool.ToString stores "True" or "False".
                Value = value.ToString();
            }
        }

        public decimal ValueDecimal
        {
            get
            {
                return Belsara.Utilitys.ConvertValue.ToDecimal(_value);
            }
            set
            {
                // decimal.ToString uses the current culture, so 1.5 is stored as "1,5" under a
                // culture that uses a comma as its decimal separator.
                Value = value.ToString();
            }
        }
        #endregion

        #region パブリックメソッド
        public override void Import(Property<TCollection, TKey> item)
        {
            base.Import(item);
            // Direct copy: ValueChanged is not raised and this line does not touch _saved.
            this._value = item._value;
        }
        #endregion

        #region プロテクトメソッド
        /// <summary>
        /// XMLファイルからメンバを取得します。
        /// </summary>
        /// <param name="parent">親要素</param>
        /// <param name="args">各XML入出力時に渡させる引数</param>
        public override void LoadXml(System.Xml.XmlElement parent, XmlIOArgs args)
        {
            base.LoadXml(parent, args);
            // The Value attribute fills the field directly, without the change event.
            this._value = Belsara.Utilitys.XmlTools
                .GetAttributeValueString(parent, "Value");
        }

        /// <summary>
        /// XMLファイルにメンバを書き出します。
        /// </summary>
        /// <param name="parent">親要素</param>
        /// <param name="args">各XML入出力時に渡させる引数</param>
        public override void AppendXml(System.Xml.XmlElement parent, XmlIOArgs args)
        {
            base.AppendXml(parent, args);
            // Written after the base attributes, under the name that LoadXml reads.
            Belsara.Utilitys.XmlTools.AppendAttribute(parent, "Value", this._value);
        }
        #endregion
    }
    #endregion

    #region CountKeyObjectItemInvokeクラス
    /// <summary>
    /// Reaches an item whose type is known only at run time through reflection, using the member
    /// names Key, IndexOf, SetIndex and Import. Binding happens on each call, as in
    /// CountKeyCollectionInvoke.
    /// </summary>
    public class CountKeyObjectItemInvoke
    {
        #region 変数
        protected object _item = null;
        protected Type _itemType = null;
        #endregion

        public CountKeyObjectItemInvoke(object item)
        {
            _item = item;
            // A null item throws NullReferenceException here, because GetType is called on it.
            _itemType = item.GetType();
        }

        #region インスタンス化
        /// <summary>
        /// オブジェクトを生成します。
        /// </summary>
        public static object CreateInstance(Type itemType, int key)
        {
            // Runs the constructor of itemType that accepts (null, key), so the new item has no
            // owning collection. The type needs a public two-argument constructor whose first
            // parameter accepts null.
            object item = itemType.InvokeMember(null, System.Reflection.BindingFlags.CreateInstance, null, null, new object[] { null, key });
            return item;
        }
        #endregion

        #region プロパティ
        /// <summary>Itemです。</summary>
        public object Item
        {
            get
            {
                return _item;
            }
        }

        /// <summary>キーです。</summary>
        public int Key
        {
            get
            {
                // The returned object is unboxed to int, so the item's Key must be an int.
                return (int)_itemType.InvokeMember("Key",
                    System.Reflection.BindingFlags.GetProperty,
                    null, _item, null);
            }
        }

        /// <summary>
        /// リスト内での順序を取得します。
        /// </summary>
        public int IndexOf
        {
            get
            {
                // Reads the item's IndexOf property and unboxes it to int.
                return (int)_itemType.InvokeMember("IndexOf",
                    System.Reflection.BindingFlags.GetProperty,
                    null, _item, null);
            }
        }
        
        /// <summary>
        /// リスト内での順序を設定します。
        /// </summary>
        /// <param name="index">リスト内での順序</param>
        public void SetIndex(int index)
        {
            // Passes the boxed index to the item's SetIndex method.
            _itemType.InvokeMember("SetIndex", System.Reflection.BindingFlags.InvokeMethod,
                null, _item, new object[] {index});
        }

        /// <summary>
        /// 指定したアイテムの変更したプロパティを取り込みます。
        /// </summary>
        /// <param name="item">変更したプロパティを持つアイテム</param>
        public void Import(object item)
        {
            // The argument is passed as it is, and reflection picks the Import overload that can
            // take its runtime type.
            _itemType.InvokeMember("Import", System.Reflection.BindingFlags.InvokeMethod,
                null, _item, new object[] {item});
        }
        #endregion
    }
    #endregion
}
