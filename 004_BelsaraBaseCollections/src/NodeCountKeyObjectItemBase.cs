/*
 * Adds to text-bearing int-keyed items the key of a parent item, which is 0 by default. This lets
 * a flat collection describe a tree. Import and the XML methods extend the base chain with a
 * "ParentItemKey" attribute.
 */
using System;
using System.Xml;
using Belsara.Utilitys;

namespace Belsara.BaseCollections
{
	[Serializable]
	public abstract class NodeCountKeyObjectItemBase<TCollection, TItem>: DataCountKeyObjectItemBase<TCollection, TItem>
		where TCollection : NodeCountKeyCollectionBase<TCollection, TItem>
		where TItem :NodeCountKeyObjectItemBase<TCollection, TItem> {

		#region プロパティとメソッド
		protected int _parentItemKey = 0;

		public NodeCountKeyObjectItemBase( TCollection ownerCollection, int key ): base( ownerCollection, key ) { }

		public override string ToString() {
			return(_text);
		}

		public int ParentItemKey {
			get { return(_parentItemKey); }
			// Unlike Text and Note, setting the parent key does not clear the saved flag.
			set { _parentItemKey = value; }
		}

		public override void Import( TItem item ) {
			base.Import( item );

			_parentItemKey = item._parentItemKey;
		}

		override public void LoadXml( XmlElement parent, XmlIOArgs args ) {
			base.LoadXml( parent, args );
			// TKey is int here, so the inherited int conversion fits the parent key as well.
			_parentItemKey = ConvertStringToTKey( XmlTools.GetAttributeValueString( parent, "ParentItemKey" ) );
		}

		override public void AppendXml( XmlElement parent, XmlIOArgs args ) {
			base.AppendXml( parent, args );
			XmlTools.AppendAttribute( parent, "ParentItemKey", ConvertTKeyToString( _parentItemKey ) );
		}

		override public void WriteXmlAttribute( XmlWriter writer, XmlIOArgs args ) {
			base.WriteXmlAttribute( writer, args );
			XmlTools.WriteAttribute( writer, "ParentItemKey", ConvertTKeyToString( _parentItemKey ) );
		}
		#endregion
	}
}
