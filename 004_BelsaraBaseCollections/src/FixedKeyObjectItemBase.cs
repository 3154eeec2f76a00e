/*
 * Holds an item's owner collection, key, optional image and saved flag. The position methods
 * forward to the owner with this item, and do nothing when there is no owner. XML reading and
 * writing handle the Key attribute through two overridable conversions that go through int. Binary
 * copies are made through SerializeTools.
 */
using System;
using System.Drawing;
using System.Xml;
using Belsara.Utilitys;

namespace Belsara.BaseCollections
{

    [Serializable]
    public abstract class FixedKeyObjectItemBase<TCollection, TKey, TItem> : IDisposable
        where TCollection : FixedKeyCollectionBase<TCollection, TKey, TItem>
        where TKey : struct
        where TItem : FixedKeyObjectItemBase<TCollection, TKey, TItem>
    {
        #region プロパティとメソッド

        [NonSerialized()]
        protected TCollection _ownerCollection = null;

        protected bool _disposed = false;

        protected TKey _key = new TKey();

        protected System.Drawing.Image _image = null;

        protected bool _saved = true;

        public FixedKeyObjectItemBase(TCollection ownerCollection, TKey key)
        {
            _ownerCollection = ownerCollection;
            _key = key;
        }

        ~FixedKeyObjectItemBase() { Dispose(false); }

        public void Dispose()
        {
            Dispose(true);
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// Only drops references; the image object is not disposed here.
        /// </summary>
        protected virtual void Dispose(bool disposing)
        {
            if (!(_disposed))
            {
                if (disposing)
                {
                }

                _ownerCollection = null;
                _image = null;

                _disposed = true;

            }
        }

        public virtual TCollection OwnerCollection
        {
            get { return (_ownerCollection); }
        }

        public virtual TKey Key
        {
            get { return (_key); }
        }

        public override string ToString()
        {
            return(_key.ToString());
        }

        public virtual int IndexOf
        {
            get
            {
                // Reports 0 without an owner, the same value as the first position. With an owner
                // that does not hold the item, Collection.IndexOf gives -1.
                int result = 0;

                if (_ownerCollection != null)
                    result = _ownerCollection.IndexOf((TItem)this);

                return (result);
            }
        }
        public virtual void SetIndex(int index)
        {
            if (_ownerCollection != null)
                _ownerCollection.SetIndex((TItem)this, index);
        }

        public virtual void MovePositionBefore(TKey afterKey)
        {
            if (_ownerCollection != null)
                _ownerCollection.MovePositionBefore((TItem)this, afterKey);
        }
        public virtual void MovePositionBefore(TItem afterItem)
        {
            if (_ownerCollection != null)
                _ownerCollection.MovePositionBefore((TItem)this, afterItem);
        }
        public virtual void MovePositionAfter(TKey beforeKey)
        {
            if (_ownerCollection != null)
                _ownerCollection.MovePositionAfter((TItem)this, beforeKey);
        }
        public virtual void MovePositionAfter(TItem beforeItem)
        {
            if (_ownerCollection != null)
                _ownerCollection.MovePositionAfter((TItem)this, beforeItem);
        }

        public virtual bool Saved
        {
            get{ return (_saved); }
            set { _saved = value; }
        }

        public virtual System.Drawing.Image Image
        {
            get { return (_image); }
            set { _image = value; }
        }

        /// <summary>
        /// The key is not copied, because the collection pairs items by key before calling this;
        /// the image reference is shared, not duplicated.
        /// </summary>
        public virtual void Import(TItem item)
        {
            _image = item._image;
            _saved = item._saved;
        }

        public virtual void LoadXml(XmlElement parent)
        {
            // The overloads without args pass an XmlIOArgs whose folder path is null.
            LoadXml(parent, new XmlIOArgs(null));
        }
        public virtual void LoadXml(XmlElement parent, XmlIOArgs args)
        {
            // Sets the key field directly; the saved flag is left unchanged.
            _key = ConvertStringToTKey(XmlTools.GetAttributeValueString(parent, "Key"));
        }

        public virtual void AppendXml(XmlElement parent)
        {
            AppendXml(parent, new XmlIOArgs(null));
        }
        public virtual void AppendXml(XmlElement parent, XmlIOArgs args)
        {
            XmlTools.AppendAttribute(parent, "Key", ConvertTKeyToString(_key));
        }

        /// <summary>
        /// Not virtual: XmlWriter accepts attributes only before element content, so the attribute
        /// pass must come first.
        /// </summary>
        public void WriteXml(XmlWriter writer, XmlIOArgs args)
        {
            WriteXmlAttribute(writer, args);
            WriteXmlElement(writer, args);
        }
        public virtual void WriteXmlAttribute(XmlWriter writer, XmlIOArgs args)
        {
            XmlTools.WriteAttribute(writer, "Key", ConvertTKeyToString(_key));
        }
        public virtual void WriteXmlElement(XmlWriter writer, XmlIOArgs args)
        {
        }

        protected virtual TKey ConvertStringToTKey(string keyString)
        {
            // The unboxing cast succeeds only when TKey is int; other key types must override
            // this. Example: "42" becomes 42.
            return (TKey)(object)Convert.ToInt32(keyString);
        }

        protected virtual string ConvertTKeyToString(TKey key)
        {
            // Boxes the key for Convert.ToInt32, so numeric and enum keys work, and the result is
            // written in decimal.
            return(Convert.ToInt32(key).ToString());
        }

        public virtual byte[] Serialize()
        {
            return ( SerializeTools.Serialize(this) );
        }

        public static TItem Deserialize(byte[] objBytes)
        {
            // Throws InvalidCastException if the bytes do not hold a TItem.
            return ((TItem)SerializeTools.Deserialize(objBytes));
        }
        #endregion
    }
}
