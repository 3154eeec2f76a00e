/*
 * Fixes the key type of the fixed-key item base to int for count-keyed collections; the
 * constructor only passes the owner and key upward.
 */
using System;

namespace Belsara.BaseCollections {
	[Serializable]
	public abstract class CountKeyObjectItemBase<TCollection, TItem>: FixedKeyObjectItemBase<TCollection, int, TItem>
		where TCollection : CountKeyCollectionBase<TCollection, TItem>
		where TItem : CountKeyObjectItemBase<TCollection, TItem> {

		#region プロパティとメソッド
		public CountKeyObjectItemBase( TCollection ownerCollection, int key ) : base( ownerCollection, key ) {
		}
		#endregion
	}
}
