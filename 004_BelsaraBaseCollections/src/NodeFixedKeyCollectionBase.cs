/*
 * Adds an item, records its parent's key and sets its text in one call. A null parent stores the
 * default TKey as the parent key.
 */
using System;

namespace Belsara.BaseCollections {
	[Serializable]
	public abstract class NodeFixedKeyCollectionBase<TCollection, TKey, TItem>: DataFixedKeyCollectionBase<TCollection, TKey, TItem>
		where TCollection : NodeFixedKeyCollectionBase<TCollection, TKey, TItem>
		where TKey : struct
		where TItem : NodeFixedKeyObjectItemBase<TCollection, TKey, TItem> {

		#region プロパティとメソッド
		public virtual TItem Add( TItem parentItem, TKey key, string text ) {
			// Changed has already been raised by base.Add by the time the parent key and text are
			// set, so handlers see neither.
			TItem item = base.Add( key );
			if ( parentItem == null ) {
				item.ParentItemKey = new TKey();
			} else {
				item.ParentItemKey = parentItem.Key;
			}
			item.Text = text;
			return ( item );
		}

		public virtual TItem Add( TItem parentItem, TKey key, string text, System.Drawing.Image image ) {
			TItem item = base.Add( key, image );
			if ( parentItem == null ) {
				item.ParentItemKey = new TKey();
			}
			else {
				item.ParentItemKey = parentItem.Key;
			}
			item.Text = text;
			return ( item );
		}
		#endregion
	}
}
